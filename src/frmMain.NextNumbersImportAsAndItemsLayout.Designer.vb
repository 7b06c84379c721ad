Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TabStore3 = New System.Windows.Forms.TabPage()
        Me.TabStore4 = New System.Windows.Forms.TabPage()
        Me.TabStore5 = New System.Windows.Forms.TabPage()
        Me.TabStore6 = New System.Windows.Forms.TabPage()
        Me.TabStore7 = New System.Windows.Forms.TabPage()
        Me.TabStore8 = New System.Windows.Forms.TabPage()
        Me.TabStore9 = New System.Windows.Forms.TabPage()
        Me.TabStore10 = New System.Windows.Forms.TabPage()
        Me.TabStore11 = New System.Windows.Forms.TabPage()
        Me.TabStore12 = New System.Windows.Forms.TabPage()
        Me.TabStore13 = New System.Windows.Forms.TabPage()
        Me.TabStore14 = New System.Windows.Forms.TabPage()
        Me.TabStore15 = New System.Windows.Forms.TabPage()
        Me.TabStore16 = New System.Windows.Forms.TabPage()
        Me.TabStore17 = New System.Windows.Forms.TabPage()
        Me.TabStore18 = New System.Windows.Forms.TabPage()
        Me.TabStore19 = New System.Windows.Forms.TabPage()
        Me.TabStore20 = New System.Windows.Forms.TabPage()
        Me.TabPage14 = New System.Windows.Forms.TabPage()
        Me.TabControl = New System.Windows.Forms.TabPage()
        Me._fraBase_11 = New System.Windows.Forms.GroupBox()
        Me.grpPOSNameLookups = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.optQBPOSNameIfDupUseLast = New System.Windows.Forms.RadioButton()
        Me.optQBPOSNameIfDupUse1st = New System.Windows.Forms.RadioButton()
        Me.chkQBNameLookupNameOnly = New System.Windows.Forms.CheckBox()
        Me.optQBPOSNamePhoneNone = New System.Windows.Forms.RadioButton()
        Me.optQBPOSNamePhone4 = New System.Windows.Forms.RadioButton()
        Me.optQBPOSNamePhone3 = New System.Windows.Forms.RadioButton()
        Me.optQBPOSNamePhone2 = New System.Windows.Forms.RadioButton()
        Me.optQBPOSNamePhone1 = New System.Windows.Forms.RadioButton()
        Me.chkQBNameLookupBillAddr = New System.Windows.Forms.CheckBox()
        Me.chkQBNameLookupCompany = New System.Windows.Forms.CheckBox()
        Me.chkQBNameLookupPostCode = New System.Windows.Forms.CheckBox()
        Me.chkQBNameLookupEmail = New System.Windows.Forms.CheckBox()
        Me.chkQBNameLookupFirstName = New System.Windows.Forms.CheckBox()
        Me.chkQBNameLookupLastName = New System.Windows.Forms.CheckBox()
        Me.TabInternal = New System.Windows.Forms.TabPage()
        Me._fraBase_12 = New System.Windows.Forms.GroupBox()
        Me.cboTempSOStatus = New System.Windows.Forms.ComboBox()
        Me.chkTempSalesOrderDeposit = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.optTempTenderAccnt = New System.Windows.Forms.RadioButton()
        Me.optTempTenderCash = New System.Windows.Forms.RadioButton()
        Me.optTempTenderCheck = New System.Windows.Forms.RadioButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.optTempTenderCreditCard = New System.Windows.Forms.RadioButton()
        Me.cboAccntExpense = New System.Windows.Forms.ComboBox()
        Me.cboAccntAsset = New System.Windows.Forms.ComboBox()
        Me.cboAccntCOGS = New System.Windows.Forms.ComboBox()
        Me.cboAccntIncome = New System.Windows.Forms.ComboBox()
        Me._lbl_50 = New System.Windows.Forms.Label()
        Me._lbl_49 = New System.Windows.Forms.Label()
        Me._lbl_48 = New System.Windows.Forms.Label()
        Me.chkOnlineEdition = New System.Windows.Forms.CheckBox()
        Me._lbl_47 = New System.Windows.Forms.Label()
        Me.chkShowDemoWelcome = New System.Windows.Forms.CheckBox()
        Me.lblCurrentStore = New System.Windows.Forms.Label()
        Me.cmdAllDownloads = New System.Windows.Forms.Button()
        Me.cmdSaveSettings = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.cmdQuit = New System.Windows.Forms.Button()
        Me.cmdGo = New System.Windows.Forms.Button()
        Me.CDOpen = New System.Windows.Forms.OpenFileDialog()
        Me.CDSave = New System.Windows.Forms.SaveFileDialog()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.mnuViews = New Microsoft.VisualBasic.Compatibility.VB6.ToolStripMenuItemArray(Me.components)
        Me._mnuViews_0 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_1 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_2 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_3 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_4 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_5 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_6 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_7 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_8 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_9 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_10 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_11 = New System.Windows.Forms.ToolStripMenuItem()
        Me._mnuViews_12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCloseQB = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDownload = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpenQB = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseErrTransLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNewDebugLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQuit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSaveSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPollingStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPollingStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPickTicketsWrite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MinimizeToSysTrayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.CloseErrLogsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAssignWebStore = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBarCoding = New System.Windows.Forms.ToolStripMenuItem()
        Me.CarteCommerceDefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCustomFields = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuQBFileSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPollingControls = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditStores = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuStoreSettingsAddtl = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStoreSettingsAdvanced = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuSpecialInternal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSettingsBasic = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuXtraSettings = New System.Windows.Forms.ToolStripMenuItem()
        Me.TransactionTypesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByStoreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MapFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MappingViaLookupReplaceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StroesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearAuthorizationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DefaultsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreSettingsAddtlToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StoreSettingsAdvancedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStoreToSites = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPOSStoresToSites = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetIPToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListIdLookupsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRegister = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuHelpSeeLog = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpSeeLogExcel = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeeResults = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeeDoc = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeeReadMe = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeeReleaseNotesFromOurWebSiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeeReleaseNotes = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetIPToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.PayForToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator11 = New System.Windows.Forms.ToolStripSeparator()
        Me.TroubleShootingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuView = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.lblWorkingFolder = New System.Windows.Forms.Label()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.mnuToolsSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetControlsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GetIPToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListIdLookupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeeAddendumsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.fraNextNumber.SuspendLayout()
        Me.fraImportAs.SuspendLayout()
        Me.frame.SuspendLayout()
        Me.fraItems.SuspendLayout()
        Me.fraShipMethod.SuspendLayout()
        Me._Frame6_1.SuspendLayout()
        Me._Frame6_0.SuspendLayout()
        Me._fraBase_4.SuspendLayout()
        Me._Frame8_1.SuspendLayout()
        Me._fraOrderStatus_0.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        Me._fraBase_5.SuspendLayout()
        Me._fraOrderStatus_1.SuspendLayout()
        Me._Frame2_0.SuspendLayout()
        Me._Frame8_0.SuspendLayout()
        Me._fraBase_6.SuspendLayout()
        Me._fraOrderStatus_2.SuspendLayout()
        Me._Frame8_2.SuspendLayout()
        Me._Frame2_2.SuspendLayout()
        Me._fraBase_7.SuspendLayout()
        Me._fraOrderStatus_3.SuspendLayout()
        Me._Frame8_3.SuspendLayout()
        Me._Frame2_3.SuspendLayout()
        Me._fraBase_8.SuspendLayout()
        Me._fraOrderStatus_4.SuspendLayout()
        Me._Frame8_4.SuspendLayout()
        Me._Frame2_4.SuspendLayout()
        Me._fraBase_9.SuspendLayout()
        Me._fraOrderStatus_5.SuspendLayout()
        Me._Frame8_5.SuspendLayout()
        Me._Frame2_5.SuspendLayout()
        Me.Frame11.SuspendLayout()
        Me.grpSalesReceiptSubType.SuspendLayout()
        Me.grpSalesOrderSubType.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpCustomersNew.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me._fraOrderStatus_6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me._fraOrderStatus_7.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me._Frame3_1.SuspendLayout()
        Me.grpAutoNotInBalCorrect.SuspendLayout()
        Me.fraReplace.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._fraBase_0.SuspendLayout()
        Me.fraStatus.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._fraBase_1.SuspendLayout()
        Me.grpItemNamesLookup.SuspendLayout()
        Me._Frame1_1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._fraBase_2.SuspendLayout()
        Me.fraMoreSettings.SuspendLayout()
        Me._SSTab1_TabPageAdvanced.SuspendLayout()
        Me._fraBase_3.SuspendLayout()
        Me.fraPro.SuspendLayout()
        Me.fraOrderNumber.SuspendLayout()
        Me.TabStore1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me._grpFTPSettings_0.SuspendLayout()
        Me.TabStore2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me._grpFTPSettings_1.SuspendLayout()
        Me.TabStore3.SuspendLayout()
        Me.TabStore4.SuspendLayout()
        Me.TabStore5.SuspendLayout()
        Me.TabStore6.SuspendLayout()
        Me.TabStore7.SuspendLayout()
        Me.TabStore8.SuspendLayout()
        Me.TabControl.SuspendLayout()
        Me._fraBase_11.SuspendLayout()
        Me.grpPOSNameLookups.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabInternal.SuspendLayout()
        Me._fraBase_12.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.mnuViews, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdStore2CA
        '
        Me.cmdStore2CA.BackColor = System.Drawing.Color.Cyan
        Me.cmdStore2CA.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStore2CA.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStore2CA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStore2CA.Location = New System.Drawing.Point(890, 338)
        Me.cmdStore2CA.Name = "cmdStore2CA"
        Me.cmdStore2CA.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStore2CA.Size = New System.Drawing.Size(106, 65)
        Me.cmdStore2CA.TabIndex = 187
        Me.cmdStore2CA.Tag = ""
        Me.cmdStore2CA.Text = "Channel Advsior Linker to Create Items in Channel Advisor"
        Me.ToolTip1.SetToolTip(Me.cmdStore2CA, "Sync Items from your other channel to Channel Advisor (Platinum or Better)")
        Me.cmdStore2CA.UseVisualStyleBackColor = False
        Me.cmdStore2CA.Visible = False
        '
        'fraNextNumber
        '
        Me.fraNextNumber.BackColor = System.Drawing.SystemColors.Control
        Me.fraNextNumber.Controls.Add(Me._txtNextNo_4)
        Me.fraNextNumber.Controls.Add(Me._txtNextNo_3)
        Me.fraNextNumber.Controls.Add(Me._txtNextNo_2)
        Me.fraNextNumber.Controls.Add(Me._txtNextNo_1)
        Me.fraNextNumber.Controls.Add(Me._txtNextNo_0)
        Me.fraNextNumber.Controls.Add(Me.chkNextRefNo)
        Me.fraNextNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraNextNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraNextNumber.Location = New System.Drawing.Point(177, 443)
        Me.fraNextNumber.Name = "fraNextNumber"
        Me.fraNextNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraNextNumber.Size = New System.Drawing.Size(102, 47)
        Me.fraNextNumber.TabIndex = 500
        Me.fraNextNumber.TabStop = False
        Me.fraNextNumber.Text = "Next Sequence Numbers for   Sales Receipts,        Sales Orders,      Purchase O" &
    "rders  "
        Me.ToolTip1.SetToolTip(Me.fraNextNumber, "Next Transaction Sequence for each transaction type")
        Me.fraNextNumber.Visible = False
        '
        '_txtNextNo_4
        '
        Me._txtNextNo_4.AcceptsReturn = True
        Me._txtNextNo_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtNextNo_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNextNo_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNextNo_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNextNo_4.Location = New System.Drawing.Point(344, 16)
        Me._txtNextNo_4.MaxLength = 0
        Me._txtNextNo_4.Name = "_txtNextNo_4"
        Me._txtNextNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNextNo_4.Size = New System.Drawing.Size(65, 20)
        Me._txtNextNo_4.TabIndex = 505
        Me._txtNextNo_4.Tag = "txtNextNo"
        Me.ToolTip1.SetToolTip(Me._txtNextNo_4, "(Gold Edition or Better)")
        '
        '_txtNextNo_3
        '
        Me._txtNextNo_3.AcceptsReturn = True
        Me._txtNextNo_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtNextNo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNextNo_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNextNo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNextNo_3.Location = New System.Drawing.Point(78, 19)
        Me._txtNextNo_3.MaxLength = 0
        Me._txtNextNo_3.Name = "_txtNextNo_3"
        Me._txtNextNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNextNo_3.Size = New System.Drawing.Size(65, 20)
        Me._txtNextNo_3.TabIndex = 504
        Me._txtNextNo_3.Tag = "txtNextNo"
        Me.ToolTip1.SetToolTip(Me._txtNextNo_3, "(Gold Edition or Better)")
        Me._txtNextNo_3.Visible = False
        '
        '_txtNextNo_2
        '
        Me._txtNextNo_2.AcceptsReturn = True
        Me._txtNextNo_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtNextNo_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNextNo_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNextNo_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNextNo_2.Location = New System.Drawing.Point(248, 16)
        Me._txtNextNo_2.MaxLength = 0
        Me._txtNextNo_2.Name = "_txtNextNo_2"
        Me._txtNextNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNextNo_2.Size = New System.Drawing.Size(65, 20)
        Me._txtNextNo_2.TabIndex = 503
        Me._txtNextNo_2.Tag = "txtNextNo"
        Me.ToolTip1.SetToolTip(Me._txtNextNo_2, "(Gold Edition or Better)")
        '
        '_txtNextNo_1
        '
        Me._txtNextNo_1.AcceptsReturn = True
        Me._txtNextNo_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtNextNo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNextNo_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNextNo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNextNo_1.Location = New System.Drawing.Point(164, 16)
        Me._txtNextNo_1.MaxLength = 0
        Me._txtNextNo_1.Name = "_txtNextNo_1"
        Me._txtNextNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNextNo_1.Size = New System.Drawing.Size(65, 20)
        Me._txtNextNo_1.TabIndex = 502
        Me._txtNextNo_1.Tag = "txtNextNo"
        Me.ToolTip1.SetToolTip(Me._txtNextNo_1, "(Gold Edition or Better)")
        '
        '_txtNextNo_0
        '
        Me._txtNextNo_0.AcceptsReturn = True
        Me._txtNextNo_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtNextNo_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNextNo_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNextNo_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNextNo_0.Location = New System.Drawing.Point(7, 22)
        Me._txtNextNo_0.MaxLength = 0
        Me._txtNextNo_0.Name = "_txtNextNo_0"
        Me._txtNextNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNextNo_0.Size = New System.Drawing.Size(65, 20)
        Me._txtNextNo_0.TabIndex = 501
        Me._txtNextNo_0.Tag = "txtNextNo"
        Me.ToolTip1.SetToolTip(Me._txtNextNo_0, "(Gold Edition or Better)")
        Me._txtNextNo_0.Visible = False
        '
        'chkNextRefNo
        '
        Me.chkNextRefNo.AutoSize = True
        Me.chkNextRefNo.Location = New System.Drawing.Point(286, -8)
        Me.chkNextRefNo.Name = "chkNextRefNo"
        Me.chkNextRefNo.Size = New System.Drawing.Size(301, 18)
        Me.chkNextRefNo.TabIndex = 506
        Me.chkNextRefNo.Text = "Use Next Reference Numbers (overrides cart or QBPOS)"
        Me.chkNextRefNo.UseVisualStyleBackColor = True
        Me.chkNextRefNo.Visible = False
        '
        'fraImportAs
        '
        Me.fraImportAs.BackColor = System.Drawing.SystemColors.Control
        Me.fraImportAs.Controls.Add(Me.cboPurchaseOrderStatus)
        Me.fraImportAs.Controls.Add(Me.optPurchaseOrder)
        Me.fraImportAs.Controls.Add(Me.chkSalesReceiptShortIsOnAccount)
        Me.fraImportAs.Controls.Add(Me.chkSalesOrderDeposit)
        Me.fraImportAs.Controls.Add(Me.optSalesOrder)
        Me.fraImportAs.Controls.Add(Me.optDynamic)
        Me.fraImportAs.Controls.Add(Me.optEstimate)
        Me.fraImportAs.Controls.Add(Me.optSalesReceipt)
        Me.fraImportAs.Controls.Add(Me.optSalesReceiptIfPaid)
        Me.fraImportAs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraImportAs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraImportAs.Location = New System.Drawing.Point(384, 200)
        Me.fraImportAs.Name = "fraImportAs"
        Me.fraImportAs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraImportAs.Size = New System.Drawing.Size(248, 168)
        Me.fraImportAs.TabIndex = 214
        Me.fraImportAs.TabStop = False
        Me.fraImportAs.Text = "Import into QBPOS As:"
        Me.ToolTip1.SetToolTip(Me.fraImportAs, "Select the type of transaction the order is to generate")
        '
        'cboPurchaseOrderStatus
        '
        Me.cboPurchaseOrderStatus.FormattingEnabled = True
        Me.cboPurchaseOrderStatus.Items.AddRange(New Object() {"Open", "Closed", "Pending"})
        Me.cboPurchaseOrderStatus.Location = New System.Drawing.Point(163, 139)
        Me.cboPurchaseOrderStatus.Name = "cboPurchaseOrderStatus"
        Me.cboPurchaseOrderStatus.Size = New System.Drawing.Size(79, 22)
        Me.cboPurchaseOrderStatus.TabIndex = 225
        Me.cboPurchaseOrderStatus.Tag = "cboPurchaseOrderStatus"
        Me.ToolTip1.SetToolTip(Me.cboPurchaseOrderStatus, "PO Status. Use one of the standard statuses or type in your own custom status (Go" &
        "ld Edition or Better)")
        '
        'optPurchaseOrder
        '
        Me.optPurchaseOrder.AutoSize = True
        Me.optPurchaseOrder.BackColor = System.Drawing.SystemColors.Control
        Me.optPurchaseOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPurchaseOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPurchaseOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPurchaseOrder.Location = New System.Drawing.Point(10, 143)
        Me.optPurchaseOrder.Name = "optPurchaseOrder"
        Me.optPurchaseOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPurchaseOrder.Size = New System.Drawing.Size(144, 18)
        Me.optPurchaseOrder.TabIndex = 224
        Me.optPurchaseOrder.Tag = "optPurchaseOrder"
        Me.optPurchaseOrder.Text = "Purchase Order, Status="
        Me.ToolTip1.SetToolTip(Me.optPurchaseOrder, "Create Purchase Orders with the status to the right (Gold Edition or Better)")
        Me.optPurchaseOrder.UseVisualStyleBackColor = False
        '
        'chkSalesReceiptShortIsOnAccount
        '
        Me.chkSalesReceiptShortIsOnAccount.AutoSize = True
        Me.chkSalesReceiptShortIsOnAccount.Location = New System.Drawing.Point(100, 17)
        Me.chkSalesReceiptShortIsOnAccount.Name = "chkSalesReceiptShortIsOnAccount"
        Me.chkSalesReceiptShortIsOnAccount.Size = New System.Drawing.Size(141, 18)
        Me.chkSalesReceiptShortIsOnAccount.TabIndex = 223
        Me.chkSalesReceiptShortIsOnAccount.Tag = "chkSalesReceiptShortIsOnAccount"
        Me.chkSalesReceiptShortIsOnAccount.Text = "Shortage is On Account"
        Me.chkSalesReceiptShortIsOnAccount.UseVisualStyleBackColor = True
        '
        'chkSalesOrderDeposit
        '
        Me.chkSalesOrderDeposit.AutoSize = True
        Me.chkSalesOrderDeposit.Location = New System.Drawing.Point(33, 92)
        Me.chkSalesOrderDeposit.Name = "chkSalesOrderDeposit"
        Me.chkSalesOrderDeposit.Size = New System.Drawing.Size(207, 18)
        Me.chkSalesOrderDeposit.TabIndex = 222
        Me.chkSalesOrderDeposit.Tag = "chkSalesOrderDeposit"
        Me.chkSalesOrderDeposit.Text = "Do Deposit/Payment with Sales Order"
        Me.chkSalesOrderDeposit.UseVisualStyleBackColor = True
        '
        'optSalesOrder
        '
        Me.optSalesOrder.BackColor = System.Drawing.SystemColors.Control
        Me.optSalesOrder.Checked = True
        Me.optSalesOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSalesOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSalesOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSalesOrder.Location = New System.Drawing.Point(12, 60)
        Me.optSalesOrder.Name = "optSalesOrder"
        Me.optSalesOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSalesOrder.Size = New System.Drawing.Size(232, 35)
        Me.optSalesOrder.TabIndex = 221
        Me.optSalesOrder.TabStop = True
        Me.optSalesOrder.Tag = "optSalesOrder"
        Me.optSalesOrder.Text = "Sales Order No Deposit/Payment unless checked below"
        Me.optSalesOrder.UseVisualStyleBackColor = False
        '
        'optDynamic
        '
        Me.optDynamic.BackColor = System.Drawing.SystemColors.Control
        Me.optDynamic.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDynamic.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDynamic.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDynamic.Location = New System.Drawing.Point(114, 116)
        Me.optDynamic.Name = "optDynamic"
        Me.optDynamic.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDynamic.Size = New System.Drawing.Size(97, 17)
        Me.optDynamic.TabIndex = 219
        Me.optDynamic.Tag = "optDynamic"
        Me.optDynamic.Text = "Dynamic"
        Me.optDynamic.UseVisualStyleBackColor = False
        Me.optDynamic.Visible = False
        '
        'optEstimate
        '
        Me.optEstimate.BackColor = System.Drawing.SystemColors.Control
        Me.optEstimate.Cursor = System.Windows.Forms.Cursors.Default
        Me.optEstimate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optEstimate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optEstimate.Location = New System.Drawing.Point(34, 116)
        Me.optEstimate.Name = "optEstimate"
        Me.optEstimate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optEstimate.Size = New System.Drawing.Size(81, 17)
        Me.optEstimate.TabIndex = 218
        Me.optEstimate.Tag = "optEstimate"
        Me.optEstimate.Text = "Estimate"
        Me.optEstimate.UseVisualStyleBackColor = False
        Me.optEstimate.Visible = False
        '
        'optSalesReceipt
        '
        Me.optSalesReceipt.BackColor = System.Drawing.SystemColors.Control
        Me.optSalesReceipt.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSalesReceipt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSalesReceipt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSalesReceipt.Location = New System.Drawing.Point(10, 16)
        Me.optSalesReceipt.Name = "optSalesReceipt"
        Me.optSalesReceipt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSalesReceipt.Size = New System.Drawing.Size(121, 17)
        Me.optSalesReceipt.TabIndex = 216
        Me.optSalesReceipt.Tag = "optSalesReceipt"
        Me.optSalesReceipt.Text = "Sales Receipt"
        Me.optSalesReceipt.UseVisualStyleBackColor = False
        '
        'optSalesReceiptIfPaid
        '
        Me.optSalesReceiptIfPaid.BackColor = System.Drawing.SystemColors.Control
        Me.optSalesReceiptIfPaid.Cursor = System.Windows.Forms.Cursors.Default
        Me.optSalesReceiptIfPaid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSalesReceiptIfPaid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSalesReceiptIfPaid.Location = New System.Drawing.Point(11, 35)
        Me.optSalesReceiptIfPaid.Name = "optSalesReceiptIfPaid"
        Me.optSalesReceiptIfPaid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optSalesReceiptIfPaid.Size = New System.Drawing.Size(164, 19)
        Me.optSalesReceiptIfPaid.TabIndex = 215
        Me.optSalesReceiptIfPaid.Tag = "optSalesReceiptIfPaid"
        Me.optSalesReceiptIfPaid.Text = "Sales Receipt If Paid"
        Me.ToolTip1.SetToolTip(Me.optSalesReceiptIfPaid, "Sales Receipt If paid else Sales Order")
        Me.optSalesReceiptIfPaid.UseVisualStyleBackColor = False
        '
        'cmdDownloadItems
        '
        Me.cmdDownloadItems.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.cmdDownloadItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDownloadItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownloadItems.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDownloadItems.Location = New System.Drawing.Point(890, 235)
        Me.cmdDownloadItems.Name = "cmdDownloadItems"
        Me.cmdDownloadItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDownloadItems.Size = New System.Drawing.Size(106, 37)
        Me.cmdDownloadItems.TabIndex = 213
        Me.cmdDownloadItems.Text = "Download Items"
        Me.ToolTip1.SetToolTip(Me.cmdDownloadItems, "(Gold Edtion or Better) (For Testing Only)")
        Me.cmdDownloadItems.UseVisualStyleBackColor = False
        '
        'cmdUpload
        '
        Me.cmdUpload.BackColor = System.Drawing.Color.Aquamarine
        Me.cmdUpload.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdUpload.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdUpload.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdUpload.Location = New System.Drawing.Point(890, 276)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpload.Size = New System.Drawing.Size(106, 52)
        Me.cmdUpload.TabIndex = 211
        Me.cmdUpload.Text = "Upload QBPOS Qty -> Your Web Interfaces"
        Me.ToolTip1.SetToolTip(Me.cmdUpload, "Upload Customers, Items Inventory (Gold Edition or Better)")
        Me.cmdUpload.UseVisualStyleBackColor = False
        '
        'cmdDownload
        '
        Me.cmdDownload.BackColor = System.Drawing.Color.Lime
        Me.cmdDownload.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDownload.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDownload.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDownload.Location = New System.Drawing.Point(890, 115)
        Me.cmdDownload.Name = "cmdDownload"
        Me.cmdDownload.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDownload.Size = New System.Drawing.Size(106, 58)
        Me.cmdDownload.TabIndex = 204
        Me.cmdDownload.Text = "Download Orders (Select)"
        Me.ToolTip1.SetToolTip(Me.cmdDownload, "Download Orders from Shopping Cart")
        Me.cmdDownload.UseVisualStyleBackColor = False
        '
        'txtPattern
        '
        Me.txtPattern.AcceptsReturn = True
        Me.txtPattern.BackColor = System.Drawing.SystemColors.Window
        Me.txtPattern.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPattern.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPattern.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPattern.Location = New System.Drawing.Point(6, 312)
        Me.txtPattern.MaxLength = 0
        Me.txtPattern.Name = "txtPattern"
        Me.txtPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPattern.Size = New System.Drawing.Size(225, 20)
        Me.txtPattern.TabIndex = 201
        Me.txtPattern.Tag = "txtPattern"
        Me.txtPattern.Text = "*.*"
        Me.ToolTip1.SetToolTip(Me.txtPattern, "Controls the above display.")
        Me.txtPattern.Visible = False
        '
        'cboQBCountry
        '
        Me.cboQBCountry.BackColor = System.Drawing.SystemColors.Window
        Me.cboQBCountry.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboQBCountry.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboQBCountry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboQBCountry.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboQBCountry.Location = New System.Drawing.Point(399, 463)
        Me.cboQBCountry.Name = "cboQBCountry"
        Me.cboQBCountry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboQBCountry.Size = New System.Drawing.Size(97, 22)
        Me.cboQBCountry.TabIndex = 199
        Me.cboQBCountry.Tag = "cboQBCountry"
        Me.ToolTip1.SetToolTip(Me.cboQBCountry, "(For Testing Only)")
        Me.cboQBCountry.Visible = False
        '
        'cboStoreCurrent
        '
        Me.cboStoreCurrent.BackColor = System.Drawing.SystemColors.Window
        Me.cboStoreCurrent.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboStoreCurrent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboStoreCurrent.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStoreCurrent.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboStoreCurrent.Location = New System.Drawing.Point(882, 52)
        Me.cboStoreCurrent.Name = "cboStoreCurrent"
        Me.cboStoreCurrent.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboStoreCurrent.Size = New System.Drawing.Size(126, 22)
        Me.cboStoreCurrent.TabIndex = 198
        Me.ToolTip1.SetToolTip(Me.cboStoreCurrent, "Select the Store to connect to - Gold Edition or Better")
        '
        'chkRememberStore
        '
        Me.chkRememberStore.BackColor = System.Drawing.SystemColors.Control
        Me.chkRememberStore.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRememberStore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRememberStore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRememberStore.Location = New System.Drawing.Point(507, 130)
        Me.chkRememberStore.Name = "chkRememberStore"
        Me.chkRememberStore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRememberStore.Size = New System.Drawing.Size(145, 17)
        Me.chkRememberStore.TabIndex = 196
        Me.chkRememberStore.Tag = "chkRememberStore"
        Me.chkRememberStore.Text = "Remember Current Store"
        Me.ToolTip1.SetToolTip(Me.chkRememberStore, "Remember the Current Store Setting for Next Execution")
        Me.chkRememberStore.UseVisualStyleBackColor = False
        Me.chkRememberStore.Visible = False
        '
        'txtResumeRecNo
        '
        Me.txtResumeRecNo.AcceptsReturn = True
        Me.txtResumeRecNo.BackColor = System.Drawing.SystemColors.Window
        Me.txtResumeRecNo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtResumeRecNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtResumeRecNo.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtResumeRecNo.Location = New System.Drawing.Point(278, 348)
        Me.txtResumeRecNo.MaxLength = 0
        Me.txtResumeRecNo.Name = "txtResumeRecNo"
        Me.txtResumeRecNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtResumeRecNo.Size = New System.Drawing.Size(81, 20)
        Me.txtResumeRecNo.TabIndex = 195
        Me.ToolTip1.SetToolTip(Me.txtResumeRecNo, "Resumes at this record number (Skips the preceding)(Gold Edition or Better)")
        Me.txtResumeRecNo.Visible = False
        '
        '_lbl_85
        '
        Me._lbl_85.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_85.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_85.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_85.Location = New System.Drawing.Point(402, 451)
        Me._lbl_85.Name = "_lbl_85"
        Me._lbl_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_85.Size = New System.Drawing.Size(113, 17)
        Me._lbl_85.TabIndex = 223
        Me._lbl_85.Text = "Country"
        Me.ToolTip1.SetToolTip(Me._lbl_85, "(For Testing Only)")
        Me._lbl_85.Visible = False
        '
        'chkFeesAreItems
        '
        Me.chkFeesAreItems.BackColor = System.Drawing.SystemColors.Control
        Me.chkFeesAreItems.Checked = True
        Me.chkFeesAreItems.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFeesAreItems.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFeesAreItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFeesAreItems.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFeesAreItems.Location = New System.Drawing.Point(3, 314)
        Me.chkFeesAreItems.Name = "chkFeesAreItems"
        Me.chkFeesAreItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFeesAreItems.Size = New System.Drawing.Size(177, 17)
        Me.chkFeesAreItems.TabIndex = 494
        Me.chkFeesAreItems.Tag = "chkFeesAreItems"
        Me.chkFeesAreItems.Text = "Fees Are Items on transactions"
        Me.ToolTip1.SetToolTip(Me.chkFeesAreItems, "Check if Fees are to be handles as Journal Entries - If no fee options are checke" &
        "d then fees are ignored")
        Me.chkFeesAreItems.UseVisualStyleBackColor = False
        Me.chkFeesAreItems.Visible = False
        '
        'frame
        '
        Me.frame.BackColor = System.Drawing.SystemColors.Control
        Me.frame.Controls.Add(Me.Label110)
        Me.frame.Controls.Add(Me.chkCombineLineDiscounts)
        Me.frame.Controls.Add(Me.chkCombineAnotherCharges)
        Me.frame.Controls.Add(Me.Label111)
        Me.frame.Controls.Add(Me.cboItemAnother)
        Me.frame.Controls.Add(Me.cboLineDiscountItem)
        Me.frame.Controls.Add(Me.Label14)
        Me.frame.Controls.Add(Me.Label13)
        Me.frame.Controls.Add(Me.Label12)
        Me.frame.Controls.Add(Me.Label11)
        Me.frame.Controls.Add(Me.Label10)
        Me.frame.Controls.Add(Me.chkFeesAreItems)
        Me.frame.Controls.Add(Me.Label8)
        Me.frame.Controls.Add(Me.chkFeesAreJournals)
        Me.frame.Controls.Add(Me.Label7)
        Me.frame.Controls.Add(Me.Label6)
        Me.frame.Controls.Add(Me.chkCombineFees)
        Me.frame.Controls.Add(Me.cboItemFees)
        Me.frame.Controls.Add(Me._cboItemNameIf_0)
        Me.frame.Controls.Add(Me._cboItemNameIf_1)
        Me.frame.Controls.Add(Me.chkCombineShippingCharges)
        Me.frame.Controls.Add(Me.chkCombineHandlingCharges)
        Me.frame.Controls.Add(Me.chkCombineDiscounts)
        Me.frame.Controls.Add(Me.chkCombineDonations)
        Me.frame.Controls.Add(Me.chkCombineOtherCharges)
        Me.frame.Controls.Add(Me.cboItemShipping)
        Me.frame.Controls.Add(Me.cboDiscountItem)
        Me.frame.Controls.Add(Me.cboItemHandling)
        Me.frame.Controls.Add(Me.cboItemDonations)
        Me.frame.Controls.Add(Me.cboItemOther)
        Me.frame.Controls.Add(Me.cboItemSubtotal)
        Me.frame.Controls.Add(Me._lbl_56)
        Me.frame.Controls.Add(Me._lbl_28)
        Me.frame.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frame.Location = New System.Drawing.Point(6, 173)
        Me.frame.Name = "frame"
        Me.frame.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frame.Size = New System.Drawing.Size(371, 366)
        Me.frame.TabIndex = 90
        Me.frame.TabStop = False
        Me.frame.Text = "Items"
        Me.ToolTip1.SetToolTip(Me.frame, "Use these items in QBPOS if the cart does not use a normal item line.")
        '
        'Label110
        '
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.SystemColors.Control
        Me.Label110.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label110.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Location = New System.Drawing.Point(6, 100)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label110.Size = New System.Drawing.Size(68, 14)
        Me.Label110.TabIndex = 516
        Me.Label110.Text = "Another Chg"
        '
        'chkCombineLineDiscounts
        '
        Me.chkCombineLineDiscounts.BackColor = System.Drawing.SystemColors.Control
        Me.chkCombineLineDiscounts.Checked = True
        Me.chkCombineLineDiscounts.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombineLineDiscounts.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCombineLineDiscounts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCombineLineDiscounts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCombineLineDiscounts.Location = New System.Drawing.Point(301, 165)
        Me.chkCombineLineDiscounts.Name = "chkCombineLineDiscounts"
        Me.chkCombineLineDiscounts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCombineLineDiscounts.Size = New System.Drawing.Size(17, 17)
        Me.chkCombineLineDiscounts.TabIndex = 497
        Me.chkCombineLineDiscounts.Tag = "chkCombineLineDiscounts"
        Me.chkCombineLineDiscounts.Text = "Combine Line Discounts"
        Me.ToolTip1.SetToolTip(Me.chkCombineLineDiscounts, "Combine Line Discounts")
        Me.chkCombineLineDiscounts.UseVisualStyleBackColor = False
        '
        'chkCombineAnotherCharges
        '
        Me.chkCombineAnotherCharges.BackColor = System.Drawing.SystemColors.Control
        Me.chkCombineAnotherCharges.Checked = True
        Me.chkCombineAnotherCharges.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombineAnotherCharges.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCombineAnotherCharges.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCombineAnotherCharges.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCombineAnotherCharges.Location = New System.Drawing.Point(301, 100)
        Me.chkCombineAnotherCharges.Name = "chkCombineAnotherCharges"
        Me.chkCombineAnotherCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCombineAnotherCharges.Size = New System.Drawing.Size(17, 17)
        Me.chkCombineAnotherCharges.TabIndex = 515
        Me.chkCombineAnotherCharges.Tag = "chkCombineAnotherCharges"
        Me.chkCombineAnotherCharges.Text = "Combine Another Charges"
        Me.chkCombineAnotherCharges.UseVisualStyleBackColor = False
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.SystemColors.Control
        Me.Label111.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label111.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.Location = New System.Drawing.Point(8, 165)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label111.Size = New System.Drawing.Size(72, 14)
        Me.Label111.TabIndex = 496
        Me.Label111.Text = "Line Discount"
        '
        'cboItemAnother
        '
        Me.cboItemAnother.BackColor = System.Drawing.SystemColors.Window
        Me.cboItemAnother.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboItemAnother.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItemAnother.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboItemAnother.Location = New System.Drawing.Point(85, 100)
        Me.cboItemAnother.Name = "cboItemAnother"
        Me.cboItemAnother.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboItemAnother.Size = New System.Drawing.Size(209, 22)
        Me.cboItemAnother.TabIndex = 514
        Me.cboItemAnother.Tag = "cboItemAnother"
        '
        'cboLineDiscountItem
        '
        Me.cboLineDiscountItem.BackColor = System.Drawing.SystemColors.Window
        Me.cboLineDiscountItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboLineDiscountItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboLineDiscountItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboLineDiscountItem.Location = New System.Drawing.Point(85, 162)
        Me.cboLineDiscountItem.Name = "cboLineDiscountItem"
        Me.cboLineDiscountItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboLineDiscountItem.Size = New System.Drawing.Size(209, 22)
        Me.cboLineDiscountItem.TabIndex = 495
        Me.cboLineDiscountItem.Tag = "cboLineDiscountItem"
        Me.ToolTip1.SetToolTip(Me.cboLineDiscountItem, "This is the item to be used in QBPOS for line item discounts. Use this Item for D" &
        "iscounts / Coupons")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(12, 342)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(31, 14)
        Me.Label14.TabIndex = 197
        Me.Label14.Text = "Fees"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(6, 270)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(52, 14)
        Me.Label13.TabIndex = 196
        Me.Label13.Text = "Sub-Total"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(6, 244)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(75, 14)
        Me.Label12.TabIndex = 195
        Me.Label12.Text = "If NOT FOUND"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(6, 222)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(51, 14)
        Me.Label11.TabIndex = 194
        Me.Label11.Text = "If BLANK"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(6, 190)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(55, 14)
        Me.Label10.TabIndex = 193
        Me.Label10.Text = "Donations"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(8, 137)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(49, 14)
        Me.Label8.TabIndex = 192
        Me.Label8.Text = "Discount"
        '
        'chkFeesAreJournals
        '
        Me.chkFeesAreJournals.BackColor = System.Drawing.SystemColors.Control
        Me.chkFeesAreJournals.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkFeesAreJournals.Enabled = False
        Me.chkFeesAreJournals.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFeesAreJournals.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkFeesAreJournals.Location = New System.Drawing.Point(197, 317)
        Me.chkFeesAreJournals.Name = "chkFeesAreJournals"
        Me.chkFeesAreJournals.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkFeesAreJournals.Size = New System.Drawing.Size(145, 17)
        Me.chkFeesAreJournals.TabIndex = 190
        Me.chkFeesAreJournals.Tag = "chkFeesAreJournals"
        Me.chkFeesAreJournals.Text = "Fees Are Journal Entries "
        Me.chkFeesAreJournals.UseVisualStyleBackColor = False
        Me.chkFeesAreJournals.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(8, 72)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(34, 14)
        Me.Label7.TabIndex = 191
        Me.Label7.Text = "Other"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(8, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(48, 14)
        Me.Label6.TabIndex = 190
        Me.Label6.Text = "Handling"
        '
        'chkCombineFees
        '
        Me.chkCombineFees.BackColor = System.Drawing.SystemColors.Control
        Me.chkCombineFees.Checked = True
        Me.chkCombineFees.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCombineFees.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCombineFees.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCombineFees.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCombineFees.Location = New System.Drawing.Point(301, 294)
        Me.chkCombineFees.Name = "chkCombineFees"
        Me.chkCombineFees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCombineFees.Size = New System.Drawing.Size(17, 17)
        Me.chkCombineFees.TabIndex = 189
        Me.chkCombineFees.Tag = "chkCombineFees"
        Me.chkCombineFees.Text = "Combine Donations"
        Me.chkCombineFees.UseVisualStyleBackColor = False
        '
        'cboItemFees
        '
        Me.cboItemFees.BackColor = System.Drawing.SystemColors.Window
        Me.cboItemFees.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboItemFees.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItemFees.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboItemFees.Location = New System.Drawing.Point(85, 294)
        Me.cboItemFees.Name = "cboItemFees"
        Me.cboItemFees.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboItemFees.Size = New System.Drawing.Size(209, 22)
        Me.cboItemFees.TabIndex = 188
        Me.cboItemFees.Tag = "cboItemFees"
        '
        '_cboItemNameIf_0
        '
        Me._cboItemNameIf_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboItemNameIf_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboItemNameIf_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboItemNameIf_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboItemNameIf_0.Location = New System.Drawing.Point(85, 222)
        Me._cboItemNameIf_0.Name = "_cboItemNameIf_0"
        Me._cboItemNameIf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboItemNameIf_0.Size = New System.Drawing.Size(209, 22)
        Me._cboItemNameIf_0.TabIndex = 103
        Me._cboItemNameIf_0.Tag = "cboItemNameIf"
        '
        '_cboItemNameIf_1
        '
        Me._cboItemNameIf_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboItemNameIf_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboItemNameIf_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
    End Sub
End Class
