Partial Class frmWebUpload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabsWebUP = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.txtExcludeItemDepts = New System.Windows.Forms.TextBox
        Me.txtImportCriteriaAll = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.cboCFItemImportCriteria = New System.Windows.Forms.ComboBox
        Me.chkAutoAddingUploadingNotVisible = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.grpItemsAll = New System.Windows.Forms.GroupBox
        Me.cboScanItemsBy = New System.Windows.Forms.ComboBox
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtItemAllEnd = New System.Windows.Forms.TextBox
        Me.txtItemAllStart = New System.Windows.Forms.TextBox
        Me.grpScanTypes = New System.Windows.Forms.GroupBox
        Me.chkScanInventoryQtyAdjustments = New System.Windows.Forms.CheckBox
        Me.chkScanPOS = New System.Windows.Forms.CheckBox
        Me.chkScanVouchers = New System.Windows.Forms.CheckBox
        Me.chkScanSOs = New System.Windows.Forms.CheckBox
        Me.chkScanSRs = New System.Windows.Forms.CheckBox
        Me.chkScanItems = New System.Windows.Forms.CheckBox
        Me.grpQty = New System.Windows.Forms.GroupBox
        Me.chkInventoryMultiStoreMass = New System.Windows.Forms.CheckBox
        Me.chkAvaiPlusPOs = New System.Windows.Forms.CheckBox
        Me.chkInventoryQtyNegIs0 = New System.Windows.Forms.CheckBox
        Me.optInventoryIsQtyAval = New System.Windows.Forms.RadioButton
        Me.optInventoryIsQtyOnHand = New System.Windows.Forms.RadioButton
        Me.optInventoryDontUpdate = New System.Windows.Forms.RadioButton
        Me.dtpTo = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpFromUpdateItems = New System.Windows.Forms.DateTimePicker
        Me.optUpLoadAllItems = New System.Windows.Forms.RadioButton
        Me.optUpLoadByDates = New System.Windows.Forms.RadioButton
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage12 = New System.Windows.Forms.TabPage
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_9 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_9 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_9 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_9 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_9 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_9 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me._cmdDoAddThisStoreItems_9 = New System.Windows.Forms.Button
        Me._lblUpdateChannelItems_9 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_9 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_9 = New System.Windows.Forms.CheckBox
        Me._cmdDoUpdateThisStoreItems_9 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_8 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_8 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_8 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_8 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_8 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_8 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_8 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_8 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_8 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_8 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_8 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_7 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_7 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_7 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_7 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_7 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_7 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_7 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_7 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_7 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_7 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_7 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_6 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_6 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_6 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_6 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_6 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_6 = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_6 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_6 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_6 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_6 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_6 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_5 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_5 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_5 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_5 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_5 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_5 = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_5 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_5 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_5 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_5 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_5 = New System.Windows.Forms.Button
        Me._fraUploadItems_4 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_4 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_4 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_4 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_4 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_4 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_4 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me._cmdDoAddThisStoreItems_4 = New System.Windows.Forms.Button
        Me._lblUpdateChannelItems_4 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_4 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_4 = New System.Windows.Forms.CheckBox
        Me._cmdDoUpdateThisStoreItems_4 = New System.Windows.Forms.Button
        Me._fraUploadItems_3 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_3 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_3 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_3 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_3 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_3 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_3 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_3 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_3 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_3 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_3 = New System.Windows.Forms.Button
        Me._fraUploadItems_2 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_2 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_2 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_2 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_2 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_2 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_2 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_2 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_2 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_2 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_2 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_2 = New System.Windows.Forms.Button
        Me._fraUploadItems_1 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_1 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_1 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_1 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_1 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_1 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_1 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_1 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_1 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_1 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_1 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_1 = New System.Windows.Forms.Button
        Me._fraUploadItems_0 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_0 = New System.Windows.Forms.CheckBox
        Me._cboQtyIfNotPositive_0 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaOp_0 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_0 = New System.Windows.Forms.ComboBox
        Me._cboInventoryIsQty_0 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_0 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me._lblUpdateChannelItems_0 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_0 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_0 = New System.Windows.Forms.CheckBox
        Me._cmdDoAddThisStoreItems_0 = New System.Windows.Forms.Button
        Me._cmdDoUpdateThisStoreItems_0 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.TabPage13 = New System.Windows.Forms.TabPage
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_19 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_19 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_19 = New System.Windows.Forms.ComboBox
        Me.ComboBox6 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_19 = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_19 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_19 = New System.Windows.Forms.CheckBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.GroupBox12 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_18 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_18 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_18 = New System.Windows.Forms.ComboBox
        Me.ComboBox7 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_18 = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_18 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_18 = New System.Windows.Forms.CheckBox
        Me.Button13 = New System.Windows.Forms.Button
        Me.Button14 = New System.Windows.Forms.Button
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_17 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_17 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_17 = New System.Windows.Forms.ComboBox
        Me.ComboBox8 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_17 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_17 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_17 = New System.Windows.Forms.CheckBox
        Me.Button15 = New System.Windows.Forms.Button
        Me.Button16 = New System.Windows.Forms.Button
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_16 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_16 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_16 = New System.Windows.Forms.ComboBox
        Me.ComboBox9 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_16 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_16 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_16 = New System.Windows.Forms.CheckBox
        Me.Button17 = New System.Windows.Forms.Button
        Me.Button18 = New System.Windows.Forms.Button
        Me.GroupBox15 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_15 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_15 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_15 = New System.Windows.Forms.ComboBox
        Me.ComboBox10 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_15 = New System.Windows.Forms.TextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_15 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_15 = New System.Windows.Forms.CheckBox
        Me.Button19 = New System.Windows.Forms.Button
        Me.Button20 = New System.Windows.Forms.Button
        Me.GroupBox16 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_14 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_14 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_14 = New System.Windows.Forms.ComboBox
        Me.ComboBox11 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_14 = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Button21 = New System.Windows.Forms.Button
        Me.Label37 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_14 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_14 = New System.Windows.Forms.CheckBox
        Me.Button22 = New System.Windows.Forms.Button
        Me.GroupBox17 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_13 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_13 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_13 = New System.Windows.Forms.ComboBox
        Me.ComboBox12 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_13 = New System.Windows.Forms.TextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_13 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_13 = New System.Windows.Forms.CheckBox
        Me.Button23 = New System.Windows.Forms.Button
        Me.Button24 = New System.Windows.Forms.Button
        Me.GroupBox18 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_12 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_12 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_12 = New System.Windows.Forms.ComboBox
        Me.ComboBox13 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_12 = New System.Windows.Forms.TextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_12 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_12 = New System.Windows.Forms.CheckBox
        Me.Button25 = New System.Windows.Forms.Button
        Me.Button26 = New System.Windows.Forms.Button
        Me.GroupBox19 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_11 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_11 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_11 = New System.Windows.Forms.ComboBox
        Me.ComboBox14 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_11 = New System.Windows.Forms.TextBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_11 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_11 = New System.Windows.Forms.CheckBox
        Me.Button27 = New System.Windows.Forms.Button
        Me.Button28 = New System.Windows.Forms.Button
        Me.GroupBox20 = New System.Windows.Forms.GroupBox
        Me._chkUpdateQtyOnly_10 = New System.Windows.Forms.CheckBox
        Me._cboInventoryCriteriaOp_10 = New System.Windows.Forms.ComboBox
        Me._cboInventoryCriteriaFld_10 = New System.Windows.Forms.ComboBox
        Me.ComboBox15 = New System.Windows.Forms.ComboBox
        Me._txtInventoryCriteriaVal_10 = New System.Windows.Forms.TextBox
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me._chkAddAutoActiveItems_10 = New System.Windows.Forms.CheckBox
        Me._chkUpdateAutoActiveItems_10 = New System.Windows.Forms.CheckBox
        Me.Button29 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.Label46 = New System.Windows.Forms.Label
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.tabItemSettings = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.chkItemQtyBySite = New System.Windows.Forms.CheckBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.cboItemQtyUpdateNotFoundErrorLvl = New System.Windows.Forms.ComboBox
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me.TabPage7 = New System.Windows.Forms.TabPage
        Me.TabPage8 = New System.Windows.Forms.TabPage
        Me.TabPage9 = New System.Windows.Forms.TabPage
        Me.TabPage10 = New System.Windows.Forms.TabPage
        Me.TabPage11 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me._lblAddChannel_4 = New System.Windows.Forms.Label
        Me._lblAddChannel_3 = New System.Windows.Forms.Label
        Me._lblAddChannel_2 = New System.Windows.Forms.Label
        Me._lblAddChannel_1 = New System.Windows.Forms.Label
        Me._lblAddChannel_0 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.chkUploadAutoActive = New System.Windows.Forms.CheckBox
        Me.cmdStop = New System.Windows.Forms.Button
        Me.cmdUploadCont = New System.Windows.Forms.Button
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdReturn = New System.Windows.Forms.Button
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdUpload = New System.Windows.Forms.Button
        Me.lblCopyright = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.WBup = New System.Windows.Forms.WebBrowser
        Me.lblPath = New System.Windows.Forms.Label
        Me.filIIF = New Microsoft.VisualBasic.Compatibility.VB6.FileListBox
        Me.txtURL = New System.Windows.Forms.TextBox
        Me.lblURL = New System.Windows.Forms.Label
        Me.cmdTest = New System.Windows.Forms.Button
        Me.chkUploadAddCustomersActive = New System.Windows.Forms.CheckBox
        Me.chkUploadAddItemsActive = New System.Windows.Forms.CheckBox
        Me.chkUploadAddTransActive = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdShowCartDefaults = New System.Windows.Forms.Button
        Me.Label23 = New System.Windows.Forms.Label
        Me.TabsWebUP.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpItemsAll.SuspendLayout()
        Me.grpScanTypes.SuspendLayout()
        Me.grpQty.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage12.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me._fraUploadItems_4.SuspendLayout()
        Me._fraUploadItems_3.SuspendLayout()
        Me._fraUploadItems_2.SuspendLayout()
        Me._fraUploadItems_1.SuspendLayout()
        Me._fraUploadItems_0.SuspendLayout()
        Me.TabPage13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.tabItemSettings.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage11.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabsWebUP
        '
        Me.TabsWebUP.Controls.Add(Me.TabPage1)
        Me.TabsWebUP.Controls.Add(Me.TabPage2)
        Me.TabsWebUP.Controls.Add(Me.TabPage3)
        Me.TabsWebUP.Controls.Add(Me.TabPage4)
        Me.TabsWebUP.Controls.Add(Me.TabPage5)
        Me.TabsWebUP.Controls.Add(Me.TabPage6)
        Me.TabsWebUP.Controls.Add(Me.TabPage7)
        Me.TabsWebUP.Controls.Add(Me.TabPage8)
        Me.TabsWebUP.Controls.Add(Me.TabPage9)
        Me.TabsWebUP.Controls.Add(Me.TabPage10)
        Me.TabsWebUP.Controls.Add(Me.TabPage11)
        Me.TabsWebUP.Location = New System.Drawing.Point(8, 79)
        Me.TabsWebUP.Name = "TabsWebUP"
        Me.TabsWebUP.SelectedIndex = 0
        Me.TabsWebUP.Size = New System.Drawing.Size(909, 521)
        Me.TabsWebUP.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(901, 495)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Settings QBPOS"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.Controls.Add(Me.Label55)
        Me.GroupBox1.Controls.Add(Me.txtExcludeItemDepts)
        Me.GroupBox1.Controls.Add(Me.txtImportCriteriaAll)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.cboCFItemImportCriteria)
        Me.GroupBox1.Controls.Add(Me.chkAutoAddingUploadingNotVisible)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.grpItemsAll)
        Me.GroupBox1.Controls.Add(Me.grpScanTypes)
        Me.GroupBox1.Controls.Add(Me.grpQty)
        Me.GroupBox1.Controls.Add(Me.dtpTo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.dtpFromUpdateItems)
        Me.GroupBox1.Controls.Add(Me.optUpLoadAllItems)
        Me.GroupBox1.Controls.Add(Me.optUpLoadByDates)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(813, 351)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Item Selection Filter"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(385, 216)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(240, 13)
        Me.Label55.TabIndex = 37
        Me.Label55.Text = "Item Departments CODES to exclude from upload"
        Me.ToolTip1.SetToolTip(Me.Label55, "Item Departments CODES not names to Exclude. Separate by commas")
        '
        'txtExcludeItemDepts
        '
        Me.txtExcludeItemDepts.Location = New System.Drawing.Point(388, 257)
        Me.txtExcludeItemDepts.Name = "txtExcludeItemDepts"
        Me.txtExcludeItemDepts.Size = New System.Drawing.Size(411, 20)
        Me.txtExcludeItemDepts.TabIndex = 36
        Me.txtExcludeItemDepts.Tag = "txtExcludeItemDepts"
        Me.ToolTip1.SetToolTip(Me.txtExcludeItemDepts, "Item Departments to Exclude. Separate by commas")
        '
        'txtImportCriteriaAll
        '
        Me.txtImportCriteriaAll.Location = New System.Drawing.Point(199, 150)
        Me.txtImportCriteriaAll.Name = "txtImportCriteriaAll"
        Me.txtImportCriteriaAll.Size = New System.Drawing.Size(154, 20)
        Me.txtImportCriteriaAll.TabIndex = 35
        Me.txtImportCriteriaAll.Tag = "txtImportCriteriaAll"
        Me.ToolTip1.SetToolTip(Me.txtImportCriteriaAll, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," & _
                "?) Supported)")
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(19, 134)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(287, 13)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "Item Custom Field for Store Criteria            Value to be equal"
        '
        'cboCFItemImportCriteria
        '
        Me.cboCFItemImportCriteria.FormattingEnabled = True
        Me.cboCFItemImportCriteria.Location = New System.Drawing.Point(16, 150)
        Me.cboCFItemImportCriteria.Name = "cboCFItemImportCriteria"
        Me.cboCFItemImportCriteria.Size = New System.Drawing.Size(171, 21)
        Me.cboCFItemImportCriteria.TabIndex = 4
        Me.cboCFItemImportCriteria.Tag = "cboCFItemImportCriteria"
        '
        'chkAutoAddingUploadingNotVisible
        '
        Me.chkAutoAddingUploadingNotVisible.AutoSize = True
        Me.chkAutoAddingUploadingNotVisible.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.chkAutoAddingUploadingNotVisible.Enabled = False
        Me.chkAutoAddingUploadingNotVisible.Location = New System.Drawing.Point(22, 109)
        Me.chkAutoAddingUploadingNotVisible.Name = "chkAutoAddingUploadingNotVisible"
        Me.chkAutoAddingUploadingNotVisible.Size = New System.Drawing.Size(232, 17)
        Me.chkAutoAddingUploadingNotVisible.TabIndex = 20
        Me.chkAutoAddingUploadingNotVisible.Tag = ""
        Me.chkAutoAddingUploadingNotVisible.Text = "Automatic ADDING/UPLOADING  is Active"
        Me.ToolTip1.SetToolTip(Me.chkAutoAddingUploadingNotVisible, "Check if uploading is part of polling for this channel (store)")
        Me.chkAutoAddingUploadingNotVisible.UseVisualStyleBackColor = True
        Me.chkAutoAddingUploadingNotVisible.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(19, 71)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "To"
        Me.Label5.Visible = False
        '
        'grpItemsAll
        '
        Me.grpItemsAll.Controls.Add(Me.cboScanItemsBy)
        Me.grpItemsAll.Controls.Add(Me.Label51)
        Me.grpItemsAll.Controls.Add(Me.Label4)
        Me.grpItemsAll.Controls.Add(Me.Label3)
        Me.grpItemsAll.Controls.Add(Me.txtItemAllEnd)
        Me.grpItemsAll.Controls.Add(Me.txtItemAllStart)
        Me.grpItemsAll.Location = New System.Drawing.Point(6, 202)
        Me.grpItemsAll.Name = "grpItemsAll"
        Me.grpItemsAll.Size = New System.Drawing.Size(363, 146)
        Me.grpItemsAll.TabIndex = 15
        Me.grpItemsAll.TabStop = False
        Me.grpItemsAll.Text = "Settings for All Items Upload"
        '
        'cboScanItemsBy
        '
        Me.cboScanItemsBy.BackColor = System.Drawing.SystemColors.Window
        Me.cboScanItemsBy.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboScanItemsBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboScanItemsBy.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboScanItemsBy.Items.AddRange(New Object() {"", "ALU", "Name (Desc1)", "Desc (Desc2)", "Number", "UPC"})
        Me.cboScanItemsBy.Location = New System.Drawing.Point(182, 110)
        Me.cboScanItemsBy.Name = "cboScanItemsBy"
        Me.cboScanItemsBy.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboScanItemsBy.Size = New System.Drawing.Size(94, 21)
        Me.cboScanItemsBy.TabIndex = 93
        Me.cboScanItemsBy.Tag = "cboScanItemsBy"
        Me.ToolTip1.SetToolTip(Me.cboScanItemsBy, "Which Field in the QBPOS item to scan for")
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(13, 104)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(141, 28)
        Me.Label51.TabIndex = 92
        Me.Label51.Text = "QBPOS Search by " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(i.e. ALU, Item No, Name, ...)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(61, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Ending With"
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 19)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(282, 26)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Item LookUP Value Starts wth (or if item number the exact " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "item numbe" & _
            "r when doing"
        Me.ToolTip1.SetToolTip(Me.Label3, "Only theseitems will be done when doing ALL ITEMS")
        '
        'txtItemAllEnd
        '
        Me.txtItemAllEnd.Location = New System.Drawing.Point(132, 81)
        Me.txtItemAllEnd.Name = "txtItemAllEnd"
        Me.txtItemAllEnd.Size = New System.Drawing.Size(79, 20)
        Me.txtItemAllEnd.TabIndex = 1
        Me.txtItemAllEnd.Tag = "txtItemAllEnd"
        Me.txtItemAllEnd.Visible = False
        '
        'txtItemAllStart
        '
        Me.txtItemAllStart.Location = New System.Drawing.Point(14, 55)
        Me.txtItemAllStart.Name = "txtItemAllStart"
        Me.txtItemAllStart.Size = New System.Drawing.Size(333, 20)
        Me.txtItemAllStart.TabIndex = 0
        Me.txtItemAllStart.Tag = "txtItemAllStart"
        Me.ToolTip1.SetToolTip(Me.txtItemAllStart, "Only these items will be done when doing ALL ITEMS")
        '
        'grpScanTypes
        '
        Me.grpScanTypes.Controls.Add(Me.chkScanInventoryQtyAdjustments)
        Me.grpScanTypes.Controls.Add(Me.chkScanPOS)
        Me.grpScanTypes.Controls.Add(Me.chkScanVouchers)
        Me.grpScanTypes.Controls.Add(Me.chkScanSOs)
        Me.grpScanTypes.Controls.Add(Me.chkScanSRs)
        Me.grpScanTypes.Controls.Add(Me.chkScanItems)
        Me.grpScanTypes.Location = New System.Drawing.Point(622, 19)
        Me.grpScanTypes.Name = "grpScanTypes"
        Me.grpScanTypes.Size = New System.Drawing.Size(177, 161)
        Me.grpScanTypes.TabIndex = 14
        Me.grpScanTypes.TabStop = False
        Me.grpScanTypes.Tag = ""
        Me.grpScanTypes.Text = "Item Scan Types"
        Me.ToolTip1.SetToolTip(Me.grpScanTypes, "These with be scanned to identify inventory items to be updated")
        '
        'chkScanInventoryQtyAdjustments
        '
        Me.chkScanInventoryQtyAdjustments.AutoSize = True
        Me.chkScanInventoryQtyAdjustments.Location = New System.Drawing.Point(6, 36)
        Me.chkScanInventoryQtyAdjustments.Name = "chkScanInventoryQtyAdjustments"
        Me.chkScanInventoryQtyAdjustments.Size = New System.Drawing.Size(141, 17)
        Me.chkScanInventoryQtyAdjustments.TabIndex = 8
        Me.chkScanInventoryQtyAdjustments.Tag = "chkScanInventoryQtyAdjustments"
        Me.chkScanInventoryQtyAdjustments.Text = "Inventory Qty Adjuments"
        Me.chkScanInventoryQtyAdjustments.UseVisualStyleBackColor = True
        '
        'chkScanPOS
        '
        Me.chkScanPOS.AutoSize = True
        Me.chkScanPOS.Location = New System.Drawing.Point(6, 111)
        Me.chkScanPOS.Name = "chkScanPOS"
        Me.chkScanPOS.Size = New System.Drawing.Size(105, 17)
        Me.chkScanPOS.TabIndex = 7
        Me.chkScanPOS.Tag = "chkScanPOS"
        Me.chkScanPOS.Text = "Purchase Orders"
        Me.chkScanPOS.UseVisualStyleBackColor = True
        '
        'chkScanVouchers
        '
        Me.chkScanVouchers.AutoSize = True
        Me.chkScanVouchers.Location = New System.Drawing.Point(6, 94)
        Me.chkScanVouchers.Name = "chkScanVouchers"
        Me.chkScanVouchers.Size = New System.Drawing.Size(71, 17)
        Me.chkScanVouchers.TabIndex = 6
        Me.chkScanVouchers.Tag = "chkScanVouchers"
        Me.chkScanVouchers.Text = "Vouchers"
        Me.chkScanVouchers.UseVisualStyleBackColor = True
        '
        'chkScanSOs
        '
        Me.chkScanSOs.AutoSize = True
        Me.chkScanSOs.Location = New System.Drawing.Point(6, 73)
        Me.chkScanSOs.Name = "chkScanSOs"
        Me.chkScanSOs.Size = New System.Drawing.Size(86, 17)
        Me.chkScanSOs.TabIndex = 5
        Me.chkScanSOs.Tag = "chkScanSOs"
        Me.chkScanSOs.Text = "Sales Orders"
        Me.chkScanSOs.UseVisualStyleBackColor = True
        '
        'chkScanSRs
        '
        Me.chkScanSRs.AutoSize = True
        Me.chkScanSRs.Location = New System.Drawing.Point(6, 56)
        Me.chkScanSRs.Name = "chkScanSRs"
        Me.chkScanSRs.Size = New System.Drawing.Size(97, 17)
        Me.chkScanSRs.TabIndex = 4
        Me.chkScanSRs.Tag = "chkScanSRs"
        Me.chkScanSRs.Text = "Sales Receipts"
        Me.chkScanSRs.UseVisualStyleBackColor = True
        '
        'chkScanItems
        '
        Me.chkScanItems.AutoSize = True
        Me.chkScanItems.Checked = True
        Me.chkScanItems.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkScanItems.Location = New System.Drawing.Point(6, 19)
        Me.chkScanItems.Name = "chkScanItems"
        Me.chkScanItems.Size = New System.Drawing.Size(98, 17)
        Me.chkScanItems.TabIndex = 3
        Me.chkScanItems.Tag = "chkScanItems"
        Me.chkScanItems.Text = "Inventory Items"
        Me.chkScanItems.UseVisualStyleBackColor = True
        '
        'grpQty
        '
        Me.grpQty.Controls.Add(Me.chkInventoryMultiStoreMass)
        Me.grpQty.Controls.Add(Me.chkAvaiPlusPOs)
        Me.grpQty.Controls.Add(Me.chkInventoryQtyNegIs0)
        Me.grpQty.Controls.Add(Me.optInventoryIsQtyAval)
        Me.grpQty.Controls.Add(Me.optInventoryIsQtyOnHand)
        Me.grpQty.Controls.Add(Me.optInventoryDontUpdate)
        Me.grpQty.Location = New System.Drawing.Point(388, 19)
        Me.grpQty.Name = "grpQty"
        Me.grpQty.Size = New System.Drawing.Size(177, 161)
        Me.grpQty.TabIndex = 13
        Me.grpQty.TabStop = False
        Me.grpQty.Text = "Item Quantity"
        '
        'chkInventoryMultiStoreMass
        '
        Me.chkInventoryMultiStoreMass.AutoSize = True
        Me.chkInventoryMultiStoreMass.Location = New System.Drawing.Point(9, 124)
        Me.chkInventoryMultiStoreMass.Name = "chkInventoryMultiStoreMass"
        Me.chkInventoryMultiStoreMass.Size = New System.Drawing.Size(111, 30)
        Me.chkInventoryMultiStoreMass.TabIndex = 5
        Me.chkInventoryMultiStoreMass.Tag = ""
        Me.chkInventoryMultiStoreMass.Text = "Scan All Items for " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "QB Multi-Store"
        Me.ToolTip1.SetToolTip(Me.chkInventoryMultiStoreMass, "Is using QBPOS Multi-Store then if checked ALL items will be scanned looking for " & _
                "different Quantity changes. Otherwise only the items transactions checked to the" & _
                " right. (Gold Edition or Better).")
        Me.chkInventoryMultiStoreMass.UseVisualStyleBackColor = True
        Me.chkInventoryMultiStoreMass.Visible = False
        '
        'chkAvaiPlusPOs
        '
        Me.chkAvaiPlusPOs.AutoSize = True
        Me.chkAvaiPlusPOs.Location = New System.Drawing.Point(10, 82)
        Me.chkAvaiPlusPOs.Name = "chkAvaiPlusPOs"
        Me.chkAvaiPlusPOs.Size = New System.Drawing.Size(143, 17)
        Me.chkAvaiPlusPOs.TabIndex = 4
        Me.chkAvaiPlusPOs.Tag = "chkAvaiPlusPOs"
        Me.chkAvaiPlusPOs.Text = "Add POs qty to Available"
        Me.chkAvaiPlusPOs.UseVisualStyleBackColor = True
        '
        'chkInventoryQtyNegIs0
        '
        Me.chkInventoryQtyNegIs0.AutoSize = True
        Me.chkInventoryQtyNegIs0.Checked = True
        Me.chkInventoryQtyNegIs0.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInventoryQtyNegIs0.Location = New System.Drawing.Point(9, 103)
        Me.chkInventoryQtyNegIs0.Name = "chkInventoryQtyNegIs0"
        Me.chkInventoryQtyNegIs0.Size = New System.Drawing.Size(119, 17)
        Me.chkInventoryQtyNegIs0.TabIndex = 3
        Me.chkInventoryQtyNegIs0.Tag = "chkInventoryQtyNegIs0"
        Me.chkInventoryQtyNegIs0.Text = "Negative become 0"
        Me.chkInventoryQtyNegIs0.UseVisualStyleBackColor = True
        '
        'optInventoryIsQtyAval
        '
        Me.optInventoryIsQtyAval.AutoSize = True
        Me.optInventoryIsQtyAval.Checked = True
        Me.optInventoryIsQtyAval.Location = New System.Drawing.Point(10, 59)
        Me.optInventoryIsQtyAval.Name = "optInventoryIsQtyAval"
        Me.optInventoryIsQtyAval.Size = New System.Drawing.Size(104, 17)
        Me.optInventoryIsQtyAval.TabIndex = 2
        Me.optInventoryIsQtyAval.TabStop = True
        Me.optInventoryIsQtyAval.Tag = "optInventoryIsQtyAval\ (On Hand less On Customer Order)"
        Me.optInventoryIsQtyAval.Text = "Quantity Availble"
        Me.optInventoryIsQtyAval.UseVisualStyleBackColor = True
        '
        'optInventoryIsQtyOnHand
        '
        Me.optInventoryIsQtyOnHand.AutoSize = True
        Me.optInventoryIsQtyOnHand.Location = New System.Drawing.Point(10, 36)
        Me.optInventoryIsQtyOnHand.Name = "optInventoryIsQtyOnHand"
        Me.optInventoryIsQtyOnHand.Size = New System.Drawing.Size(110, 17)
        Me.optInventoryIsQtyOnHand.TabIndex = 1
        Me.optInventoryIsQtyOnHand.Tag = "optInventoryIsQtyOnHand\Use Quantity On Hand"
        Me.optInventoryIsQtyOnHand.Text = "Quantity On Hand"
        Me.optInventoryIsQtyOnHand.UseVisualStyleBackColor = True
        '
        'optInventoryDontUpdate
        '
        Me.optInventoryDontUpdate.AutoSize = True
        Me.optInventoryDontUpdate.Location = New System.Drawing.Point(9, 17)
        Me.optInventoryDontUpdate.Name = "optInventoryDontUpdate"
        Me.optInventoryDontUpdate.Size = New System.Drawing.Size(88, 17)
        Me.optInventoryDontUpdate.TabIndex = 0
        Me.optInventoryDontUpdate.Tag = "optInventoryDontUpdate"
        Me.optInventoryDontUpdate.Text = "Don't Update"
        Me.optInventoryDontUpdate.UseVisualStyleBackColor = True
        '
        'dtpTo
        '
        Me.dtpTo.CustomFormat = "MM'/'dd'/'yy hh':'mm':'ss tt"
        Me.dtpTo.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpTo.Location = New System.Drawing.Point(49, 67)
        Me.dtpTo.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
        Me.dtpTo.Name = "dtpTo"
        Me.dtpTo.Size = New System.Drawing.Size(137, 20)
        Me.dtpTo.TabIndex = 5
        Me.dtpTo.Tag = ""
        Me.dtpTo.Value = New Date(2008, 1, 1, 11, 33, 0, 0)
        Me.dtpTo.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "From "
        '
        'dtpFromUpdateItems
        '
        Me.dtpFromUpdateItems.CustomFormat = "MM'/'dd'/'yy hh':'mm':'ss tt"
        Me.dtpFromUpdateItems.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpFromUpdateItems.Location = New System.Drawing.Point(49, 41)
        Me.dtpFromUpdateItems.MinDate = New Date(1990, 1, 1, 0, 0, 0, 0)
        Me.dtpFromUpdateItems.Name = "dtpFromUpdateItems"
        Me.dtpFromUpdateItems.Size = New System.Drawing.Size(160, 20)
        Me.dtpFromUpdateItems.TabIndex = 2
        Me.dtpFromUpdateItems.Tag = ""
        Me.dtpFromUpdateItems.Value = New Date(2008, 1, 1, 0, 0, 0, 0)
        '
        'optUpLoadAllItems
        '
        Me.optUpLoadAllItems.AutoSize = True
        Me.optUpLoadAllItems.Location = New System.Drawing.Point(204, 23)
        Me.optUpLoadAllItems.Name = "optUpLoadAllItems"
        Me.optUpLoadAllItems.Size = New System.Drawing.Size(67, 17)
        Me.optUpLoadAllItems.TabIndex = 1
        Me.optUpLoadAllItems.Tag = "optUpLoadAllItems"
        Me.optUpLoadAllItems.Text = " All Items"
        Me.optUpLoadAllItems.UseVisualStyleBackColor = True
        '
        'optUpLoadByDates
        '
        Me.optUpLoadByDates.AutoSize = True
        Me.optUpLoadByDates.Checked = True
        Me.optUpLoadByDates.Location = New System.Drawing.Point(22, 23)
        Me.optUpLoadByDates.Name = "optUpLoadByDates"
        Me.optUpLoadByDates.Size = New System.Drawing.Size(155, 17)
        Me.optUpLoadByDates.TabIndex = 0
        Me.optUpLoadByDates.TabStop = True
        Me.optUpLoadByDates.Tag = "optUpLoadByDates"
        Me.optUpLoadByDates.Text = " Dates (modified or created)"
        Me.optUpLoadByDates.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.TabControl1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(901, 495)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Items"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage12)
        Me.TabControl1.Controls.Add(Me.TabPage13)
        Me.TabControl1.Controls.Add(Me.tabItemSettings)
        Me.TabControl1.Location = New System.Drawing.Point(8, 5)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(887, 487)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage12.Controls.Add(Me.GroupBox2)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(879, 461)
        Me.TabPage12.TabIndex = 0
        Me.TabPage12.Text = "Interfaces 1 - 10"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label53)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me.GroupBox9)
        Me.GroupBox2.Controls.Add(Me._fraUploadItems_4)
        Me.GroupBox2.Controls.Add(Me._fraUploadItems_3)
        Me.GroupBox2.Controls.Add(Me._fraUploadItems_2)
        Me.GroupBox2.Controls.Add(Me._fraUploadItems_1)
        Me.GroupBox2.Controls.Add(Me._fraUploadItems_0)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(870, 456)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Update Command (SQL) for EACH Channel - U = Update that store, Check if active fo" & _
            "r Automatic updating"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(611, 34)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(67, 13)
        Me.Label53.TabIndex = 52
        Me.Label53.Tag = ""
        Me.Label53.Text = "Quantiy Only"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(728, 36)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 13)
        Me.Label21.TabIndex = 51
        Me.Label21.Tag = ""
        Me.Label21.Text = "If QBPOS Qty is Not > 0"
        Me.ToolTip1.SetToolTip(Me.Label21, "If the QBPOS Item Qty is not positive use this value.")
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(347, 17)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(211, 13)
        Me.Label19.TabIndex = 50
        Me.Label19.Text = "|------------ Eligibilty Selection Criteria--------------|"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(352, 34)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(213, 13)
        Me.Label17.TabIndex = 49
        Me.Label17.Tag = ""
        Me.Label17.Text = "Field in item              Operation   Compare to"
        Me.ToolTip1.SetToolTip(Me.Label17, "Selection criteria to see if item is elibible for update by Interface")
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me._chkUpdateQtyOnly_9)
        Me.GroupBox5.Controls.Add(Me._cboQtyIfNotPositive_9)
        Me.GroupBox5.Controls.Add(Me._cboInventoryCriteriaOp_9)
        Me.GroupBox5.Controls.Add(Me._cboInventoryCriteriaFld_9)
        Me.GroupBox5.Controls.Add(Me._cboInventoryIsQty_9)
        Me.GroupBox5.Controls.Add(Me._txtInventoryCriteriaVal_9)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me._cmdDoAddThisStoreItems_9)
        Me.GroupBox5.Controls.Add(Me._lblUpdateChannelItems_9)
        Me.GroupBox5.Controls.Add(Me._chkAddAutoActiveItems_9)
        Me.GroupBox5.Controls.Add(Me._chkUpdateAutoActiveItems_9)
        Me.GroupBox5.Controls.Add(Me._cmdDoUpdateThisStoreItems_9)
        Me.GroupBox5.Location = New System.Drawing.Point(10, 358)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(844, 34)
        Me.GroupBox5.TabIndex = 48
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Visible = False
        '
        '_chkUpdateQtyOnly_9
        '
        Me._chkUpdateQtyOnly_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_9.Location = New System.Drawing.Point(625, 10)
        Me._chkUpdateQtyOnly_9.Name = "_chkUpdateQtyOnly_9"
        Me._chkUpdateQtyOnly_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_9.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_9.TabIndex = 859
        Me._chkUpdateQtyOnly_9.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_9.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_9, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_9.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_9
        '
        Me._cboQtyIfNotPositive_9.FormattingEnabled = True
        Me._cboQtyIfNotPositive_9.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_9.Location = New System.Drawing.Point(748, 7)
        Me._cboQtyIfNotPositive_9.Name = "_cboQtyIfNotPositive_9"
        Me._cboQtyIfNotPositive_9.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_9.TabIndex = 44
        Me._cboQtyIfNotPositive_9.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_9, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_9
        '
        Me._cboInventoryCriteriaOp_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_9.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_9.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_9.Location = New System.Drawing.Point(442, 7)
        Me._cboInventoryCriteriaOp_9.Name = "_cboInventoryCriteriaOp_9"
        Me._cboInventoryCriteriaOp_9.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_9.TabIndex = 42
        Me._cboInventoryCriteriaOp_9.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_9, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_9
        '
        Me._cboInventoryCriteriaFld_9.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_9.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_9.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_9.Location = New System.Drawing.Point(340, 7)
        Me._cboInventoryCriteriaFld_9.Name = "_cboInventoryCriteriaFld_9"
        Me._cboInventoryCriteriaFld_9.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_9.TabIndex = 41
        Me._cboInventoryCriteriaFld_9.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_9, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_9
        '
        Me._cboInventoryIsQty_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_9.FormattingEnabled = True
        Me._cboInventoryIsQty_9.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_9.Location = New System.Drawing.Point(796, 8)
        Me._cboInventoryIsQty_9.Name = "_cboInventoryIsQty_9"
        Me._cboInventoryIsQty_9.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_9.TabIndex = 40
        Me._cboInventoryIsQty_9.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_9, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
                "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_9
        '
        Me._txtInventoryCriteriaVal_9.Location = New System.Drawing.Point(495, 7)
        Me._txtInventoryCriteriaVal_9.Name = "_txtInventoryCriteriaVal_9"
        Me._txtInventoryCriteriaVal_9.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_9.TabIndex = 38
        Me._txtInventoryCriteriaVal_9.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_9, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," & _
                "?) Supported)")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(19, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "10"
        '
        '_cmdDoAddThisStoreItems_9
        '
        Me._cmdDoAddThisStoreItems_9.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_9.Location = New System.Drawing.Point(24, 10)
        Me._cmdDoAddThisStoreItems_9.Name = "_cmdDoAddThisStoreItems_9"
        Me._cmdDoAddThisStoreItems_9.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_9.TabIndex = 35
        Me._cmdDoAddThisStoreItems_9.Tag = ""
        Me._cmdDoAddThisStoreItems_9.Text = "A"
        Me._cmdDoAddThisStoreItems_9.UseVisualStyleBackColor = False
        '
        '_lblUpdateChannelItems_9
        '
        Me._lblUpdateChannelItems_9.AutoSize = True
        Me._lblUpdateChannelItems_9.Location = New System.Drawing.Point(154, 11)
        Me._lblUpdateChannelItems_9.Name = "_lblUpdateChannelItems_9"
        Me._lblUpdateChannelItems_9.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_9.TabIndex = 17
        Me._lblUpdateChannelItems_9.Text = "Label6"
        '
        '_chkAddAutoActiveItems_9
        '
        Me._chkAddAutoActiveItems_9.AutoSize = True
        Me._chkAddAutoActiveItems_9.Checked = True
        Me._chkAddAutoActiveItems_9.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_9.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_9.Name = "_chkAddAutoActiveItems_9"
        Me._chkAddAutoActiveItems_9.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_9.TabIndex = 29
        Me._chkAddAutoActiveItems_9.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_9, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_9.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_9
        '
        Me._chkUpdateAutoActiveItems_9.AutoSize = True
        Me._chkUpdateAutoActiveItems_9.Checked = True
        Me._chkUpdateAutoActiveItems_9.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_9.Location = New System.Drawing.Point(133, 15)
        Me._chkUpdateAutoActiveItems_9.Name = "_chkUpdateAutoActiveItems_9"
        Me._chkUpdateAutoActiveItems_9.Size = New System.Drawing.Size(15, 14)
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
    End Sub

End Class
