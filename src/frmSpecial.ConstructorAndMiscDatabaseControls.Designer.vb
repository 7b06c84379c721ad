Partial Class frmSpecial
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents chkSysFileObjDontNew As System.Windows.Forms.CheckBox
    Public WithEvents chkSysFileObjDont As System.Windows.Forms.CheckBox
    Public WithEvents chkResultsDisplayDisabled As System.Windows.Forms.CheckBox
    Public WithEvents chkRepTabsDontUpdate As System.Windows.Forms.CheckBox
    Public WithEvents txtMyKeysTime As System.Windows.Forms.TextBox
    Public WithEvents txtRepAllSpecChars As System.Windows.Forms.TextBox
    Public WithEvents txtMergeFileItemId As System.Windows.Forms.TextBox
    Public WithEvents txtMergeOrderParseSize As System.Windows.Forms.TextBox
    Public WithEvents chkUseOldCustAddrRtn As System.Windows.Forms.CheckBox
    Public WithEvents txtCartDone As System.Windows.Forms.TextBox
    Public WithEvents chkCartCrLftoNLIgnore As System.Windows.Forms.CheckBox
    Public WithEvents txtTab As System.Windows.Forms.TextBox
    Public WithEvents txtDescCrLf As System.Windows.Forms.TextBox
    Public WithEvents txtCartMore As System.Windows.Forms.TextBox
    Public WithEvents txtCartCrLf As System.Windows.Forms.TextBox
    Public WithEvents _lbl_2 As System.Windows.Forms.Label
    Public WithEvents _lbl_21 As System.Windows.Forms.Label
    Public WithEvents _lbl_23 As System.Windows.Forms.Label
    Public WithEvents _lbl_22 As System.Windows.Forms.Label
    Public WithEvents _lbl_24 As System.Windows.Forms.Label
    Public WithEvents fraWebSpecs As System.Windows.Forms.GroupBox
    Public WithEvents chkCustomQty As System.Windows.Forms.CheckBox
    Public WithEvents lblCustomQty As System.Windows.Forms.Label
    Public WithEvents _lbl_27 As System.Windows.Forms.Label
    Public WithEvents fraCustomizationos As System.Windows.Forms.GroupBox
    Public WithEvents chkRepAllSpecChars As System.Windows.Forms.CheckBox
    Public WithEvents chkRepSpecChars As System.Windows.Forms.CheckBox
    Public WithEvents chkDontAskAgainAccountQueryWarning As System.Windows.Forms.CheckBox
    Public WithEvents chkDontDoQBRetry As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineDataExts As System.Windows.Forms.CheckBox
    Public WithEvents _chks_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_1 As System.Windows.Forms.CheckBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents chkWriteErrorTrans As System.Windows.Forms.CheckBox
    Public WithEvents _chks_5 As System.Windows.Forms.CheckBox
    Public WithEvents chkAutoMerge As System.Windows.Forms.CheckBox
    Public WithEvents txtSpecialChars As System.Windows.Forms.TextBox
    Public WithEvents chkDontUseParseCSV As System.Windows.Forms.CheckBox
    Public WithEvents chkDontUseWebExitStr As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_3 As System.Windows.Forms.Label
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents lblMaxBlankRows As System.Windows.Forms.Label
    Public WithEvents _lbl_26 As System.Windows.Forms.Label
    Public WithEvents _lbl_51 As System.Windows.Forms.Label
    Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents txtXMLNoDataString As System.Windows.Forms.TextBox
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _fraBase_1 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
    Public WithEvents chkSQLRemoveQBIFlag As System.Windows.Forms.CheckBox
    Public WithEvents chkINIDefaultOFF As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDBLimitAtEnd_0 As System.Windows.Forms.CheckBox
    Public WithEvents _txtDBID_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBID_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBID_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBID_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBID_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_1 As System.Windows.Forms.TextBox
    Public WithEvents txtDBFlagNotImported As System.Windows.Forms.TextBox
    Public WithEvents txtDBFlagImported As System.Windows.Forms.TextBox
    Public WithEvents _txtDBLimit1_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtDBID_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_10 As System.Windows.Forms.Label
    Public WithEvents _lbl_9 As System.Windows.Forms.Label
    Public WithEvents _lbl_8 As System.Windows.Forms.Label

End Class
