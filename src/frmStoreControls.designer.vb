Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        TabPageCollection = Nothing
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not dw Then
                Form_Terminate_Renamed()
                dw = True
            End If
            If Not (components Is Nothing) Then

                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Private dw As Boolean
    Private dx As Boolean

    Public WithEvents cmdStoreAdvanced As System.Windows.Forms.Button
    Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdReturn As System.Windows.Forms.Button
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Public WithEvents _chkCFCustStoreSpNumUpdCust_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cboCFCustStoreSpNum_0 As System.Windows.Forms.ComboBox
    Public WithEvents _optStoreSpNumCF_0 As System.Windows.Forms.RadioButton
    Public WithEvents _txtStoreSpNumRefNo_0 As System.Windows.Forms.TextBox
    Public WithEvents _optStoreSpNumRefNo_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optStoreSpNumNone_0 As System.Windows.Forms.RadioButton
    Public WithEvents _lbl_29 As System.Windows.Forms.Label
    Public WithEvents _lblStoreSpNumMinDigits_0 As System.Windows.Forms.Label
    Public WithEvents _Frame3_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cboTemplateEstimate_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTemplateSalesOrder_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTemplateSalesReceipt_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTemplateInvoice_0 As System.Windows.Forms.ComboBox
    Public WithEvents _lbl_20 As System.Windows.Forms.Label
    Public WithEvents _lbl_19 As System.Windows.Forms.Label
    Public WithEvents _lbl_18 As System.Windows.Forms.Label
    Public WithEvents _lbl_17 As System.Windows.Forms.Label
    Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cboCFCustOrderID_0 As System.Windows.Forms.ComboBox
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents _chksStatusDelType4_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chksStatusDelType3_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chksStatusDelType2_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cboStatusAsType4_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs4_0 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType3_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs3_0 As System.Windows.Forms.TextBox
    Public WithEvents _chksStatusDelType1_0 As System.Windows.Forms.CheckBox
    Public WithEvents _cboStatusAsType2_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs2_0 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType1_0 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs1_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _fraImportAs_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtOrderStatusCodesPending_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtOrderStatusCodesIgnore_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtOrderStatusCodesAccept_0 As System.Windows.Forms.TextBox
    Public WithEvents _optUseStatus_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optUseStatus_1 As System.Windows.Forms.RadioButton
    Public WithEvents _chkStatusIgnoreIfBlank_0 As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_8 As System.Windows.Forms.Label
    Public WithEvents _lbl_54 As System.Windows.Forms.Label
    Public WithEvents _lbl_5 As System.Windows.Forms.Label
    Public WithEvents _Label60_0 As System.Windows.Forms.Label
    Public WithEvents _Frame10_0 As System.Windows.Forms.GroupBox
    Public WithEvents _fraOrderStatus_0 As System.Windows.Forms.GroupBox
    Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _chkStatusIgnoreIfBlank_1 As System.Windows.Forms.CheckBox
    Public WithEvents _optUseStatus_3 As System.Windows.Forms.RadioButton
    Public WithEvents _optUseStatus_2 As System.Windows.Forms.RadioButton
    Public WithEvents _txtOrderStatusCodesAccept_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtOrderStatusCodesIgnore_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtOrderStatusCodesPending_1 As System.Windows.Forms.TextBox
    Public WithEvents _Label60_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_15 As System.Windows.Forms.Label
    Public WithEvents _lbl_14 As System.Windows.Forms.Label
    Public WithEvents _lbl_13 As System.Windows.Forms.Label
    Public WithEvents _Frame10_1 As System.Windows.Forms.GroupBox
    Public WithEvents _cboCFCustOrderID_1 As System.Windows.Forms.ComboBox
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents _cboTemplateInvoice_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboTemplateSalesReceipt_1 As System.Windows.Forms.ComboBox
End Class
