Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        MyBase.New()
        ScreenWidthChange = 0
        ScreenHeightChange = 0
        ScreenWidthRatio = 0.0
        ScreenHeightRatio = 0.0
        TabPageCollection = Nothing
        WebDownloadCaptionOrig = ""
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        Static fTerminateCalled As Boolean
        If Disposing Then
            If Not fTerminateCalled Then
                Form_Terminate_Renamed()
                fTerminateCalled = True
            End If
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    Public WithEvents cmdStop As System.Windows.Forms.Button
    Public WithEvents chkShowBrowserWindow As System.Windows.Forms.CheckBox
    Public WithEvents cmdDataBaseReset As System.Windows.Forms.Button
    Public WithEvents cmdGoAndImport As System.Windows.Forms.Button
    Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Public WithEvents cmdCloseNoImport As System.Windows.Forms.Button
    Public WithEvents cmdQuit As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmdReset As System.Windows.Forms.Button
    Public WithEvents cmdGo As System.Windows.Forms.Button
    Public WithEvents txtURL As System.Windows.Forms.TextBox
    Public WithEvents lblMsg2 As System.Windows.Forms.Label
    Public WithEvents _txtStoreLoginTabsUser2Pwd_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtStoreLoginTabs_0 As System.Windows.Forms.TextBox
    Public WithEvents _chkStoreLoginActive_0 As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_33 As System.Windows.Forms.Label
    Public WithEvents _lbl_32 As System.Windows.Forms.Label
    Public WithEvents _fraStoreLogin_0 As System.Windows.Forms.GroupBox
    Public WithEvents _chkStoreInActive_0 As System.Windows.Forms.CheckBox
    Public WithEvents _txtResetSQLFile_0 As System.Windows.Forms.TextBox
    Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtFileERRSQLStringFFN_0 As System.Windows.Forms.TextBox
    Public WithEvents _chkSQLFileErr_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkSQLFileOK_0 As System.Windows.Forms.CheckBox
    Public WithEvents _txtFileOKSQLStringFFN_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_68 As System.Windows.Forms.Label
    Public WithEvents _lbl_66 As System.Windows.Forms.Label
    Public WithEvents _Frame6_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtTrnsErrQLStringFFN_0 As System.Windows.Forms.TextBox
    Public WithEvents _chkSQLTransErr_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkSQLTransOK_0 As System.Windows.Forms.CheckBox
    Public WithEvents _txtTrnsOKSQLStringFFN_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_69 As System.Windows.Forms.Label
    Public WithEvents _lbl_65 As System.Windows.Forms.Label
    Public WithEvents _Frame8_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtTrnsNoPrefix_0 As System.Windows.Forms.TextBox
    Public WithEvents _lbl_1 As System.Windows.Forms.Label
    Public WithEvents _lbl_0 As System.Windows.Forms.Label
    Public WithEvents _lblLastOrder_0 As System.Windows.Forms.Label
    Public WithEvents _fraTransIDs_0 As System.Windows.Forms.GroupBox
    Public WithEvents _chkLastDateIsGMT_0 As System.Windows.Forms.CheckBox
    Public WithEvents _optNotSet_0 As System.Windows.Forms.RadioButton
    Public WithEvents _txtToOrderID_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtFromOrderID_0 As System.Windows.Forms.TextBox
    Public WithEvents _optIDRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents _txtLastOrderID_0 As System.Windows.Forms.TextBox
    Public WithEvents _optLastID_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optLastOrderDate_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optNoParms_0 As System.Windows.Forms.RadioButton
    Public WithEvents _txtFromOrder_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtToOrder_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtLastOrder_0 As System.Windows.Forms.TextBox
    Public WithEvents _optDateRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optOrderRange_0 As System.Windows.Forms.RadioButton
    Public WithEvents _optLastOrder_0 As System.Windows.Forms.RadioButton
    Public WithEvents _chkValidateOrderNoRange_0 As System.Windows.Forms.CheckBox
    Public WithEvents _optDownloadItemsOnly_0 As System.Windows.Forms.RadioButton
    Public WithEvents _Label7_1 As System.Windows.Forms.Label
    Public WithEvents _Label8_1 As System.Windows.Forms.Label
    Public WithEvents _Label8_0 As System.Windows.Forms.Label
    Public WithEvents _Label7_0 As System.Windows.Forms.Label
    Public WithEvents _fraOrderFilter_0 As System.Windows.Forms.GroupBox
    Public WithEvents _txtLimitRecords_0 As System.Windows.Forms.TextBox
    Public WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Public WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    Public WithEvents _ssTabWebs_TabPage0 As System.Windows.Forms.TabPage
    Public WithEvents _txtLimitRecords_1 As System.Windows.Forms.TextBox
    Public WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
#End Region
End Class
