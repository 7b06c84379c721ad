Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        ScreenWidthChange = 0
        ScreenHeightChange = 0
        ScreenWidthRatio = 0.0R
        ScreenHeightRatio = 0.0R
        TabPageCollection = Nothing
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not dl Then
                Form_Terminate_Renamed()
                dl = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private dl As Boolean
    Private Sub Form_Terminate_Renamed()
        Me.Hide()
    End Sub

    Public WithEvents cboSort As System.Windows.Forms.ComboBox
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Public WithEvents cboNonTaxItem As System.Windows.Forms.ComboBox
    Public WithEvents cboTaxCategory As System.Windows.Forms.ComboBox
    Public WithEvents _lbl_33 As System.Windows.Forms.Label
    Public WithEvents _lbl_32 As System.Windows.Forms.Label
    Public WithEvents _Frame5_1 As System.Windows.Forms.GroupBox
    Public WithEvents _optTaxesNewCust_4 As System.Windows.Forms.RadioButton
    Public WithEvents _optTaxesNewCust_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optTaxesNewCust_2 As System.Windows.Forms.RadioButton
    Public WithEvents _optTaxesNewCust_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optTaxesNewCust_0 As System.Windows.Forms.RadioButton
    Public WithEvents fraTaxesCustomer As System.Windows.Forms.GroupBox
    Public WithEvents chkDontSetCustomerTaxCodeIfTaxAmt As System.Windows.Forms.CheckBox
    Public WithEvents optTaxLetQBCalculateCheckChange As System.Windows.Forms.RadioButton
    Public WithEvents optTaxLetQBCalculateCheckWarning As System.Windows.Forms.RadioButton
    Public WithEvents optTaxAmtAndCodeDecide As System.Windows.Forms.RadioButton
    Public WithEvents optTaxLetQBCalculate As System.Windows.Forms.RadioButton
    Public WithEvents opttTaxSetCustTaxCodeToZeroTax As System.Windows.Forms.RadioButton
    Public WithEvents chkTaxDoLineSetNonTax As System.Windows.Forms.CheckBox
    Public WithEvents fraTaxes As System.Windows.Forms.GroupBox
    Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cboItemTax_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemTax_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemTax_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemTax_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemTax_1 As System.Windows.Forms.ComboBox
    Public WithEvents optTaxUseNone As System.Windows.Forms.RadioButton
    Public WithEvents optTaxUseDropDown As System.Windows.Forms.RadioButton
    Public WithEvents optTaxUsePostalCodeExternalFile As System.Windows.Forms.RadioButton
    Public WithEvents optTaxUseStateCodeExternalFile As System.Windows.Forms.RadioButton
    Public WithEvents _txtSalesTaxState_0 As System.Windows.Forms.TextBox
    Public WithEvents _cboItemTax_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTaxCode_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTaxCode_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtSalesTaxState_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboTaxCode_2 As System.Windows.Forms.ComboBox
    Public WithEvents _txtSalesTaxState_2 As System.Windows.Forms.TextBox
    Public WithEvents _cboTaxCode_3 As System.Windows.Forms.ComboBox
    Public WithEvents _txtSalesTaxState_3 As System.Windows.Forms.TextBox
    Public WithEvents _cboTaxCode_4 As System.Windows.Forms.ComboBox
    Public WithEvents _txtSalesTaxState_4 As System.Windows.Forms.TextBox
    Public WithEvents _cboTaxCode_5 As System.Windows.Forms.ComboBox
    Public WithEvents _txtSalesTaxState_5 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents fraTaxMapping As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _chkQBOEUseTaxItems_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkQBOEUseShippingItems_0 As System.Windows.Forms.CheckBox
    Public WithEvents _fraQBOE_0 As System.Windows.Forms.GroupBox
    Public WithEvents txtDefaultLineDiscountCode As System.Windows.Forms.TextBox
    Public WithEvents _lbl_8 As System.Windows.Forms.Label
    Public WithEvents Frame7 As System.Windows.Forms.GroupBox
    Public WithEvents chkTrackNoAppend As System.Windows.Forms.CheckBox
    Public WithEvents optShipItemAppendSubItem As System.Windows.Forms.RadioButton
    Public WithEvents optShipItemAppendDesc As System.Windows.Forms.RadioButton
    Public WithEvents optShipItemAppendName As System.Windows.Forms.RadioButton
    Public WithEvents optShipItemAppendNone As System.Windows.Forms.RadioButton
    Public WithEvents Frame6 As System.Windows.Forms.GroupBox
    Public WithEvents txtGiftMsg As System.Windows.Forms.TextBox
    Public WithEvents optGiftMsgNone As System.Windows.Forms.RadioButton
    Public WithEvents _chkGiftReplaceMatchCase_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiftReplaceLeftMost_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkGiftReplaceDesc_2 As System.Windows.Forms.CheckBox
    Public WithEvents _cboGiftReplaceWith_2 As System.Windows.Forms.ComboBox
End Class
