Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart17()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
		Me.cboAccntCOGS.TabIndex = 83
		Me.cboAccntCOGS.Tag = "cboAccntCOGS"
		Me.cboAccntCOGS.Visible = False
		Me.cboAccntIncome.BackColor = System.Drawing.SystemColors.Window
		Me.cboAccntIncome.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboAccntIncome.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAccntIncome.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboAccntIncome.Location = New System.Drawing.Point(31, 36)
		Me.cboAccntIncome.Name = "cboAccntIncome"
		Me.cboAccntIncome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboAccntIncome.Size = New System.Drawing.Size(297, 22)
		Me.cboAccntIncome.TabIndex = 82
		Me.cboAccntIncome.Tag = "cboAccntIncome"
		Me.cboAccntIncome.Visible = False
		Me._lbl_50.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_50.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_50.Location = New System.Drawing.Point(31, 164)
		Me._lbl_50.Name = "_lbl_50"
		Me._lbl_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_50.Size = New System.Drawing.Size(297, 17)
		Me._lbl_50.TabIndex = 89
		Me._lbl_50.Text = "Expense Accnt                       For Non-Inventory or Service"
		Me._lbl_50.Visible = False
		Me._lbl_49.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_49.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_49.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_49.Location = New System.Drawing.Point(31, 116)
		Me._lbl_49.Name = "_lbl_49"
		Me._lbl_49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_49.Size = New System.Drawing.Size(297, 17)
		Me._lbl_49.TabIndex = 88
		Me._lbl_49.Text = "Asset Accnt                                     For Inventory"
		Me._lbl_49.Visible = False
		Me._lbl_48.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_48.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_48.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_48.Location = New System.Drawing.Point(31, 68)
		Me._lbl_48.Name = "_lbl_48"
		Me._lbl_48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_48.Size = New System.Drawing.Size(297, 17)
		Me._lbl_48.TabIndex = 87
		Me._lbl_48.Text = "COGS Accnt                                    For Inventory"
		Me._lbl_48.Visible = False
		Me.chkOnlineEdition.BackColor = System.Drawing.SystemColors.Control
		Me.chkOnlineEdition.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkOnlineEdition.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkOnlineEdition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkOnlineEdition.Location = New System.Drawing.Point(489, 443)
		Me.chkOnlineEdition.Name = "chkOnlineEdition"
		Me.chkOnlineEdition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkOnlineEdition.Size = New System.Drawing.Size(121, 17)
		Me.chkOnlineEdition.TabIndex = 212
		Me.chkOnlineEdition.Tag = "chkOnlineEdition"
		Me.chkOnlineEdition.Text = "Online Edition"
		Me.chkOnlineEdition.UseVisualStyleBackColor = False
		Me.chkOnlineEdition.Visible = False
		Me._lbl_47.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_47.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_47.Location = New System.Drawing.Point(31, 20)
		Me._lbl_47.Name = "_lbl_47"
		Me._lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_47.Size = New System.Drawing.Size(297, 17)
		Me._lbl_47.TabIndex = 86
		Me._lbl_47.Text = "Income Accnt                                                 For ALL"
		Me._lbl_47.Visible = False
		Me.chkShowDemoWelcome.BackColor = System.Drawing.SystemColors.Control
		Me.chkShowDemoWelcome.Checked = True
		Me.chkShowDemoWelcome.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkShowDemoWelcome.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShowDemoWelcome.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkShowDemoWelcome.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShowDemoWelcome.Location = New System.Drawing.Point(344, 344)
		Me.chkShowDemoWelcome.Name = "chkShowDemoWelcome"
		Me.chkShowDemoWelcome.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShowDemoWelcome.Size = New System.Drawing.Size(185, 23)
		Me.chkShowDemoWelcome.TabIndex = 46
		Me.chkShowDemoWelcome.Tag = "chkShowDemoWelcome"
		Me.chkShowDemoWelcome.Text = "Show Demo Welcome"
		Me.chkShowDemoWelcome.UseVisualStyleBackColor = False
		Me.lblCurrentStore.BackColor = System.Drawing.SystemColors.Control
		Me.lblCurrentStore.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCurrentStore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCurrentStore.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentStore.Location = New System.Drawing.Point(831, 9)
		Me.lblCurrentStore.Name = "lblCurrentStore"
		Me.lblCurrentStore.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCurrentStore.Size = New System.Drawing.Size(97, 17)
		Me.lblCurrentStore.TabIndex = 222
		Me.lblCurrentStore.Text = "Current Store"
		Me.cmdAllDownloads.BackColor = System.Drawing.Color.Lime
		Me.cmdAllDownloads.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAllDownloads.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAllDownloads.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAllDownloads.Location = New System.Drawing.Point(890, 174)
		Me.cmdAllDownloads.Name = "cmdAllDownloads"
		Me.cmdAllDownloads.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAllDownloads.Size = New System.Drawing.Size(106, 55)
		Me.cmdAllDownloads.TabIndex = 197
		Me.cmdAllDownloads.Text = "Download All Channels (Stores)"
		Me.cmdAllDownloads.UseVisualStyleBackColor = False
		Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSettings.Location = New System.Drawing.Point(890, 409)
		Me.cmdSaveSettings.Name = "cmdSaveSettings"
		Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveSettings.Size = New System.Drawing.Size(106, 37)
		Me.cmdSaveSettings.TabIndex = 5
		Me.cmdSaveSettings.Text = "Save Settings"
		Me.cmdSaveSettings.UseVisualStyleBackColor = False
		Me.cmdClose.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(890, 452)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(106, 37)
		Me.cmdClose.TabIndex = 4
		Me.cmdClose.Text = "Close (Save Settings)"
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.cmdQuit.BackColor = System.Drawing.SystemColors.ControlLight
		Me.cmdQuit.CausesValidation = False
		Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdQuit.Location = New System.Drawing.Point(890, 499)
		Me.cmdQuit.Name = "cmdQuit"
		Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdQuit.Size = New System.Drawing.Size(106, 37)
		Me.cmdQuit.TabIndex = 3
		Me.cmdQuit.Text = "Quit (Don't save Settings)"
		Me.cmdQuit.UseVisualStyleBackColor = False
		Me.cmdGo.BackColor = System.Drawing.Color.Lime
		Me.cmdGo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdGo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdGo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdGo.Location = New System.Drawing.Point(890, 80)
		Me.cmdGo.Name = "cmdGo"
		Me.cmdGo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdGo.Size = New System.Drawing.Size(106, 37)
		Me.cmdGo.TabIndex = 2
		Me.cmdGo.Text = "Import File"
		Me.cmdGo.UseVisualStyleBackColor = False
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.Color.Red
		Me.lblMsg.Location = New System.Drawing.Point(11, 673)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(977, 46)
		Me.lblMsg.TabIndex = 1
		Me.lblMsg.Text = "Initializing. Please wait for Ready message."
		Me.lblCopyRight.AutoSize = True
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(11, 747)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(397, 14)
		Me.lblCopyRight.TabIndex = 0
		Me.lblCopyRight.Text = "Copyright 2008-2010 LorveTor Corp. Sample City, USA. All Rights Reserved"
		Me.mnuViews.SetIndex(Me._mnuViews_0, CType(0, Short))
		Me._mnuViews_0.Name = "_mnuViews_0"
		Me._mnuViews_0.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_0.Text = "All"
		Me._mnuViews_1.Checked = True
		Me._mnuViews_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me.mnuViews.SetIndex(Me._mnuViews_1, CType(1, Short))
		Me._mnuViews_1.Name = "_mnuViews_1"
		Me._mnuViews_1.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_1.Text = "Accounts and Items"
		Me._mnuViews_2.Checked = True
		Me._mnuViews_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me.mnuViews.SetIndex(Me._mnuViews_2, CType(2, Short))
		Me._mnuViews_2.Name = "_mnuViews_2"
		Me._mnuViews_2.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_2.Text = "Additional Settings"
		Me._mnuViews_3.Checked = True
		Me._mnuViews_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me.mnuViews.SetIndex(Me._mnuViews_3, CType(3, Short))
		Me._mnuViews_3.Name = "_mnuViews_3"
		Me._mnuViews_3.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_3.Text = "Advanced Settings"
		Me._mnuViews_4.Checked = True
		Me._mnuViews_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me.mnuViews.SetIndex(Me._mnuViews_4, CType(4, Short))
		Me._mnuViews_4.Name = "_mnuViews_4"
		Me._mnuViews_4.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_4.Text = "Web Cart Settings 1"
		Me.mnuViews.SetIndex(Me._mnuViews_5, CType(5, Short))
		Me._mnuViews_5.Name = "_mnuViews_5"
		Me._mnuViews_5.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_5.Text = "Web Cart Settings 2"
		Me.mnuViews.SetIndex(Me._mnuViews_6, CType(6, Short))
		Me._mnuViews_6.Name = "_mnuViews_6"
		Me._mnuViews_6.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_6.Text = "Web Cart Settings 3"
		Me.mnuViews.SetIndex(Me._mnuViews_7, CType(7, Short))
		Me._mnuViews_7.Name = "_mnuViews_7"
		Me._mnuViews_7.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_7.Text = "Web Cart Settings 4"
		Me.mnuViews.SetIndex(Me._mnuViews_8, CType(8, Short))
		Me._mnuViews_8.Name = "_mnuViews_8"
		Me._mnuViews_8.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_8.Text = "Web Cart Settings 5"
		Me.mnuViews.SetIndex(Me._mnuViews_9, CType(9, Short))
		Me._mnuViews_9.Name = "_mnuViews_9"
		Me._mnuViews_9.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_9.Text = "Web Cart Settings 6"
		Me.mnuViews.SetIndex(Me._mnuViews_10, CType(10, Short))
		Me._mnuViews_10.Name = "_mnuViews_10"
		Me._mnuViews_10.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_10.Text = "Purchases"
		Me.mnuViews.SetIndex(Me._mnuViews_11, CType(11, Short))
		Me._mnuViews_11.Name = "_mnuViews_11"
		Me._mnuViews_11.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_11.Text = "Controls"
		Me.mnuViews.SetIndex(Me._mnuViews_12, CType(12, Short))
		Me._mnuViews_12.Name = "_mnuViews_12"
		Me._mnuViews_12.Size = New System.Drawing.Size(179, 22)
		Me._mnuViews_12.Text = "Minimum"
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnuFile, Me.mnuEdit, Me.StroesToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.mnuHelp, Me.mnuView})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(1008, 24)
		Me.MainMenu1.TabIndex = 188
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnuClose, Me.mnuCloseQB, Me.mnuDownload, Me.mnuOpenQB, Me.ToolStripSeparator6, Me.CloseErrTransLogsToolStripMenuItem, Me.mnuNewDebugLog, Me.mnuQuit, Me.mnuSaveSettings, Me.ToolStripSeparator7, Me.mnuPollingStart, Me.mnuPollingStop, Me.ToolStripSeparator4, Me.mnuPickTicketsWrite, Me.ToolStripSeparator5, Me.MinimizeToSysTrayToolStripMenuItem, Me.ToolStripSeparator10, Me.CloseErrLogsToolStripMenuItem})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "&File"
		Me.mnuClose.Name = "mnuClose"
		Me.mnuClose.Size = New System.Drawing.Size(317, 22)
		Me.mnuClose.Text = "&Close"
		Me.mnuCloseQB.Enabled = False
		Me.mnuCloseQB.Name = "mnuCloseQB"
		Me.mnuCloseQB.Size = New System.Drawing.Size(317, 22)
		Me.mnuCloseQB.Text = "Close QBPOS"
		Me.mnuDownload.Name = "mnuDownload"
		Me.mnuDownload.Size = New System.Drawing.Size(317, 22)
		Me.mnuDownload.Text = "Download"
		Me.mnuOpenQB.Name = "mnuOpenQB"
		Me.mnuOpenQB.Size = New System.Drawing.Size(317, 22)
		Me.mnuOpenQB.Text = "Open QuickBooks"
		Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
		Me.ToolStripSeparator6.Size = New System.Drawing.Size(314, 6)
		Me.CloseErrTransLogsToolStripMenuItem.Name = "CloseErrTransLogsToolStripMenuItem"
		Me.CloseErrTransLogsToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
		Me.CloseErrTransLogsToolStripMenuItem.Text = "Close Err/Trans Logs"
		Me.mnuNewDebugLog.Name = "mnuNewDebugLog"
		Me.mnuNewDebugLog.Size = New System.Drawing.Size(317, 22)
		Me.mnuNewDebugLog.Text = "New Debug Log"
		Me.mnuQuit.Name = "mnuQuit"
		Me.mnuQuit.Size = New System.Drawing.Size(317, 22)
		Me.mnuQuit.Text = "&Quit"
		Me.mnuSaveSettings.Name = "mnuSaveSettings"
		Me.mnuSaveSettings.Size = New System.Drawing.Size(317, 22)
		Me.mnuSaveSettings.Text = "Save Settings"
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(314, 6)
		Me.mnuPollingStart.Name = "mnuPollingStart"
		Me.mnuPollingStart.Size = New System.Drawing.Size(317, 22)
		Me.mnuPollingStart.Text = "Start Polling of Store(s) (Real Time Simulation)"
		Me.mnuPollingStop.Enabled = False
		Me.mnuPollingStop.Name = "mnuPollingStop"
		Me.mnuPollingStop.Size = New System.Drawing.Size(317, 22)
		Me.mnuPollingStop.Text = "Stop Polling (Real Time Simulation)"
		Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
		Me.ToolStripSeparator4.Size = New System.Drawing.Size(314, 6)
		Me.mnuPickTicketsWrite.Name = "mnuPickTicketsWrite"
		Me.mnuPickTicketsWrite.Size = New System.Drawing.Size(317, 22)
		Me.mnuPickTicketsWrite.Text = "Write Pick Tickets File"
		Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
		Me.ToolStripSeparator5.Size = New System.Drawing.Size(314, 6)
		Me.MinimizeToSysTrayToolStripMenuItem.Name = "MinimizeToSysTrayToolStripMenuItem"
		Me.MinimizeToSysTrayToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
		Me.MinimizeToSysTrayToolStripMenuItem.Text = "Minimize to SysTray"
		Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
		Me.ToolStripSeparator10.Size = New System.Drawing.Size(314, 6)
		Me.CloseErrLogsToolStripMenuItem.Name = "CloseErrLogsToolStripMenuItem"
		Me.CloseErrLogsToolStripMenuItem.Size = New System.Drawing.Size(317, 22)
		Me.CloseErrLogsToolStripMenuItem.Text = "Close Err Logs"
		Me.mnuEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnuAssignWebStore, Me.mnuBarCoding, Me.CarteCommerceDefaultsToolStripMenuItem, Me.mnuCustomFields, Me.mnuQBFileSettings, Me.mnuPollingControls, Me.mnuEditStores, Me.ToolStripSeparator8, Me.mnuStoreSettingsAddtl, Me.mnuStoreSettingsAdvanced, Me.ToolStripSeparator9, Me.mnuSpecialInternal, Me.mnuSettingsBasic, Me.mnuXtraSettings, Me.TransactionTypesToolStripMenuItem, Me.MapFileToolStripMenuItem, Me.MappingViaLookupReplaceToolStripMenuItem})
		Me.mnuEdit.Name = "mnuEdit"
		Me.mnuEdit.Size = New System.Drawing.Size(39, 20)
		Me.mnuEdit.Text = "Edit"
		Me.mnuAssignWebStore.Enabled = False
		Me.mnuAssignWebStore.Name = "mnuAssignWebStore"
		Me.mnuAssignWebStore.Size = New System.Drawing.Size(374, 22)
		Me.mnuAssignWebStore.Text = "Assign Web Store to QBPOS Company"
		Me.mnuAssignWebStore.Visible = False
		Me.mnuBarCoding.Name = "mnuBarCoding"
		Me.mnuBarCoding.Size = New System.Drawing.Size(374, 22)
		Me.mnuBarCoding.Text = "BarCoding"
		Me.CarteCommerceDefaultsToolStripMenuItem.Name = "CarteCommerceDefaultsToolStripMenuItem"
		Me.CarteCommerceDefaultsToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
		Me.CarteCommerceDefaultsToolStripMenuItem.Text = "Interface/Cart/eSystem Defaults"
		Me.mnuCustomFields.Name = "mnuCustomFields"
		Me.mnuCustomFields.Size = New System.Drawing.Size(374, 22)
		Me.mnuCustomFields.Text = "Custom Fields"
		Me.mnuQBFileSettings.Enabled = False
		Me.mnuQBFileSettings.Name = "mnuQBFileSettings"
		Me.mnuQBFileSettings.Size = New System.Drawing.Size(374, 22)
		Me.mnuQBFileSettings.Text = "QuickBooks File Settings"
		Me.mnuQBFileSettings.Visible = False
		Me.mnuPollingControls.Name = "mnuPollingControls"
		Me.mnuPollingControls.Size = New System.Drawing.Size(374, 22)
		Me.mnuPollingControls.Text = "Polling Controls (Real Time Simulation for automation)"
		Me.mnuEditStores.Enabled = False
		Me.mnuEditStores.Name = "mnuEditStores"
		Me.mnuEditStores.Size = New System.Drawing.Size(374, 22)
		Me.mnuEditStores.Text = "Interfaces"
		Me.mnuEditStores.Visible = False
		Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
		Me.ToolStripSeparator8.Size = New System.Drawing.Size(371, 6)
		Me.mnuStoreSettingsAddtl.Name = "mnuStoreSettingsAddtl"
		Me.mnuStoreSettingsAddtl.Size = New System.Drawing.Size(374, 22)
		Me.mnuStoreSettingsAddtl.Text = "Override QBPOS TransType (Interface Settings Additional)"
		Me.mnuStoreSettingsAdvanced.Name = "mnuStoreSettingsAdvanced"
		Me.mnuStoreSettingsAdvanced.Size = New System.Drawing.Size(374, 22)
		Me.mnuStoreSettingsAdvanced.Text = "Interface Settings (Advanced)"
		Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
		Me.ToolStripSeparator9.Size = New System.Drawing.Size(371, 6)
		Me.mnuSpecialInternal.Name = "mnuSpecialInternal"
		Me.mnuSpecialInternal.Size = New System.Drawing.Size(374, 22)
		Me.mnuSpecialInternal.Text = "Special Internal"
		Me.mnuSettingsBasic.Name = "mnuSettingsBasic"
		Me.mnuSettingsBasic.Size = New System.Drawing.Size(374, 22)
		Me.mnuSettingsBasic.Text = "Settings Base"
		Me.mnuXtraSettings.Name = "mnuXtraSettings"
		Me.mnuXtraSettings.Size = New System.Drawing.Size(374, 22)
		Me.mnuXtraSettings.Text = "Xtra Settings (Taxes, etc.)"
		Me.TransactionTypesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.ByStoreToolStripMenuItem, Me.DefaultToolStripMenuItem})
		Me.TransactionTypesToolStripMenuItem.Name = "TransactionTypesToolStripMenuItem"
		Me.TransactionTypesToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
		Me.TransactionTypesToolStripMenuItem.Text = "QBPOS ImportTransaction Types"
		Me.ByStoreToolStripMenuItem.Name = "ByStoreToolStripMenuItem"
		Me.ByStoreToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
		Me.ByStoreToolStripMenuItem.Text = "By Store"
		Me.DefaultToolStripMenuItem.Name = "DefaultToolStripMenuItem"
		Me.DefaultToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
		Me.DefaultToolStripMenuItem.Text = "Default"
		Me.MapFileToolStripMenuItem.Name = "MapFileToolStripMenuItem"
		Me.MapFileToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
		Me.MapFileToolStripMenuItem.Text = "Map File"
		Me.MappingViaLookupReplaceToolStripMenuItem.Name = "MappingViaLookupReplaceToolStripMenuItem"
		Me.MappingViaLookupReplaceToolStripMenuItem.Size = New System.Drawing.Size(374, 22)
		Me.MappingViaLookupReplaceToolStripMenuItem.Text = "Mapping Via Lookup / Replace"
		Me.StroesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.ClearAuthorizationsToolStripMenuItem, Me.DefaultsToolStripMenuItem, Me.StoreSettingsAddtlToolStripMenuItem, Me.StoreSettingsAdvancedToolStripMenuItem, Me.mnuStoreToSites, Me.mnuPOSStoresToSites})
		Me.StroesToolStripMenuItem.Name = "StroesToolStripMenuItem"
		Me.StroesToolStripMenuItem.Size = New System.Drawing.Size(147, 20)
		Me.StroesToolStripMenuItem.Text = "Web Interface / Channel"
		Me.ClearAuthorizationsToolStripMenuItem.Name = "ClearAuthorizationsToolStripMenuItem"
		Me.ClearAuthorizationsToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
		Me.ClearAuthorizationsToolStripMenuItem.Text = "Clear Authorizations"
		Me.DefaultsToolStripMenuItem.Name = "DefaultsToolStripMenuItem"
		Me.DefaultsToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
		Me.DefaultsToolStripMenuItem.Text = "Defaults"
		Me.StoreSettingsAddtlToolStripMenuItem.Name = "StoreSettingsAddtlToolStripMenuItem"
		Me.StoreSettingsAddtlToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
		Me.StoreSettingsAddtlToolStripMenuItem.Text = "Interface Settings (Additional) - override QBPOS TransType"
		Me.StoreSettingsAdvancedToolStripMenuItem.Name = "StoreSettingsAdvancedToolStripMenuItem"
		Me.StoreSettingsAdvancedToolStripMenuItem.Size = New System.Drawing.Size(380, 22)
		Me.StoreSettingsAdvancedToolStripMenuItem.Text = "Interface Settings (Advanced)"
		Me.mnuStoreToSites.Name = "mnuStoreToSites"
		Me.mnuStoreToSites.Size = New System.Drawing.Size(380, 22)
		Me.mnuStoreToSites.Text = "Centers to POS Stores"
		Me.mnuStoreToSites.ToolTipText = "Centers to QBPOS Stores (Platinum Edition or Better) (For Testing Only)"
		Me.mnuStoreToSites.Visible = False
		Me.mnuPOSStoresToSites.Name = "mnuPOSStoresToSites"
		Me.mnuPOSStoresToSites.Size = New System.Drawing.Size(380, 22)
		Me.mnuPOSStoresToSites.Text = "POS Stores to Sites"
		Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.GetIPToolStripMenuItem2, Me.ListIdLookupsToolStripMenuItem1})
		Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
		Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
		Me.ToolsToolStripMenuItem.Text = "Tools"
		Me.GetIPToolStripMenuItem2.Name = "GetIPToolStripMenuItem2"
		Me.GetIPToolStripMenuItem2.Size = New System.Drawing.Size(150, 22)
		Me.GetIPToolStripMenuItem2.Text = "Get IP#"
		Me.ListIdLookupsToolStripMenuItem1.Name = "ListIdLookupsToolStripMenuItem1"
		Me.ListIdLookupsToolStripMenuItem1.Size = New System.Drawing.Size(150, 22)
		Me.ListIdLookupsToolStripMenuItem1.Text = "ListId Lookups"
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me.mnuAbout, Me.CheckForUpdatesToolStripMenuItem, Me.mnuRegister, Me.ToolStripSeparator3, Me.SeeAddendumsToolStripMenuItem, Me.mnuHelpSeeLog, Me.mnuHelpSeeLogExcel, Me.mnuSeeResults, Me.ToolStripSeparator1, Me.SupportToolStripMenuItem, Me.mnuSeeDoc, Me.mnuSeeReadMe, Me.SeeReleaseNotesFromOurWebSiteToolStripMenuItem, Me.mnuSeeReleaseNotes, Me.GetIPToolStripMenuItem, Me.ToolStripSeparator2, Me.PayForToolStripMenuItem, Me.ToolStripSeparator11, Me.TroubleShootingToolStripMenuItem})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "&Help"
		Me.mnuAbout.Name = "mnuAbout"
		Me.mnuAbout.Size = New System.Drawing.Size(269, 22)
		Me.mnuAbout.Text = "&About"
		Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
		Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
		Me.mnuRegister.Name = "mnuRegister"
		Me.mnuRegister.Size = New System.Drawing.Size(269, 22)
		Me.mnuRegister.Text = "Activate"
		Me.mnuRegister.ToolTipText = "Check for Updates on our web site\(For Testing Only)"
		Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
		Me.ToolStripSeparator3.Size = New System.Drawing.Size(266, 6)
		Me.mnuHelpSeeLog.Name = "mnuHelpSeeLog"
		Me.mnuHelpSeeLog.Size = New System.Drawing.Size(269, 22)
		Me.mnuHelpSeeLog.Text = "See Log"
		Me.mnuHelpSeeLogExcel.Name = "mnuHelpSeeLogExcel"
		Me.mnuHelpSeeLogExcel.Size = New System.Drawing.Size(269, 22)
		Me.mnuHelpSeeLogExcel.Text = "See Log via Excel"
		Me.mnuSeeResults.Name = "mnuSeeResults"
		Me.mnuSeeResults.Size = New System.Drawing.Size(269, 22)
		Me.mnuSeeResults.Text = "See Results"
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(266, 6)
		Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
		Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.SupportToolStripMenuItem.Text = "Support"
		Me.mnuSeeDoc.Name = "mnuSeeDoc"
		Me.mnuSeeDoc.Size = New System.Drawing.Size(269, 22)
		Me.mnuSeeDoc.Text = "See Doc (Operations.pdf)"
		Me.mnuSeeReadMe.Name = "mnuSeeReadMe"
		Me.mnuSeeReadMe.Size = New System.Drawing.Size(269, 22)
		Me.mnuSeeReadMe.Text = "See ReadMe.pdf"
		Me.SeeReleaseNotesFromOurWebSiteToolStripMenuItem.Name = "SeeReleaseNotesFromOurWebSiteToolStripMenuItem"
		Me.SeeReleaseNotesFromOurWebSiteToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.SeeReleaseNotesFromOurWebSiteToolStripMenuItem.Text = "See Release Notes from our Web Site"
		Me.mnuSeeReleaseNotes.Name = "mnuSeeReleaseNotes"
		Me.mnuSeeReleaseNotes.Size = New System.Drawing.Size(269, 22)
		Me.mnuSeeReleaseNotes.Text = "See Release Notes on your Computer"
		Me.GetIPToolStripMenuItem.Name = "GetIPToolStripMenuItem"
		Me.GetIPToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.GetIPToolStripMenuItem.Text = "Get IP#"
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(266, 6)
		Me.PayForToolStripMenuItem.Name = "PayForToolStripMenuItem"
		Me.PayForToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.PayForToolStripMenuItem.Text = "Pay For Renewal"
		Me.ToolStripSeparator11.Name = "ToolStripSeparator11"
		Me.ToolStripSeparator11.Size = New System.Drawing.Size(266, 6)
		Me.TroubleShootingToolStripMenuItem.Name = "TroubleShootingToolStripMenuItem"
		Me.TroubleShootingToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.TroubleShootingToolStripMenuItem.Text = "TroubleShooting"
		Me.mnuView.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem(){Me._mnuViews_0, Me._mnuViews_1, Me._mnuViews_2, Me._mnuViews_3, Me._mnuViews_4, Me._mnuViews_5, Me._mnuViews_6, Me._mnuViews_7, Me._mnuViews_8, Me._mnuViews_9, Me._mnuViews_10, Me._mnuViews_11, Me._mnuViews_12})
		Me.mnuView.Name = "mnuView"
		Me.mnuView.Size = New System.Drawing.Size(44, 20)
		Me.mnuView.Text = "View"
		Me.mnuView.Visible = False
		Me.Label25.AutoSize = True
		Me.Label25.Location = New System.Drawing.Point(867, 35)
		Me.Label25.Name = "Label25"
		Me.Label25.Size = New System.Drawing.Size(89, 14)
		Me.Label25.TabIndex = 223
		Me.Label25.Text = "Current Interface"
		Me.lblWorkingFolder.AutoSize = True
		Me.lblWorkingFolder.BackColor = System.Drawing.SystemColors.Control
		Me.lblWorkingFolder.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblWorkingFolder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblWorkingFolder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWorkingFolder.Location = New System.Drawing.Point(12, 719)
		Me.lblWorkingFolder.Name = "lblWorkingFolder"
		Me.lblWorkingFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblWorkingFolder.Size = New System.Drawing.Size(216, 14)
		Me.lblWorkingFolder.TabIndex = 225
		Me.lblWorkingFolder.Text = "Double Click here to explore Working Folder"
		Me.NotifyIcon1.BalloonTipText = "LorveTor's VelmeLor tip"
		Me.NotifyIcon1.BalloonTipTitle = "LorveTor's VelmeLor title"
		Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
		Me.NotifyIcon1.Text = "LorveTor's VelmeLor"
		Me.mnuToolsSetup.Name = "mnuToolsSetup"
		Me.mnuToolsSetup.Size = New System.Drawing.Size(197, 22)
		Me.mnuToolsSetup.Text = "Setup For Current Store"
		Me.ResetControlsToolStripMenuItem.Name = "ResetControlsToolStripMenuItem"
		Me.ResetControlsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
		Me.ResetControlsToolStripMenuItem.Text = "Reset Controls"
		Me.GetIPToolStripMenuItem1.Name = "GetIPToolStripMenuItem1"
		Me.GetIPToolStripMenuItem1.Size = New System.Drawing.Size(197, 22)
		Me.GetIPToolStripMenuItem1.Text = "Get IP#"
		Me.ListIdLookupsToolStripMenuItem.Name = "ListIdLookupsToolStripMenuItem"
		Me.ListIdLookupsToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
		Me.ListIdLookupsToolStripMenuItem.Text = "ListId Lookups"
		Me.SeeAddendumsToolStripMenuItem.Name = "SeeAddendumsToolStripMenuItem"
		Me.SeeAddendumsToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
		Me.SeeAddendumsToolStripMenuItem.Text = "See Addendums"
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(1008, 770)
		Me.Controls.Add(Me.PB)
		Me.Controls.Add(Me.lblWorkingFolder)
		Me.Controls.Add(Me.cmdTest)
		Me.Controls.Add(Me.Label25)
		Me.Controls.Add(Me.cmdStore2CA)
		Me.Controls.Add(Me.cmdStop)
		Me.Controls.Add(Me.filFind)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cmdSaveSettings)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdDownloadItems)
		Me.Controls.Add(Me.cmdUpload)
		Me.Controls.Add(Me.cmdQuit)
		Me.Controls.Add(Me.cmdGo)
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.lblCopyRight)
		Me.Controls.Add(Me.cmdDownload)
		Me.Controls.Add(Me.cboStoreCurrent)
		Me.Controls.Add(Me.MainMenu1)
		Me.Controls.Add(Me.cmdAllDownloads)
		Me.Controls.Add(Me.lblCurrentStore)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 57)
		Me.Name = "frmMain"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "VelmeLor by LorveTor"
		Me.fraNextNumber.ResumeLayout(False)
		Me.fraNextNumber.PerformLayout()
		Me.fraImportAs.ResumeLayout(False)
		Me.fraImportAs.PerformLayout()
		Me.frame.ResumeLayout(False)
		Me.frame.PerformLayout()
		Me.fraItems.ResumeLayout(False)
		Me.fraItems.PerformLayout()
		Me.fraShipMethod.ResumeLayout(False)
		Me.fraShipMethod.PerformLayout()
		Me._Frame6_1.ResumeLayout(False)
		Me._Frame6_0.ResumeLayout(False)
		Me._fraBase_4.ResumeLayout(False)
		Me._fraBase_4.PerformLayout()
		Me._Frame8_1.ResumeLayout(False)
		Me._Frame8_1.PerformLayout()
		Me._fraOrderStatus_0.ResumeLayout(False)
		Me._fraOrderStatus_0.PerformLayout()
		Me._Frame2_1.ResumeLayout(False)
		Me._Frame2_1.PerformLayout()
		Me._fraBase_5.ResumeLayout(False)
		Me._fraBase_5.PerformLayout()
		Me._fraOrderStatus_1.ResumeLayout(False)
		Me._fraOrderStatus_1.PerformLayout()
		Me._Frame2_0.ResumeLayout(False)
		Me._Frame2_0.PerformLayout()
		Me._Frame8_0.ResumeLayout(False)
		Me._Frame8_0.PerformLayout()
		Me._fraBase_6.ResumeLayout(False)
		Me._fraBase_6.PerformLayout()
		Me._fraOrderStatus_2.ResumeLayout(False)
		Me._fraOrderStatus_2.PerformLayout()
		Me._Frame8_2.ResumeLayout(False)
		Me._Frame8_2.PerformLayout()
		Me._Frame2_2.ResumeLayout(False)
		Me._Frame2_2.PerformLayout()
		Me._fraBase_7.ResumeLayout(False)
		Me._fraBase_7.PerformLayout()
		Me._fraOrderStatus_3.ResumeLayout(False)
		Me._fraOrderStatus_3.PerformLayout()
		Me._Frame8_3.ResumeLayout(False)
		Me._Frame8_3.PerformLayout()
		Me._Frame2_3.ResumeLayout(False)
		Me._Frame2_3.PerformLayout()
		Me._fraBase_8.ResumeLayout(False)
		Me._fraBase_8.PerformLayout()
		Me._fraOrderStatus_4.ResumeLayout(False)
		Me._fraOrderStatus_4.PerformLayout()
		Me._Frame8_4.ResumeLayout(False)
		Me._Frame8_4.PerformLayout()
		Me._Frame2_4.ResumeLayout(False)
		Me._Frame2_4.PerformLayout()
		Me._fraBase_9.ResumeLayout(False)
		Me._fraBase_9.PerformLayout()
		Me._fraOrderStatus_5.ResumeLayout(False)
		Me._fraOrderStatus_5.PerformLayout()
		Me._Frame8_5.ResumeLayout(False)
		Me._Frame8_5.PerformLayout()
		Me._Frame2_5.ResumeLayout(False)
		Me._Frame2_5.PerformLayout()
		Me.Frame11.ResumeLayout(False)
		Me.grpSalesReceiptSubType.ResumeLayout(False)
		Me.grpSalesReceiptSubType.PerformLayout()
		Me.grpSalesOrderSubType.ResumeLayout(False)
		Me.GroupBox2.ResumeLayout(False)
		Me.GroupBox3.ResumeLayout(False)
		Me.grpCustomersNew.ResumeLayout(False)
		Me.GroupBox5.ResumeLayout(False)
		Me.GroupBox5.PerformLayout()
		Me.GroupBox6.ResumeLayout(False)
		Me.GroupBox6.PerformLayout()
		Me._fraOrderStatus_6.ResumeLayout(False)
		Me._fraOrderStatus_6.PerformLayout()
		Me.GroupBox7.ResumeLayout(False)
		Me.GroupBox7.PerformLayout()
		Me.GroupBox8.ResumeLayout(False)
		Me.GroupBox8.PerformLayout()
		Me.GroupBox9.ResumeLayout(False)
		Me.GroupBox9.PerformLayout()
		Me._fraOrderStatus_7.ResumeLayout(False)
		Me._fraOrderStatus_7.PerformLayout()
		Me.GroupBox11.ResumeLayout(False)
		Me.GroupBox11.PerformLayout()
		Me._Frame3_1.ResumeLayout(False)
		Me.grpAutoNotInBalCorrect.ResumeLayout(False)
		Me.grpAutoNotInBalCorrect.PerformLayout()
		Me.fraReplace.ResumeLayout(False)
		Me.fraReplace.PerformLayout()
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._fraBase_0.ResumeLayout(False)
		Me._fraBase_0.PerformLayout()
		Me.fraStatus.ResumeLayout(False)
		Me.fraStatus.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._fraBase_1.ResumeLayout(False)
		Me.grpItemNamesLookup.ResumeLayout(False)
		Me.grpItemNamesLookup.PerformLayout()
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame1_1.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._fraBase_2.ResumeLayout(False)
		Me._fraBase_2.PerformLayout()
		Me.fraMoreSettings.ResumeLayout(False)
		Me.fraMoreSettings.PerformLayout()
		Me._SSTab1_TabPageAdvanced.ResumeLayout(False)
		Me._fraBase_3.ResumeLayout(False)
		Me.fraPro.ResumeLayout(False)
		Me.fraPro.PerformLayout()
		Me.fraOrderNumber.ResumeLayout(False)
		Me.fraOrderNumber.PerformLayout()
		Me.TabStore1.ResumeLayout(False)
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me._grpFTPSettings_0.ResumeLayout(False)
		Me._grpFTPSettings_0.PerformLayout()
		Me.TabStore2.ResumeLayout(False)
		Me.TabControl2.ResumeLayout(False)
		Me.TabPage3.ResumeLayout(False)
		Me.TabPage4.ResumeLayout(False)
		Me._grpFTPSettings_1.ResumeLayout(False)
		Me._grpFTPSettings_1.PerformLayout()
		Me.TabStore3.ResumeLayout(False)
		Me.TabStore4.ResumeLayout(False)
		Me.TabStore5.ResumeLayout(False)
		Me.TabStore6.ResumeLayout(False)
		Me.TabStore7.ResumeLayout(False)
		Me.TabStore8.ResumeLayout(False)
		Me.TabControl.ResumeLayout(False)
		Me._fraBase_11.ResumeLayout(False)
		Me._fraBase_11.PerformLayout()
		Me.grpPOSNameLookups.ResumeLayout(False)
		Me.grpPOSNameLookups.PerformLayout()
		Me.GroupBox4.ResumeLayout(False)
		Me.GroupBox4.PerformLayout()
		Me.TabInternal.ResumeLayout(False)
		Me._fraBase_12.ResumeLayout(False)
		Me._fraBase_12.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		CType(Me.mnuViews, System.ComponentModel.ISupportInitialize).EndInit()
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
