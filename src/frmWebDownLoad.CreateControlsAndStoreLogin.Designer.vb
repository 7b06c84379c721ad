Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdDataBaseReset = New System.Windows.Forms.Button()
        Me.cmdReset = New System.Windows.Forms.Button()
        Me._fraStoreLogin_0 = New System.Windows.Forms.GroupBox()
        Me._txtStoreLoginTabsUser2Pwd_0 = New System.Windows.Forms.TextBox()
        Me._txtStoreLoginTabs_0 = New System.Windows.Forms.TextBox()
        Me._chkStoreLoginActive_0 = New System.Windows.Forms.CheckBox()
        Me._lbl_33 = New System.Windows.Forms.Label()
        Me._lbl_32 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_0 = New System.Windows.Forms.TextBox()
        Me._Frame6_0 = New System.Windows.Forms.GroupBox()
        Me._txtFileERRSQLStringFFN_0 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileErr_0 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileOK_0 = New System.Windows.Forms.CheckBox()
        Me._txtFileOKSQLStringFFN_0 = New System.Windows.Forms.TextBox()
        Me._lbl_68 = New System.Windows.Forms.Label()
        Me._lbl_66 = New System.Windows.Forms.Label()
        Me._txtTrnsErrQLStringFFN_0 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransErr_0 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransOK_0 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsOKSQLStringFFN_0 = New System.Windows.Forms.TextBox()
        Me._lbl_69 = New System.Windows.Forms.Label()
        Me._txtTrnsNoPrefix_0 = New System.Windows.Forms.TextBox()
        Me._chkLastDateIsGMT_0 = New System.Windows.Forms.CheckBox()
        Me._txtToOrderID_0 = New System.Windows.Forms.TextBox()
        Me._txtFromOrderID_0 = New System.Windows.Forms.TextBox()
        Me._optIDRange_0 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_0 = New System.Windows.Forms.TextBox()
        Me._optLastID_0 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrder_0 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_0 = New System.Windows.Forms.TextBox()
        Me._txtLastOrder_0 = New System.Windows.Forms.TextBox()
        Me._optOrderRange_0 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_0 = New System.Windows.Forms.CheckBox()
        Me._optDownloadItemsOnly_0 = New System.Windows.Forms.RadioButton()
        Me._optDownloadItemsOnly_1 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_1 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_1 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_1 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_1 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_1 = New System.Windows.Forms.TextBox()
        Me._optLastID_1 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_1 = New System.Windows.Forms.TextBox()
        Me._optIDRange_1 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_1 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_1 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_1 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_1 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_1 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_1 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_1 = New System.Windows.Forms.TextBox()
        Me._lbl_4 = New System.Windows.Forms.Label()
        Me._Frame6_1 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_1 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_1 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_1 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_1 = New System.Windows.Forms.TextBox()
        Me._lbl_3 = New System.Windows.Forms.Label()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_1 = New System.Windows.Forms.TextBox()
        Me._optDownloadItemsOnly_2 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_2 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_2 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_2 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_2 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_2 = New System.Windows.Forms.TextBox()
        Me._optLastID_2 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_2 = New System.Windows.Forms.TextBox()
        Me._optIDRange_2 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_2 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_2 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_2 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_2 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_2 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_2 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_2 = New System.Windows.Forms.TextBox()
        Me._lbl_10 = New System.Windows.Forms.Label()
        Me._Frame6_2 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_2 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_2 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_2 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_2 = New System.Windows.Forms.TextBox()
        Me._lbl_9 = New System.Windows.Forms.Label()
        Me._lbl_8 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_2 = New System.Windows.Forms.TextBox()
        Me._optDownloadItemsOnly_3 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_3 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_3 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_3 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_3 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_3 = New System.Windows.Forms.TextBox()
        Me._optLastID_3 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_3 = New System.Windows.Forms.TextBox()
        Me._optIDRange_3 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_3 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_3 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_3 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_3 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_3 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_3 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_3 = New System.Windows.Forms.TextBox()
        Me._lbl_16 = New System.Windows.Forms.Label()
        Me._Frame6_3 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_3 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_3 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_3 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_3 = New System.Windows.Forms.TextBox()
        Me._lbl_15 = New System.Windows.Forms.Label()
        Me._lbl_14 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_3 = New System.Windows.Forms.TextBox()
        Me._optDownloadItemsOnly_4 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_4 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_4 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_4 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_4 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_4 = New System.Windows.Forms.TextBox()
        Me._optLastID_4 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_4 = New System.Windows.Forms.TextBox()
        Me._optIDRange_4 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_4 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_4 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_4 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_4 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_4 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_4 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_4 = New System.Windows.Forms.TextBox()
        Me._lbl_22 = New System.Windows.Forms.Label()
        Me._Frame6_4 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_4 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_4 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_4 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_4 = New System.Windows.Forms.TextBox()
        Me._lbl_21 = New System.Windows.Forms.Label()
        Me._lbl_20 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_4 = New System.Windows.Forms.TextBox()
        Me._optDownloadItemsOnly_5 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_5 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_5 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_5 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_5 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_5 = New System.Windows.Forms.TextBox()
        Me._optLastID_5 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_5 = New System.Windows.Forms.TextBox()
        Me._optIDRange_5 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_5 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_5 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_5 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_5 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_5 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_5 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_5 = New System.Windows.Forms.TextBox()
        Me._lbl_28 = New System.Windows.Forms.Label()
        Me._Frame6_5 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_5 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_5 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_5 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_5 = New System.Windows.Forms.TextBox()
        Me._lbl_27 = New System.Windows.Forms.Label()
        Me._lbl_26 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_5 = New System.Windows.Forms.TextBox()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.cmdGoAndImport = New System.Windows.Forms.Button()
        Me.cmdCloseNoImport = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.lblURL = New System.Windows.Forms.Label()
        Me.optLatestOrderProcessed = New System.Windows.Forms.RadioButton()
        Me.cmdTest = New System.Windows.Forms.Button()
        Me._optNoParms_0 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_1 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_2 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_3 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_4 = New System.Windows.Forms.RadioButton()
        Me._chkLastDateIsGMT_1 = New System.Windows.Forms.CheckBox()
        Me._chkLastDateIsGMT_2 = New System.Windows.Forms.CheckBox()
        Me._chkLastDateIsGMT_3 = New System.Windows.Forms.CheckBox()
        Me._chkLastDateIsGMT_4 = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmdShowCartDefaults = New System.Windows.Forms.Button()
        Me._chkLastDateIsGMT_5 = New System.Windows.Forms.CheckBox()
        Me._chkLastDateIsGMT_6 = New System.Windows.Forms.CheckBox()
        Me._optDownloadItemsOnly_6 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_6 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_6 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_6 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_6 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_6 = New System.Windows.Forms.TextBox()
        Me._optLastID_6 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_6 = New System.Windows.Forms.TextBox()
        Me._optIDRange_6 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_6 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_6 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_6 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_6 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_6 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_6 = New System.Windows.Forms.CheckBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_6 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_6 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_6 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_6 = New System.Windows.Forms.TextBox()
        Me._chkLastDateIsGMT_7 = New System.Windows.Forms.CheckBox()
        Me._optDownloadItemsOnly_7 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_7 = New System.Windows.Forms.CheckBox()
        Me._optOrderRange_7 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrder_7 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_7 = New System.Windows.Forms.TextBox()
        Me._txtFromOrder_7 = New System.Windows.Forms.TextBox()
        Me._optLastID_7 = New System.Windows.Forms.RadioButton()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.RadioButton17 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrderID_7 = New System.Windows.Forms.TextBox()
        Me._txtToOrderID_7 = New System.Windows.Forms.TextBox()
        Me._txtTrnsNoPrefix_7 = New System.Windows.Forms.TextBox()
        Me._txtTrnsOKSQLStringFFN_7 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransOK_ = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransErr_7 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsErrQLStringFFN_7 = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me._txtFileOKSQLStringFFN_7 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileOK_7 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileErr_7 = New System.Windows.Forms.CheckBox()
        Me._txtFileERRSQLStringFFN_7 = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me._txtResetSQLFile_7 = New System.Windows.Forms.TextBox()
        Me._txtResetSQLFile_8 = New System.Windows.Forms.TextBox()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me._txtFileERRSQLStringFFN_8 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileErr_8 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileOK_8 = New System.Windows.Forms.CheckBox()
        Me._txtFileOKSQLStringFFN_8 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.TextBox32 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransErr_8 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransOK_8 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsOKSQLStringFFN_8 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me._txtTrnsNoPrefix_8 = New System.Windows.Forms.TextBox()
        Me._chkLastDateIsGMT_8 = New System.Windows.Forms.CheckBox()
        Me._txtToOrderID_8 = New System.Windows.Forms.TextBox()
        Me._txtFromOrderID_8 = New System.Windows.Forms.TextBox()
        Me._optIDRange_8 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_8 = New System.Windows.Forms.TextBox()
        Me._optLastID_8 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_8 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrder_8 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_8 = New System.Windows.Forms.TextBox()
        Me._txtLastOrder_8 = New System.Windows.Forms.TextBox()
        Me._optOrderRange_8 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_8 = New System.Windows.Forms.CheckBox()
        Me._optDownloadItemsOnly_8 = New System.Windows.Forms.RadioButton()
        Me._txtResetSQLFile_9 = New System.Windows.Forms.TextBox()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me._txtFileERRSQLStringFFN_9 = New System.Windows.Forms.TextBox()
        Me._chkSQLFileErr_9 = New System.Windows.Forms.CheckBox()
        Me._chkSQLFileOK_9 = New System.Windows.Forms.CheckBox()
        Me._txtFileOKSQLStringFFN_9 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me._txtTrnsErrQLStringFFN_9 = New System.Windows.Forms.TextBox()
        Me._chkSQLTransErr_9 = New System.Windows.Forms.CheckBox()
        Me._chkSQLTransOK_9 = New System.Windows.Forms.CheckBox()
        Me._txtTrnsOKSQLStringFFN_9 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me._txtTrnsNoPrefix_9 = New System.Windows.Forms.TextBox()
        Me._chkLastDateIsGMT_9 = New System.Windows.Forms.CheckBox()
        Me._txtToOrderID_9 = New System.Windows.Forms.TextBox()
        Me._txtFromOrderID_9 = New System.Windows.Forms.TextBox()
        Me._optIDRange_9 = New System.Windows.Forms.RadioButton()
        Me._txtLastOrderID_9 = New System.Windows.Forms.TextBox()
        Me._optLastID_9 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_9 = New System.Windows.Forms.RadioButton()
        Me._txtFromOrder_9 = New System.Windows.Forms.TextBox()
        Me._txtToOrder_9 = New System.Windows.Forms.TextBox()
        Me._txtLastOrder_9 = New System.Windows.Forms.TextBox()
        Me._optOrderRange_9 = New System.Windows.Forms.RadioButton()
        Me._chkValidateOrderNoRange_9 = New System.Windows.Forms.CheckBox()
        Me._optDownloadItemsOnly_9 = New System.Windows.Forms.RadioButton()
        Me.chkShowBrowserWindow = New System.Windows.Forms.CheckBox()
        Me.cmdSaveSettings = New System.Windows.Forms.Button()
        Me.cmdQuit = New System.Windows.Forms.Button()
        Me.ssTabWebs = New System.Windows.Forms.TabControl()
        Me._ssTabWebs_TabPage0 = New System.Windows.Forms.TabPage()
        Me._Frame1_0 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_0 = New System.Windows.Forms.CheckBox()
        Me._Frame2_0 = New System.Windows.Forms.GroupBox()
        Me._Frame8_0 = New System.Windows.Forms.GroupBox()
        Me._lbl_65 = New System.Windows.Forms.Label()
        Me._fraTransIDs_0 = New System.Windows.Forms.GroupBox()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me._lblLastOrder_0 = New System.Windows.Forms.Label()
        Me._fraOrderFilter_0 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_0 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_0 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_0 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_0 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_0 = New System.Windows.Forms.CheckBox()
        Me._optNotSet_0 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_0 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_0 = New System.Windows.Forms.RadioButton()
        Me._optLastOrder_0 = New System.Windows.Forms.RadioButton()
        Me._Label7_1 = New System.Windows.Forms.Label()
        Me._Label8_1 = New System.Windows.Forms.Label()
        Me._Label8_0 = New System.Windows.Forms.Label()
        Me._Label7_0 = New System.Windows.Forms.Label()
        Me._Frame1_1 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_0 = New System.Windows.Forms.TextBox()
        Me._ssTabWebs_TabPage1 = New System.Windows.Forms.TabPage()
        Me._Frame1_2 = New System.Windows.Forms.GroupBox()
        Me._Frame1_3 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_1 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_1 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_1 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_1 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_1 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_1 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_1 = New System.Windows.Forms.CheckBox()
        Me._optLastOrder_1 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_1 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_1 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_1 = New System.Windows.Forms.RadioButton()
        Me._Label7_3 = New System.Windows.Forms.Label()
        Me._Label8_3 = New System.Windows.Forms.Label()
        Me._Label8_2 = New System.Windows.Forms.Label()
        Me._Label7_2 = New System.Windows.Forms.Label()
        Me._fraTransIDs_1 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_1 = New System.Windows.Forms.Label()
        Me._lbl_7 = New System.Windows.Forms.Label()
        Me._lbl_6 = New System.Windows.Forms.Label()
        Me._Frame8_1 = New System.Windows.Forms.GroupBox()
        Me._lbl_5 = New System.Windows.Forms.Label()
        Me._Frame2_1 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_1 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage2 = New System.Windows.Forms.TabPage()
        Me._Frame1_4 = New System.Windows.Forms.GroupBox()
        Me._Frame1_5 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_2 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_2 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_2 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_2 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_2 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_2 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_2 = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._optLastOrder_2 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_2 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_2 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_2 = New System.Windows.Forms.RadioButton()
        Me._fraTransIDs_2 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_2 = New System.Windows.Forms.Label()
        Me._lbl_13 = New System.Windows.Forms.Label()
        Me._lbl_12 = New System.Windows.Forms.Label()
        Me._Frame8_2 = New System.Windows.Forms.GroupBox()
        Me._lbl_11 = New System.Windows.Forms.Label()
        Me._Frame2_2 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_2 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage3 = New System.Windows.Forms.TabPage()
        Me._Frame1_6 = New System.Windows.Forms.GroupBox()
        Me._Frame1_7 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_3 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_3 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_3 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_3 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_3 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_3 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_3 = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._optLastOrder_3 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_3 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_3 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_3 = New System.Windows.Forms.RadioButton()
        Me._fraTransIDs_3 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_3 = New System.Windows.Forms.Label()
        Me._lbl_19 = New System.Windows.Forms.Label()
        Me._lbl_18 = New System.Windows.Forms.Label()
        Me._Frame8_3 = New System.Windows.Forms.GroupBox()
        Me._lbl_17 = New System.Windows.Forms.Label()
        Me._Frame2_3 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_3 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage4 = New System.Windows.Forms.TabPage()
        Me._Frame1_8 = New System.Windows.Forms.GroupBox()
        Me._Frame1_9 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_4 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_4 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_4 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_4 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_4 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_4 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_4 = New System.Windows.Forms.CheckBox()
        Me._optLastOrder_4 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_4 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_4 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_4 = New System.Windows.Forms.RadioButton()
        Me._Label7_9 = New System.Windows.Forms.Label()
        Me._Label8_9 = New System.Windows.Forms.Label()
        Me._Label8_8 = New System.Windows.Forms.Label()
        Me._Label7_8 = New System.Windows.Forms.Label()
        Me._fraTransIDs_4 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_4 = New System.Windows.Forms.Label()
        Me._lbl_25 = New System.Windows.Forms.Label()
        Me._lbl_24 = New System.Windows.Forms.Label()
        Me._Frame8_4 = New System.Windows.Forms.GroupBox()
        Me._lbl_23 = New System.Windows.Forms.Label()
        Me._Frame2_4 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_4 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage5 = New System.Windows.Forms.TabPage()
        Me._Frame1_10 = New System.Windows.Forms.GroupBox()
        Me._Frame1_11 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_5 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_5 = New System.Windows.Forms.GroupBox()
        Me._chkOrderFlagIgnore_5 = New System.Windows.Forms.CheckBox()
        Me._dtpFromLastTime_5 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_5 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_5 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_5 = New System.Windows.Forms.DateTimePicker()
        Me._optLastOrder_5 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_5 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_5 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_5 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_5 = New System.Windows.Forms.RadioButton()
        Me._Label7_11 = New System.Windows.Forms.Label()
        Me._Label8_11 = New System.Windows.Forms.Label()
        Me._Label8_10 = New System.Windows.Forms.Label()
        Me._Label7_10 = New System.Windows.Forms.Label()
        Me._fraTransIDs_5 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_5 = New System.Windows.Forms.Label()
        Me._lbl_31 = New System.Windows.Forms.Label()
        Me._lbl_30 = New System.Windows.Forms.Label()
        Me._Frame8_5 = New System.Windows.Forms.GroupBox()
        Me._lbl_29 = New System.Windows.Forms.Label()
        Me._Frame2_5 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_5 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage6 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_6 = New System.Windows.Forms.TextBox()
        Me._fraOrderFilter_6 = New System.Windows.Forms.GroupBox()
        Me._chkOrderFlagIgnore_6 = New System.Windows.Forms.CheckBox()
        Me._dtpFromLastTime_6 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_6 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_6 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_6 = New System.Windows.Forms.DateTimePicker()
        Me._optLastOrder_6 = New System.Windows.Forms.RadioButton()
        Me.RadioButton4 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_6 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_6 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_6 = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_6 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_6 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage7 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_ = New System.Windows.Forms.TextBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me._chkOrderFlagIgnore_7 = New System.Windows.Forms.CheckBox()
        Me._dtpFromLastTime_7 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_7 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker7 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_7 = New System.Windows.Forms.DateTimePicker()
        Me._optLastOrder_7 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_7 = New System.Windows.Forms.RadioButton()
        Me._optNoParms_7 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_7 = New System.Windows.Forms.RadioButton()
        Me._optNotSet_7 = New System.Windows.Forms.RadioButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me._lblLastOrder_7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_7 = New System.Windows.Forms.CheckBox()
        Me._ssTabWebs_TabPage8 = New System.Windows.Forms.TabPage()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_8 = New System.Windows.Forms.CheckBox()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me._lblLastOrder_8 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_8 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFromLast_8 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_8 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_8 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_8 = New System.Windows.Forms.CheckBox()
        Me._optNotSet_8 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_8 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_8 = New System.Windows.Forms.RadioButton()
        Me._optLastOrder_8 = New System.Windows.Forms.RadioButton()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_8 = New System.Windows.Forms.TextBox()
        Me._ssTabWebs_TabPage9 = New System.Windows.Forms.TabPage()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me._chkStoreInActive_9 = New System.Windows.Forms.CheckBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me._lblLastOrder_9 = New System.Windows.Forms.Label()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me._dtpFromLastTime_9 = New System.Windows.Forms.DateTimePicker()
        Me.DateTimePicker14 = New System.Windows.Forms.DateTimePicker()
        Me._dtpTo_9 = New System.Windows.Forms.DateTimePicker()
        Me._dtpFrom_9 = New System.Windows.Forms.DateTimePicker()
        Me._chkOrderFlagIgnore_9 = New System.Windows.Forms.CheckBox()
        Me._optNotSet_9 = New System.Windows.Forms.RadioButton()
        Me._optLastOrderDate_9 = New System.Windows.Forms.RadioButton()
        Me._optDateRange_9 = New System.Windows.Forms.RadioButton()
        Me._optLastOrder_9 = New System.Windows.Forms.RadioButton()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me._txtLimitRecords_9 = New System.Windows.Forms.TextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.TabPage9 = New System.Windows.Forms.TabPage()
        Me.TabPage10 = New System.Windows.Forms.TabPage()
        Me.TabPage11 = New System.Windows.Forms.TabPage()
        Me.TabPage12 = New System.Windows.Forms.TabPage()
        Me.TabPage13 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabPage15 = New System.Windows.Forms.TabPage()
        Me.TabPage16 = New System.Windows.Forms.TabPage()
        Me.TabPage17 = New System.Windows.Forms.TabPage()
        Me.TabPage18 = New System.Windows.Forms.TabPage()
        Me.TabPage19 = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.fraPVDownloadFilters = New System.Windows.Forms.GroupBox()
        Me.optFirstOrder = New System.Windows.Forms.RadioButton()
        Me.optOrderDate = New System.Windows.Forms.RadioButton()
        Me.optOrderMonth = New System.Windows.Forms.RadioButton()
        Me.dtpOrderDate = New System.Windows.Forms.DateTimePicker()
        Me.lblOrderMonth = New System.Windows.Forms.Label()
        Me.lblMsg2 = New System.Windows.Forms.Label()
        Me.WB = New System.Windows.Forms.WebBrowser()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.chkINIRead = New System.Windows.Forms.CheckBox()
        Me._fraStoreLogin_0.SuspendLayout()
        Me._Frame6_0.SuspendLayout()
        Me._Frame6_1.SuspendLayout()
        Me._Frame6_2.SuspendLayout()
        Me._Frame6_3.SuspendLayout()
        Me._Frame6_4.SuspendLayout()
        Me._Frame6_5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.ssTabWebs.SuspendLayout()
        Me._ssTabWebs_TabPage0.SuspendLayout()
        Me._Frame1_0.SuspendLayout()
        Me._Frame2_0.SuspendLayout()
        Me._Frame8_0.SuspendLayout()
        Me._fraTransIDs_0.SuspendLayout()
        Me._fraOrderFilter_0.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._ssTabWebs_TabPage1.SuspendLayout()
        Me._Frame1_2.SuspendLayout()
        Me._Frame1_3.SuspendLayout()
        Me._fraOrderFilter_1.SuspendLayout()
        Me._fraTransIDs_1.SuspendLayout()
        Me._Frame8_1.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        Me._ssTabWebs_TabPage2.SuspendLayout()
        Me._Frame1_4.SuspendLayout()
        Me._Frame1_5.SuspendLayout()
        Me._fraOrderFilter_2.SuspendLayout()
        Me._fraTransIDs_2.SuspendLayout()
        Me._Frame8_2.SuspendLayout()
        Me._Frame2_2.SuspendLayout()
        Me._ssTabWebs_TabPage3.SuspendLayout()
        Me._Frame1_6.SuspendLayout()
        Me._Frame1_7.SuspendLayout()
        Me._fraOrderFilter_3.SuspendLayout()
        Me._fraTransIDs_3.SuspendLayout()
        Me._Frame8_3.SuspendLayout()
        Me._Frame2_3.SuspendLayout()
        Me._ssTabWebs_TabPage4.SuspendLayout()
        Me._Frame1_8.SuspendLayout()
        Me._Frame1_9.SuspendLayout()
        Me._fraOrderFilter_4.SuspendLayout()
        Me._fraTransIDs_4.SuspendLayout()
        Me._Frame8_4.SuspendLayout()
        Me._Frame2_4.SuspendLayout()
        Me._ssTabWebs_TabPage5.SuspendLayout()
        Me._Frame1_10.SuspendLayout()
        Me._Frame1_11.SuspendLayout()
        Me._fraOrderFilter_5.SuspendLayout()
        Me._fraTransIDs_5.SuspendLayout()
        Me._Frame8_5.SuspendLayout()
        Me._Frame2_5.SuspendLayout()
        Me._ssTabWebs_TabPage6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me._fraOrderFilter_6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me._ssTabWebs_TabPage7.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me._ssTabWebs_TabPage8.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me._ssTabWebs_TabPage9.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.TabPage19.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.fraPVDownloadFilters.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdDataBaseReset
        '
        Me.cmdDataBaseReset.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.cmdDataBaseReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDataBaseReset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDataBaseReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDataBaseReset.Location = New System.Drawing.Point(823, 417)
        Me.cmdDataBaseReset.Name = "cmdDataBaseReset"
        Me.cmdDataBaseReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDataBaseReset.Size = New System.Drawing.Size(99, 63)
        Me.cmdDataBaseReset.TabIndex = 64
        Me.cmdDataBaseReset.Text = "Reset Database Flags based on these conditions"
        Me.ToolTip1.SetToolTip(Me.cmdDataBaseReset, "Reset the Flags in the Database based on the settings for this Interface")
        Me.cmdDataBaseReset.UseVisualStyleBackColor = False
        '
        'cmdReset
        '
        Me.cmdReset.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReset.CausesValidation = False
        Me.cmdReset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReset.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReset.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReset.Location = New System.Drawing.Point(823, 368)
        Me.cmdReset.Name = "cmdReset"
        Me.cmdReset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReset.Size = New System.Drawing.Size(99, 43)
        Me.cmdReset.TabIndex = 23
        Me.cmdReset.Text = "Reset Settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "on this form"
        Me.ToolTip1.SetToolTip(Me.cmdReset, "Reset Fields and set to 'Not Set'")
        Me.cmdReset.UseVisualStyleBackColor = False
        Me.cmdReset.Visible = False
        '
        '_fraStoreLogin_0
        '
        Me._fraStoreLogin_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraStoreLogin_0.Controls.Add(Me._txtStoreLoginTabsUser2Pwd_0)
        Me._fraStoreLogin_0.Controls.Add(Me._txtStoreLoginTabs_0)
        Me._fraStoreLogin_0.Controls.Add(Me._chkStoreLoginActive_0)
        Me._fraStoreLogin_0.Controls.Add(Me._lbl_33)
        Me._fraStoreLogin_0.Controls.Add(Me._lbl_32)
        Me._fraStoreLogin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraStoreLogin_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraStoreLogin_0.Location = New System.Drawing.Point(284, 15)
        Me._fraStoreLogin_0.Name = "_fraStoreLogin_0"
        Me._fraStoreLogin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraStoreLogin_0.Size = New System.Drawing.Size(505, 33)
        Me._fraStoreLogin_0.TabIndex = 325
        Me._fraStoreLogin_0.TabStop = False
        Me._fraStoreLogin_0.Text = "Automatic Login"
        Me.ToolTip1.SetToolTip(Me._fraStoreLogin_0, "Automatically send login information if login is detected (For Testing Only)")
        '
        '_txtStoreLoginTabsUser2Pwd_0
        '
        Me._txtStoreLoginTabsUser2Pwd_0.AcceptsReturn = True
        Me._txtStoreLoginTabsUser2Pwd_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreLoginTabsUser2Pwd_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreLoginTabsUser2Pwd_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreLoginTabsUser2Pwd_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreLoginTabsUser2Pwd_0.Location = New System.Drawing.Point(256, 8)
        Me._txtStoreLoginTabsUser2Pwd_0.MaxLength = 0
        Me._txtStoreLoginTabsUser2Pwd_0.Name = "_txtStoreLoginTabsUser2Pwd_0"
        Me._txtStoreLoginTabsUser2Pwd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreLoginTabsUser2Pwd_0.Size = New System.Drawing.Size(25, 20)
        Me._txtStoreLoginTabsUser2Pwd_0.TabIndex = 330
        Me._txtStoreLoginTabsUser2Pwd_0.Tag = "txtStoreLoginTabsUser2Pwd"
        Me._txtStoreLoginTabsUser2Pwd_0.Text = "1"
        Me.ToolTip1.SetToolTip(Me._txtStoreLoginTabsUser2Pwd_0, "Tabs to login userid (Silver Edition or Better)")
        '
        '_txtStoreLoginTabs_0
        '
        Me._txtStoreLoginTabs_0.AcceptsReturn = True
        Me._txtStoreLoginTabs_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreLoginTabs_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreLoginTabs_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreLoginTabs_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreLoginTabs_0.Location = New System.Drawing.Point(104, 8)
        Me._txtStoreLoginTabs_0.MaxLength = 0
        Me._txtStoreLoginTabs_0.Name = "_txtStoreLoginTabs_0"
        Me._txtStoreLoginTabs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreLoginTabs_0.Size = New System.Drawing.Size(25, 20)
        Me._txtStoreLoginTabs_0.TabIndex = 328
        Me._txtStoreLoginTabs_0.Tag = "txtStoreLoginTabs"
        Me._txtStoreLoginTabs_0.Text = "8"
        Me.ToolTip1.SetToolTip(Me._txtStoreLoginTabs_0, "Tabs to login userid (Silver Edition or Better)")
        '
        '_chkStoreLoginActive_0
        '
        Me._chkStoreLoginActive_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreLoginActive_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreLoginActive_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreLoginActive_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreLoginActive_0.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreLoginActive_0.Name = "_chkStoreLoginActive_0"
        Me._chkStoreLoginActive_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreLoginActive_0.Size = New System.Drawing.Size(81, 17)
        Me._chkStoreLoginActive_0.TabIndex = 326
        Me._chkStoreLoginActive_0.Tag = "chkStoreLoginActive"
        Me._chkStoreLoginActive_0.Text = "Active"
        Me.ToolTip1.SetToolTip(Me._chkStoreLoginActive_0, "If login is detected to send UserID and password automatically  (Silver Edition or" &
        " Better)")
        Me._chkStoreLoginActive_0.UseVisualStyleBackColor = False
        '
        '_lbl_33
        '
        Me._lbl_33.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_33.Location = New System.Drawing.Point(288, 8)
        Me._lbl_33.Name = "_lbl_33"
        Me._lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_33.Size = New System.Drawing.Size(169, 17)
        Me._lbl_33.TabIndex = 329
        Me._lbl_33.Text = "Tabs to Password fromUserID"
        '
        '_lbl_32
        '
        Me._lbl_32.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_32.Location = New System.Drawing.Point(136, 8)
        Me._lbl_32.Name = "_lbl_32"
        Me._lbl_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_32.Size = New System.Drawing.Size(81, 17)
        Me._lbl_32.TabIndex = 327
        Me._lbl_32.Text = "Tabs to UserID"
        '
        '_txtResetSQLFile_0
        '
        Me._txtResetSQLFile_0.AcceptsReturn = True
        Me._txtResetSQLFile_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtResetSQLFile_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResetSQLFile_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResetSQLFile_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtResetSQLFile_0.Location = New System.Drawing.Point(8, 16)
        Me._txtResetSQLFile_0.MaxLength = 0
        Me._txtResetSQLFile_0.Name = "_txtResetSQLFile_0"
        Me._txtResetSQLFile_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResetSQLFile_0.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._txtResetSQLFile_0.Size = New System.Drawing.Size(393, 20)
        Me._txtResetSQLFile_0.TabIndex = 18
        Me._txtResetSQLFile_0.Tag = "txtResetSQLFile"
        Me.ToolTip1.SetToolTip(Me._txtResetSQLFile_0, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better)" &
        "")
        Me._txtResetSQLFile_0.WordWrap = False
        '
        '_Frame6_0
        '
        Me._Frame6_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame6_0.Controls.Add(Me._txtFileERRSQLStringFFN_0)
        Me._Frame6_0.Controls.Add(Me._chkSQLFileErr_0)
        Me._Frame6_0.Controls.Add(Me._chkSQLFileOK_0)
        Me._Frame6_0.Controls.Add(Me._txtFileOKSQLStringFFN_0)
        Me._Frame6_0.Controls.Add(Me._lbl_68)
        Me._Frame6_0.Controls.Add(Me._lbl_66)
        Me._Frame6_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame6_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame6_0.Location = New System.Drawing.Point(384, 272)
        Me._Frame6_0.Name = "_Frame6_0"
        Me._Frame6_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame6_0.Size = New System.Drawing.Size(385, 113)
        Me._Frame6_0.TabIndex = 56
        Me._Frame6_0.TabStop = False
        Me._Frame6_0.Tag = "\  (For Testing Only)"
        Me._Frame6_0.Text = "Do when all transactions are completed"
        Me.ToolTip1.SetToolTip(Me._Frame6_0, "(For Testing Only)")
        '
        '_txtFileERRSQLStringFFN_0
        '
        Me._txtFileERRSQLStringFFN_0.AcceptsReturn = True
        Me._txtFileERRSQLStringFFN_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtFileERRSQLStringFFN_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFileERRSQLStringFFN_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFileERRSQLStringFFN_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFileERRSQLStringFFN_0.Location = New System.Drawing.Point(8, 80)
        Me._txtFileERRSQLStringFFN_0.MaxLength = 0
        Me._txtFileERRSQLStringFFN_0.Name = "_txtFileERRSQLStringFFN_0"
        Me._txtFileERRSQLStringFFN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFileERRSQLStringFFN_0.Size = New System.Drawing.Size(361, 20)
        Me._txtFileERRSQLStringFFN_0.TabIndex = 58
        Me._txtFileERRSQLStringFFN_0.Tag = "txtFileERRSQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_0, "(Gold Edition Or Better)")
        '
        '_chkSQLFileErr_0
        '
        Me._chkSQLFileErr_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLFileErr_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLFileErr_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLFileErr_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLFileErr_0.Location = New System.Drawing.Point(184, 64)
        Me._chkSQLFileErr_0.Name = "_chkSQLFileErr_0"
        Me._chkSQLFileErr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLFileErr_0.Size = New System.Drawing.Size(161, 17)
        Me._chkSQLFileErr_0.TabIndex = 57
        Me._chkSQLFileErr_0.Tag = "chkSQLFileErr"
        Me._chkSQLFileErr_0.Text = "SQL Update if ANY errors"
        Me.ToolTip1.SetToolTip(Me._chkSQLFileErr_0, "Execute if ANY errors (Gold Edition or Better)")
        Me._chkSQLFileErr_0.UseVisualStyleBackColor = False
        '
        '_chkSQLFileOK_0
        '
        Me._chkSQLFileOK_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLFileOK_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLFileOK_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLFileOK_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLFileOK_0.Location = New System.Drawing.Point(184, 16)
        Me._chkSQLFileOK_0.Name = "_chkSQLFileOK_0"
        Me._chkSQLFileOK_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLFileOK_0.Size = New System.Drawing.Size(137, 17)
        Me._chkSQLFileOK_0.TabIndex = 20
        Me._chkSQLFileOK_0.Tag = "chkSQLFileOK"
        Me._chkSQLFileOK_0.Text = "SQL Update if NO errors"
        Me.ToolTip1.SetToolTip(Me._chkSQLFileOK_0, "Execute if no errors (Gold Edition or Better)")
        Me._chkSQLFileOK_0.UseVisualStyleBackColor = False
        '
        '_txtFileOKSQLStringFFN_0
        '
        Me._txtFileOKSQLStringFFN_0.AcceptsReturn = True
        Me._txtFileOKSQLStringFFN_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtFileOKSQLStringFFN_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFileOKSQLStringFFN_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFileOKSQLStringFFN_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFileOKSQLStringFFN_0.Location = New System.Drawing.Point(8, 32)
        Me._txtFileOKSQLStringFFN_0.MaxLength = 0
        Me._txtFileOKSQLStringFFN_0.Name = "_txtFileOKSQLStringFFN_0"
        Me._txtFileOKSQLStringFFN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFileOKSQLStringFFN_0.Size = New System.Drawing.Size(361, 20)
        Me._txtFileOKSQLStringFFN_0.TabIndex = 21
        Me._txtFileOKSQLStringFFN_0.Tag = "txtFileOKSQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_0, "(Gold Edition Or Better)")
        '
        '_lbl_68
        '
        Me._lbl_68.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_68.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_68.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_68.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_68.Location = New System.Drawing.Point(8, 64)
        Me._lbl_68.Name = "_lbl_68"
        Me._lbl_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_68.Size = New System.Drawing.Size(265, 17)
        Me._lbl_68.TabIndex = 62
        Me._lbl_68.Text = "SQL File Name if there ARE errors"
        Me.ToolTip1.SetToolTip(Me._lbl_68, "(For Testing Only)")
        '
        '_lbl_66
        '
        Me._lbl_66.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_66.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_66.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_66.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_66.Location = New System.Drawing.Point(8, 16)
        Me._lbl_66.Name = "_lbl_66"
        Me._lbl_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_66.Size = New System.Drawing.Size(169, 17)
        Me._lbl_66.TabIndex = 59
        Me._lbl_66.Text = "SQL File Name if NO errors"
        '
        '_txtTrnsErrQLStringFFN_0
        '
        Me._txtTrnsErrQLStringFFN_0.AcceptsReturn = True
        Me._txtTrnsErrQLStringFFN_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsErrQLStringFFN_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsErrQLStringFFN_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsErrQLStringFFN_0.ForeColor = System.Drawing.SystemColors.WindowText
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
    End Sub
End Class
