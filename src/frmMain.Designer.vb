Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Public ProcessItSaveLastOrder As String = ""
    Public bGood As Boolean = False
    Public bGoodAll As Boolean = False
    Public sOtherAmt As String = ""
    Public sAnotherAmt As String = ""
    Public Conn As ADODB.Connection = New ADODB.Connection
    Public ItemListID4BlankName As String = ""
    Public ItemListID4UnknownName As String = ""
    Public mUseCustNm As String = ""
    Public MainUseFirstName As String = ""
    Public MainUseLastName As String = ""
    Private components As System.ComponentModel.IContainer
    Private bx As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not bx Then
                Form_Terminate_Renamed()
                bx = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdStore2CA As System.Windows.Forms.Button
    Public WithEvents cmdStop As System.Windows.Forms.Button
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents filFind As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Public WithEvents _txtNextNo_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtNextNo_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtNextNo_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtNextNo_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtNextNo_0 As System.Windows.Forms.TextBox
    Public WithEvents fraNextNumber As System.Windows.Forms.GroupBox
    Public WithEvents optDynamic As System.Windows.Forms.RadioButton
    Public WithEvents optEstimate As System.Windows.Forms.RadioButton
    Public WithEvents optSalesReceipt As System.Windows.Forms.RadioButton
    Public WithEvents optSalesReceiptIfPaid As System.Windows.Forms.RadioButton
    Public WithEvents fraImportAs As System.Windows.Forms.GroupBox
    Public WithEvents cmdDownloadItems As System.Windows.Forms.Button
    Public WithEvents chkOnlineEdition As System.Windows.Forms.CheckBox
    Public WithEvents cmdUpload As System.Windows.Forms.Button
    Public WithEvents optStopOnInfo As System.Windows.Forms.RadioButton
    Public WithEvents optStopOnNone As System.Windows.Forms.RadioButton
    Public WithEvents optStopOnAll As System.Windows.Forms.RadioButton
    Public WithEvents optStopOnWarning As System.Windows.Forms.RadioButton
    Public WithEvents optStopOnError As System.Windows.Forms.RadioButton
    Public WithEvents _Frame3_1 As System.Windows.Forms.GroupBox
    Public WithEvents cmdDownload As System.Windows.Forms.Button
    Public WithEvents cmdMergeDownloadedFiles As System.Windows.Forms.Button
    Public WithEvents filXLS As Microsoft.VisualBasic.Compatibility.VB6.FileListBox
    Public WithEvents txtPattern As System.Windows.Forms.TextBox
    Public WithEvents cmdBrowse As System.Windows.Forms.Button
    Public WithEvents cboQBCountry As System.Windows.Forms.ComboBox
    Public WithEvents cboStoreCurrent As System.Windows.Forms.ComboBox
    Public WithEvents cmdAllDownloads As System.Windows.Forms.Button
    Public WithEvents chkRememberStore As System.Windows.Forms.CheckBox
    Public WithEvents txtResumeRecNo As System.Windows.Forms.TextBox
    Public WithEvents lblFilePattern As System.Windows.Forms.Label
    Public WithEvents lblPath As System.Windows.Forms.Label
    Public WithEvents _lbl_38 As System.Windows.Forms.Label
    Public WithEvents _lbl_85 As System.Windows.Forms.Label
    Public WithEvents lblCurrentStore As System.Windows.Forms.Label
    Public WithEvents _lbl2_1 As System.Windows.Forms.Label
    Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _cboCustomerTerms_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCustomerType_0 As System.Windows.Forms.ComboBox
    Public WithEvents chkFeesAreItems As System.Windows.Forms.CheckBox
    Public WithEvents chkFeesAreJournals As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineFees As System.Windows.Forms.CheckBox
    Public WithEvents cboItemFees As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemNameIf_0 As System.Windows.Forms.ComboBox
    Public WithEvents _cboItemNameIf_1 As System.Windows.Forms.ComboBox
    Public WithEvents chkCombineShippingCharges As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineHandlingCharges As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineDiscounts As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineDonations As System.Windows.Forms.CheckBox
    Public WithEvents chkCombineOtherCharges As System.Windows.Forms.CheckBox
    Public WithEvents cboItemShipping As System.Windows.Forms.ComboBox
    Public WithEvents cboDiscountItem As System.Windows.Forms.ComboBox
    Public WithEvents cboItemHandling As System.Windows.Forms.ComboBox
    Public WithEvents cboItemDonations As System.Windows.Forms.ComboBox
    Public WithEvents cboItemOther As System.Windows.Forms.ComboBox
    Public WithEvents cboItemSubtotal As System.Windows.Forms.ComboBox
    Public WithEvents _lbl_56 As System.Windows.Forms.Label
    Public WithEvents _lbl_28 As System.Windows.Forms.Label
End Class
