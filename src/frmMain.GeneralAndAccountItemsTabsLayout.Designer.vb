Partial Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart15()
		Label63.Text = "Difference - create LINE ITEM for item # below (If below is blank adjust tender)." 
		ToolTip1.SetToolTip(Label63, "If the out of balance amount is less then this use the Overages item.  Use these items for the difference. - Gold Edition or Better") 
		Label107.AutoSize = True
		Label107.Location = New System.Drawing.Point(318, 85)
		Label107.Name = "Label107"
		Label107.Size = New System.Drawing.Size(118, 14)
		Label107.TabIndex = 473
		Label107.Text = "Shortage Discount Item"
		ToolTip1.SetToolTip(Label107, "If the out of balance amount is less then this use the Overages item.  Use these items for the difference. - Gold Edition or Better")
		Label107.Visible = False
		grpAutoNotInBalCorrect.Controls.Add(chkNotInBalActive)
		grpAutoNotInBalCorrect.Controls.Add(Label107)
		grpAutoNotInBalCorrect.Controls.Add(txtNotInBalanceAutoAdjustMax)
		grpAutoNotInBalCorrect.Controls.Add(Label63)
		grpAutoNotInBalCorrect.Controls.Add(chkShortageIsShipping)
		grpAutoNotInBalCorrect.Controls.Add(Label92)
		grpAutoNotInBalCorrect.Controls.Add(cboItemOverage)
		grpAutoNotInBalCorrect.Controls.Add(cboItemShortage)
		grpAutoNotInBalCorrect.Location = New System.Drawing.Point(1, 210)
		grpAutoNotInBalCorrect.Name = "grpAutoNotInBalCorrect"
		grpAutoNotInBalCorrect.Size = New System.Drawing.Size(798, 144)
		grpAutoNotInBalCorrect.TabIndex = 473
		grpAutoNotInBalCorrect.TabStop = False
		grpAutoNotInBalCorrect.Tag = ""
		grpAutoNotInBalCorrect.Text = "Auto Not in Balance Correction"
		ToolTip1.SetToolTip(grpAutoNotInBalCorrect, "Check to have Auto Correct for not in balance make active")
		chkNotInBalActive.AutoSize = True
		chkNotInBalActive.BackColor = System.Drawing.SystemColors.Control
		chkNotInBalActive.Checked = True
		chkNotInBalActive.CheckState = System.Windows.Forms.CheckState.Checked
		chkNotInBalActive.Cursor = System.Windows.Forms.Cursors.Default
		chkNotInBalActive.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkNotInBalActive.ForeColor = System.Drawing.SystemColors.ControlText
		chkNotInBalActive.Location = New System.Drawing.Point(11, 25)
		chkNotInBalActive.Name = "chkNotInBalActive"
		chkNotInBalActive.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkNotInBalActive.Size = New System.Drawing.Size(57, 18)
		chkNotInBalActive.TabIndex = 474
		chkNotInBalActive.Tag = "chkNotInBalActive"
		chkNotInBalActive.Text = "Active"
		ToolTip1.SetToolTip(chkNotInBalActive, "Check to Active this function")
		chkNotInBalActive.UseVisualStyleBackColor = False
		fraReplace.BackColor = System.Drawing.SystemColors.Control
		fraReplace.Controls.Add(Label77)
		fraReplace.Controls.Add(cmdSeeAllRepFiles)
		fraReplace.Controls.Add(chkReplaceCashier)
		fraReplace.Controls.Add(chkReplaceTransType)
		fraReplace.Controls.Add(chkReplaceStoreNo)
		fraReplace.Controls.Add(chkReplaceAttribute)
		fraReplace.Controls.Add(chkReplaceSize)
		fraReplace.Controls.Add(chkReplaceItemOptions)
		fraReplace.Controls.Add(chkReplaceClass)
		fraReplace.Controls.Add(chkReplaceCustType)
		fraReplace.Controls.Add(chkReplaceTerms)
		fraReplace.Controls.Add(chkReplaceOrderStatus)
		fraReplace.Controls.Add(chkReplaceCountries)
		fraReplace.Controls.Add(chkReplaceShipMethod)
		fraReplace.Controls.Add(chkReplaceAssociate)
		fraReplace.Controls.Add(chkReplaceItems)
		fraReplace.Controls.Add(chkReplaceTax)
		fraReplace.Controls.Add(chkReplacePayMethod)
		fraReplace.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		fraReplace.ForeColor = System.Drawing.SystemColors.ControlText
		fraReplace.Location = New System.Drawing.Point(430, 16)
		fraReplace.Name = "fraReplace"
		fraReplace.RightToLeft = System.Windows.Forms.RightToLeft.No
		fraReplace.Size = New System.Drawing.Size(384, 434)
		fraReplace.TabIndex = 142
		fraReplace.TabStop = False
		fraReplace.Text = "Lookup and Replacements of these lists from Interface to QBPOS"
		optQBPOSNamePhoneAny.AutoSize = True
		optQBPOSNamePhoneAny.Checked = True
		optQBPOSNamePhoneAny.Location = New System.Drawing.Point(10, 121)
		optQBPOSNamePhoneAny.Name = "optQBPOSNamePhoneAny"
		optQBPOSNamePhoneAny.Size = New System.Drawing.Size(87, 18)
		optQBPOSNamePhoneAny.TabIndex = 16
		optQBPOSNamePhoneAny.TabStop = True
		optQBPOSNamePhoneAny.Tag = "optQBPOSNamePhoneAny"
		optQBPOSNamePhoneAny.Text = "Any Phone #"
		optQBPOSNamePhoneAny.UseVisualStyleBackColor = True
		Label58.BackColor = System.Drawing.SystemColors.Control
		Label58.Cursor = System.Windows.Forms.Cursors.Default
		Label58.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label58.ForeColor = System.Drawing.SystemColors.ControlText
		Label58.Location = New System.Drawing.Point(560, 505)
		Label58.Name = "Label58"
		Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label58.Size = New System.Drawing.Size(73, 25)
		Label58.TabIndex = 107
		Label58.Text = "Transaction AR Account"
		Label58.Visible = False
		cmdStop.BackColor = System.Drawing.Color.Red
		cmdStop.Cursor = System.Windows.Forms.Cursors.Default
		cmdStop.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
		cmdStop.Location = New System.Drawing.Point(890, 542)
		cmdStop.Name = "cmdStop"
		cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdStop.Size = New System.Drawing.Size(106, 37)
		cmdStop.TabIndex = 8
		cmdStop.Text = "Stop Import"
		cmdStop.UseVisualStyleBackColor = False
		Timer1.Interval = 31999
		filFind.BackColor = System.Drawing.SystemColors.Window
		filFind.Cursor = System.Windows.Forms.Cursors.Default
		filFind.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		filFind.ForeColor = System.Drawing.SystemColors.WindowText
		filFind.FormattingEnabled = True
		filFind.Location = New System.Drawing.Point(958, 611)
		filFind.Name = "filFind"
		filFind.Pattern = "*.*"
		filFind.Size = New System.Drawing.Size(25, 32)
		filFind.TabIndex = 7
		filFind.Visible = False
		SSTab1.Controls.Add(_SSTab1_TabPage0)
		SSTab1.Controls.Add(_SSTab1_TabPage1)
		SSTab1.Controls.Add(_SSTab1_TabPage2)
		SSTab1.Controls.Add(_SSTab1_TabPageAdvanced)
		SSTab1.Controls.Add(TabStore1)
		SSTab1.Controls.Add(TabStore2)
		SSTab1.Controls.Add(TabStore3)
		SSTab1.Controls.Add(TabStore4)
		SSTab1.Controls.Add(TabStore5)
		SSTab1.Controls.Add(TabStore6)
		SSTab1.Controls.Add(TabStore7)
		SSTab1.Controls.Add(TabStore8)
		SSTab1.Controls.Add(TabStore9)
		SSTab1.Controls.Add(TabStore10)
		SSTab1.Controls.Add(TabStore11)
		SSTab1.Controls.Add(TabStore12)
		SSTab1.Controls.Add(TabStore13)
		SSTab1.Controls.Add(TabStore14)
		SSTab1.Controls.Add(TabStore15)
		SSTab1.Controls.Add(TabStore16)
		SSTab1.Controls.Add(TabStore17)
		SSTab1.Controls.Add(TabStore18)
		SSTab1.Controls.Add(TabStore19)
		SSTab1.Controls.Add(TabStore20)
		SSTab1.Controls.Add(TabPage14)
		SSTab1.Controls.Add(TabControl)
		SSTab1.Controls.Add(TabInternal)
		SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		SSTab1.Location = New System.Drawing.Point(9, 29)
		SSTab1.Name = "SSTab1"
		SSTab1.SelectedIndex = 4
		SSTab1.ShowToolTips = True
		SSTab1.Size = New System.Drawing.Size(867, 625)
		SSTab1.TabIndex = 6
		_SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		_SSTab1_TabPage0.Controls.Add(_fraBase_0)
		_SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		_SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		_SSTab1_TabPage0.Size = New System.Drawing.Size(859, 599)
		_SSTab1_TabPage0.TabIndex = 0
		_SSTab1_TabPage0.Text = "General"
		_fraBase_0.BackColor = System.Drawing.SystemColors.Control
		_fraBase_0.Controls.Add(txtQBPOSImagePath)
		_fraBase_0.Controls.Add(Label115)
		_fraBase_0.Controls.Add(lblResumeOrder)
		_fraBase_0.Controls.Add(txtResumeOrder)
		_fraBase_0.Controls.Add(cmdRefresh)
		_fraBase_0.Controls.Add(lblResumeRecordNo)
		_fraBase_0.Controls.Add(chkSysTray)
		_fraBase_0.Controls.Add(lblLastOrderThisStore)
		_fraBase_0.Controls.Add(Label64)
		_fraBase_0.Controls.Add(txtQBPOSCompany)
		_fraBase_0.Controls.Add(cmdDetails)
		_fraBase_0.Controls.Add(cmdChangeQBPOS)
		_fraBase_0.Controls.Add(chkStepThru)
		_fraBase_0.Controls.Add(grpSalesOrderSubType)
		_fraBase_0.Controls.Add(grpSalesReceiptSubType)
		_fraBase_0.Controls.Add(chkQBPOSPractice)
		_fraBase_0.Controls.Add(fraStatus)
		_fraBase_0.Controls.Add(cmdShowStatus)
		_fraBase_0.Controls.Add(Label4)
		_fraBase_0.Controls.Add(cboQBPOSCompanies)
		_fraBase_0.Controls.Add(Label3)
		_fraBase_0.Controls.Add(cboServers)
		_fraBase_0.Controls.Add(fraImportAs)
		_fraBase_0.Controls.Add(_Frame3_1)
		_fraBase_0.Controls.Add(cmdMergeDownloadedFiles)
		_fraBase_0.Controls.Add(filXLS)
		_fraBase_0.Controls.Add(txtPattern)
		_fraBase_0.Controls.Add(cmdBrowse)
		_fraBase_0.Controls.Add(chkRememberStore)
		_fraBase_0.Controls.Add(txtResumeRecNo)
		_fraBase_0.Controls.Add(lblFilePattern)
		_fraBase_0.Controls.Add(lblPath)
		_fraBase_0.Controls.Add(_lbl_38)
		_fraBase_0.Controls.Add(_lbl2_1)
		_fraBase_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		_fraBase_0.Location = New System.Drawing.Point(3, 3)
		_fraBase_0.Name = "_fraBase_0"
		_fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraBase_0.Size = New System.Drawing.Size(839, 589)
		_fraBase_0.TabIndex = 194
		_fraBase_0.TabStop = False
		txtQBPOSImagePath.Location = New System.Drawing.Point(7, 536)
		txtQBPOSImagePath.Name = "txtQBPOSImagePath"
		txtQBPOSImagePath.Size = New System.Drawing.Size(704, 20)
		txtQBPOSImagePath.TabIndex = 195
		txtQBPOSImagePath.Tag = "txtQBPOSImagePath"
		txtQBPOSImagePath.Text = "C:\Users\Public\Documents\Intuit\QuickBooks Desktop Point of Sale 18.0\Data\Sampl" &
    "e Company\Content\Images\"
		Label115.AutoSize = True
		Label115.Location = New System.Drawing.Point(8, 519)
		Label115.Name = "Label115"
		Label115.Size = New System.Drawing.Size(199, 14)
		Label115.TabIndex = 520
		Label115.Text = "QuickBooks Point Of Sale Images Folder"
		lblResumeRecordNo.AutoSize = True
		lblResumeRecordNo.BackColor = System.Drawing.SystemColors.Control
		lblResumeRecordNo.CausesValidation = False
		lblResumeRecordNo.Cursor = System.Windows.Forms.Cursors.Default
		lblResumeRecordNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblResumeRecordNo.ForeColor = System.Drawing.SystemColors.ControlText
		lblResumeRecordNo.Location = New System.Drawing.Point(275, 331)
		lblResumeRecordNo.Name = "lblResumeRecordNo"
		lblResumeRecordNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblResumeRecordNo.Size = New System.Drawing.Size(93, 14)
		lblResumeRecordNo.TabIndex = 516
		lblResumeRecordNo.Text = "Resume Record #"
		lblResumeRecordNo.Visible = False
		chkSysTray.AutoSize = True
		chkSysTray.BackColor = System.Drawing.SystemColors.Control
		chkSysTray.Cursor = System.Windows.Forms.Cursors.Default
		chkSysTray.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkSysTray.ForeColor = System.Drawing.SystemColors.ControlText
		chkSysTray.Location = New System.Drawing.Point(634, 489)
		chkSysTray.Name = "chkSysTray"
		chkSysTray.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkSysTray.Size = New System.Drawing.Size(100, 18)
		chkSysTray.TabIndex = 512
		chkSysTray.Tag = "chkSysTray"
		chkSysTray.Text = "Run in SysTray"
		chkSysTray.UseVisualStyleBackColor = False
		lblLastOrderThisStore.AutoSize = True
		lblLastOrderThisStore.Location = New System.Drawing.Point(552, 183)
		lblLastOrderThisStore.MinimumSize = New System.Drawing.Size(200, 0)
		lblLastOrderThisStore.Name = "lblLastOrderThisStore"
		lblLastOrderThisStore.Size = New System.Drawing.Size(200, 14)
		lblLastOrderThisStore.TabIndex = 515
		Label64.AutoSize = True
		Label64.Location = New System.Drawing.Point(17, 462)
		Label64.Name = "Label64"
		Label64.Size = New System.Drawing.Size(145, 14)
		Label64.TabIndex = 513
		Label64.Text = "QBPOS POS Company Name"
		txtQBPOSCompany.Location = New System.Drawing.Point(16, 476)
		txtQBPOSCompany.Name = "txtQBPOSCompany"
		txtQBPOSCompany.Size = New System.Drawing.Size(331, 20)
		txtQBPOSCompany.TabIndex = 512
		txtQBPOSCompany.Tag = "txtQBPOSCompany"
		cmdDetails.BackColor = System.Drawing.Color.PaleGreen
		cmdDetails.Location = New System.Drawing.Point(391, 139)
		cmdDetails.Name = "cmdDetails"
		cmdDetails.Size = New System.Drawing.Size(101, 40)
		cmdDetails.TabIndex = 16
		cmdDetails.Text = "See Import Details"
		cmdDetails.UseVisualStyleBackColor = False
		cmdChangeQBPOS.Location = New System.Drawing.Point(127, 414)
		cmdChangeQBPOS.Name = "cmdChangeQBPOS"
		cmdChangeQBPOS.Size = New System.Drawing.Size(128, 20)
		cmdChangeQBPOS.TabIndex = 511
		cmdChangeQBPOS.Text = "Change QBPOS Server"
		cmdChangeQBPOS.UseVisualStyleBackColor = True
		cmdChangeQBPOS.Visible = False
		chkStepThru.AutoSize = True
		chkStepThru.Location = New System.Drawing.Point(507, 147)
		chkStepThru.Name = "chkStepThru"
		chkStepThru.Size = New System.Drawing.Size(158, 32)
		chkStepThru.TabIndex = 510
		chkStepThru.Tag = "chkStepThru"
		chkStepThru.Text = "Step Through " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "1 Order at a time for testing"
		chkStepThru.UseVisualStyleBackColor = True
		fraStatus.BackColor = System.Drawing.SystemColors.Info
		fraStatus.Controls.Add(_lblStatus_1)
		fraStatus.Controls.Add(_lblstatusCon_1)
		fraStatus.Controls.Add(_lblStatus_2)
		fraStatus.Controls.Add(_lblStatus_10)
		fraStatus.Controls.Add(_lblStatus_3)
		fraStatus.Controls.Add(_lblStatus_0)
		fraStatus.Controls.Add(lblStatusActivity)
		fraStatus.Controls.Add(Label108)
		fraStatus.Controls.Add(_lblStatus_7)
		fraStatus.Controls.Add(Label28)
		fraStatus.Controls.Add(_lblStatus_6)
		fraStatus.Controls.Add(Label26)
		fraStatus.Controls.Add(_lblStatus_5)
		fraStatus.Controls.Add(_lblStatus_4)
		fraStatus.Controls.Add(_lblStatus_8)
		fraStatus.Controls.Add(_lblStatus_9)
		fraStatus.Controls.Add(Label24)
		fraStatus.Controls.Add(Label23)
		fraStatus.Controls.Add(Label22)
		fraStatus.Controls.Add(Label21)
		fraStatus.Controls.Add(Label20)
		fraStatus.Controls.Add(Label18)
		fraStatus.Controls.Add(Label17)
		fraStatus.Controls.Add(Label16)
		fraStatus.Location = New System.Drawing.Point(15, 51)
		fraStatus.Name = "fraStatus"
		fraStatus.Size = New System.Drawing.Size(363, 234)
		fraStatus.TabIndex = 507
		fraStatus.TabStop = False
		fraStatus.Text = "Current Download/Import Status"
		_lblStatus_1.BackColor = System.Drawing.SystemColors.Info
		_lblStatus_1.Cursor = System.Windows.Forms.Cursors.Default
		_lblStatus_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStatus_1.ForeColor = System.Drawing.Color.Blue
		_lblStatus_1.Location = New System.Drawing.Point(109, 142)
		_lblStatus_1.Name = "_lblStatus_1"
		_lblStatus_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStatus_1.Size = New System.Drawing.Size(49, 17)
		_lblStatus_1.TabIndex = 165
		_lblStatus_1.Text = "0"
		_lblstatusCon_1.BackColor = System.Drawing.SystemColors.Info
		_lblstatusCon_1.Cursor = System.Windows.Forms.Cursors.Default
		_lblstatusCon_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblstatusCon_1.ForeColor = System.Drawing.Color.Blue
		_lblstatusCon_1.Location = New System.Drawing.Point(-11, 142)
		_lblstatusCon_1.Name = "_lblstatusCon_1"
		_lblstatusCon_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblstatusCon_1.Size = New System.Drawing.Size(113, 17)
		_lblstatusCon_1.TabIndex = 164
		_lblstatusCon_1.Text = "Transactions Imported:"
		_lblstatusCon_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_2.BackColor = System.Drawing.SystemColors.Info
		_lblStatus_2.Cursor = System.Windows.Forms.Cursors.Default
		_lblStatus_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStatus_2.ForeColor = System.Drawing.Color.Blue
		_lblStatus_2.Location = New System.Drawing.Point(109, 155)
		_lblStatus_2.Name = "_lblStatus_2"
		_lblStatus_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStatus_2.Size = New System.Drawing.Size(49, 17)
		_lblStatus_2.TabIndex = 163
		_lblStatus_2.Text = "0"
		_lblStatus_10.BackColor = System.Drawing.SystemColors.Info
		_lblStatus_10.Cursor = System.Windows.Forms.Cursors.Default
		_lblStatus_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStatus_10.ForeColor = System.Drawing.Color.Blue
		_lblStatus_10.Location = New System.Drawing.Point(109, 104)
		_lblStatus_10.Name = "_lblStatus_10"
		_lblStatus_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStatus_10.Size = New System.Drawing.Size(49, 17)
		_lblStatus_10.TabIndex = 162
		_lblStatus_10.Text = "0"
		_lblStatus_3.BackColor = System.Drawing.SystemColors.Info
		_lblStatus_3.Cursor = System.Windows.Forms.Cursors.Default
		_lblStatus_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStatus_3.ForeColor = System.Drawing.Color.Blue
		_lblStatus_3.Location = New System.Drawing.Point(109, 130)
		_lblStatus_3.Name = "_lblStatus_3"
		_lblStatus_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStatus_3.Size = New System.Drawing.Size(49, 17)
		_lblStatus_3.TabIndex = 161
		_lblStatus_3.Text = "0"
		_lblStatus_0.BackColor = System.Drawing.SystemColors.Info
		_lblStatus_0.Cursor = System.Windows.Forms.Cursors.Default
		_lblStatus_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStatus_0.ForeColor = System.Drawing.Color.Blue
		_lblStatus_0.Location = New System.Drawing.Point(109, 88)
		_lblStatus_0.Name = "_lblStatus_0"
		_lblStatus_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStatus_0.Size = New System.Drawing.Size(49, 17)
		_lblStatus_0.TabIndex = 160
		_lblStatus_0.Text = "0"
		lblStatusActivity.AutoSize = True
		lblStatusActivity.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		lblStatusActivity.Location = New System.Drawing.Point(119, 34)
		lblStatusActivity.Name = "lblStatusActivity"
		lblStatusActivity.Size = New System.Drawing.Size(23, 14)
		lblStatusActivity.TabIndex = 22
		lblStatusActivity.Tag = ""
		lblStatusActivity.Text = "Idle"
		lblStatusActivity.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label108.AutoSize = True
		Label108.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label108.Location = New System.Drawing.Point(27, 34)
		Label108.Name = "Label108"
		Label108.Size = New System.Drawing.Size(81, 14)
		Label108.TabIndex = 21
		Label108.Text = "Current Activity"
		Label108.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_7.AutoSize = True
		_lblStatus_7.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_7.Location = New System.Drawing.Point(114, 203)
		_lblStatus_7.Name = "_lblStatus_7"
		_lblStatus_7.Size = New System.Drawing.Size(68, 14)
		_lblStatus_7.TabIndex = 20
		_lblStatus_7.Tag = ""
		_lblStatus_7.Text = "Last Order #"
		_lblStatus_7.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label28.AutoSize = True
		Label28.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label28.Location = New System.Drawing.Point(32, 203)
		Label28.Name = "Label28"
		Label28.Size = New System.Drawing.Size(71, 14)
		Label28.TabIndex = 19
		Label28.Text = "Last Order #:"
		Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_6.AutoSize = True
		_lblStatus_6.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_6.Location = New System.Drawing.Point(114, 183)
		_lblStatus_6.Name = "_lblStatus_6"
		_lblStatus_6.Size = New System.Drawing.Size(95, 14)
		_lblStatus_6.TabIndex = 18
		_lblStatus_6.Tag = ""
		_lblStatus_6.Text = "-- Next Poll Time --"
		_lblStatus_6.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label26.AutoSize = True
		Label26.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label26.Location = New System.Drawing.Point(27, 184)
		Label26.Name = "Label26"
		Label26.Size = New System.Drawing.Size(76, 14)
		Label26.TabIndex = 17
		Label26.Text = "Next Poll Time:"
		Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_5.AutoSize = True
		_lblStatus_5.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_5.Location = New System.Drawing.Point(114, 169)
		_lblStatus_5.Name = "_lblStatus_5"
		_lblStatus_5.Size = New System.Drawing.Size(86, 14)
		_lblStatus_5.TabIndex = 15
		_lblStatus_5.Tag = ""
		_lblStatus_5.Text = "--  Poll Interval --"
		_lblStatus_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_4.AutoSize = True
		_lblStatus_4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		_lblStatus_4.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_4.Location = New System.Drawing.Point(114, 70)
		_lblStatus_4.Name = "_lblStatus_4"
		_lblStatus_4.Size = New System.Drawing.Size(13, 14)
		_lblStatus_4.TabIndex = 10
		_lblStatus_4.Text = "0"
		_lblStatus_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_8.AutoSize = True
		_lblStatus_8.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_8.Location = New System.Drawing.Point(114, 56)
		_lblStatus_8.Name = "_lblStatus_8"
		_lblStatus_8.Size = New System.Drawing.Size(98, 14)
		_lblStatus_8.TabIndex = 9
		_lblStatus_8.Text = "--- File Name  ------"
		_lblStatus_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lblStatus_9.AllowDrop = True
		_lblStatus_9.AutoSize = True
		_lblStatus_9.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		_lblStatus_9.Location = New System.Drawing.Point(114, 16)
		_lblStatus_9.Name = "_lblStatus_9"
		_lblStatus_9.Size = New System.Drawing.Size(80, 14)
		_lblStatus_9.TabIndex = 8
		_lblStatus_9.Text = "--- Interface ---"
		_lblStatus_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label24.AutoSize = True
		Label24.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label24.Location = New System.Drawing.Point(39, 169)
		Label24.Name = "Label24"
		Label24.Size = New System.Drawing.Size(64, 14)
		Label24.TabIndex = 7
		Label24.Text = "Poll Interval:"
		Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label23.AutoSize = True
		Label23.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label23.Location = New System.Drawing.Point(63, 155)
		Label23.Name = "Label23"
		Label23.Size = New System.Drawing.Size(40, 14)
		Label23.TabIndex = 6
		Label23.Text = "Errors:"
		Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label22.AutoSize = True
		Label22.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label22.Location = New System.Drawing.Point(38, 122)
		Label22.Name = "Label22"
		Label22.Size = New System.Drawing.Size(69, 14)
		Label22.TabIndex = 5
		Label22.Text = "Items Added:"
		Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label21.AutoSize = True
		Label21.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label21.Location = New System.Drawing.Point(11, 108)
		Label21.Name = "Label21"
		Label21.Size = New System.Drawing.Size(96, 14)
		Label21.TabIndex = 4
		Label21.Text = "Customers Added:"
		Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label20.AutoSize = True
		Label20.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label20.Location = New System.Drawing.Point(16, 88)
		Label20.Name = "Label20"
		Label20.Size = New System.Drawing.Size(92, 14)
		Label20.TabIndex = 3
		Label20.Text = "Orders Received:"
		Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label18.AutoSize = True
		Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
		Label18.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label18.Location = New System.Drawing.Point(71, 69)
		Label18.Name = "Label18"
		Label18.Size = New System.Drawing.Size(39, 14)
		Label18.TabIndex = 2
		Label18.Text = "Sale$:"
		Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label17.AutoSize = True
		Label17.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label17.Location = New System.Drawing.Point(82, 55)
		Label17.Name = "Label17"
		Label17.Size = New System.Drawing.Size(26, 14)
		Label17.TabIndex = 1
		Label17.Text = "File:"
		Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
		Label16.AutoSize = True
		Label16.ImageAlign = System.Drawing.ContentAlignment.BottomRight
		Label16.Location = New System.Drawing.Point(57, 16)
		Label16.Name = "Label16"
		Label16.Size = New System.Drawing.Size(50, 14)
		Label16.TabIndex = 0
		Label16.Text = "Interface"
		Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
		cmdShowStatus.Location = New System.Drawing.Point(391, 76)
		cmdShowStatus.Name = "cmdShowStatus"
		cmdShowStatus.Size = New System.Drawing.Size(101, 64)
		cmdShowStatus.TabIndex = 505
		cmdShowStatus.Tag = ""
		cmdShowStatus.Text = "<==Show Files and hide status/download controls"
		cmdShowStatus.UseVisualStyleBackColor = True
		Label4.AutoSize = True
		Label4.Location = New System.Drawing.Point(261, 420)
		Label4.Name = "Label4"
		Label4.Size = New System.Drawing.Size(123, 14)
		Label4.TabIndex = 504
		Label4.Text = "QBPOS POS Companies"
		Label4.Visible = False
		cboQBPOSCompanies.FormattingEnabled = True
		cboQBPOSCompanies.Location = New System.Drawing.Point(264, 437)
		cboQBPOSCompanies.Name = "cboQBPOSCompanies"
		cboQBPOSCompanies.Size = New System.Drawing.Size(242, 22)
		cboQBPOSCompanies.TabIndex = 503
		cboQBPOSCompanies.Tag = "cboQBPOSCompanies"
		cboQBPOSCompanies.Visible = False
		Label3.AutoSize = True
		Label3.Location = New System.Drawing.Point(17, 420)
		Label3.Name = "Label3"
		Label3.Size = New System.Drawing.Size(105, 14)
		Label3.TabIndex = 502
		Label3.Text = "QBPOS POS Severs"
		cboServers.FormattingEnabled = True
		cboServers.Location = New System.Drawing.Point(16, 437)
		cboServers.Name = "cboServers"
		cboServers.Size = New System.Drawing.Size(242, 22)
		cboServers.TabIndex = 501
		cboServers.Tag = "cboServers"
		cmdMergeDownloadedFiles.BackColor = System.Drawing.SystemColors.Control
		cmdMergeDownloadedFiles.Cursor = System.Windows.Forms.Cursors.Default
		cmdMergeDownloadedFiles.Enabled = False
		cmdMergeDownloadedFiles.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdMergeDownloadedFiles.ForeColor = System.Drawing.SystemColors.ControlText
		cmdMergeDownloadedFiles.Location = New System.Drawing.Point(592, 80)
		cmdMergeDownloadedFiles.Name = "cmdMergeDownloadedFiles"
		cmdMergeDownloadedFiles.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdMergeDownloadedFiles.Size = New System.Drawing.Size(89, 29)
		cmdMergeDownloadedFiles.TabIndex = 203
		cmdMergeDownloadedFiles.Text = "Merge Downloaded Files"
		cmdMergeDownloadedFiles.UseVisualStyleBackColor = False
		filXLS.BackColor = System.Drawing.SystemColors.Window
		filXLS.Cursor = System.Windows.Forms.Cursors.Default
		filXLS.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		filXLS.ForeColor = System.Drawing.SystemColors.WindowText
		filXLS.FormattingEnabled = True
		filXLS.Location = New System.Drawing.Point(8, 48)
		filXLS.Name = "filXLS"
		filXLS.Pattern = "*.txt"
		filXLS.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
		filXLS.Size = New System.Drawing.Size(377, 242)
		filXLS.TabIndex = 202
		filXLS.Tag = "filXLS"
		filXLS.Visible = False
		cmdBrowse.BackColor = System.Drawing.SystemColors.Control
		cmdBrowse.Cursor = System.Windows.Forms.Cursors.Default
		cmdBrowse.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		cmdBrowse.ForeColor = System.Drawing.SystemColors.ControlText
		cmdBrowse.Location = New System.Drawing.Point(391, 45)
		cmdBrowse.Name = "cmdBrowse"
		cmdBrowse.RightToLeft = System.Windows.Forms.RightToLeft.No
		cmdBrowse.Size = New System.Drawing.Size(101, 25)
		cmdBrowse.TabIndex = 200
		cmdBrowse.Text = "...Browse"
		cmdBrowse.UseVisualStyleBackColor = False
		cmdBrowse.Visible = False
		lblFilePattern.AutoSize = True
		lblFilePattern.BackColor = System.Drawing.SystemColors.Control
		lblFilePattern.CausesValidation = False
		lblFilePattern.Cursor = System.Windows.Forms.Cursors.Default
		lblFilePattern.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblFilePattern.ForeColor = System.Drawing.SystemColors.ControlText
		lblFilePattern.Location = New System.Drawing.Point(6, 296)
		lblFilePattern.Name = "lblFilePattern"
		lblFilePattern.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblFilePattern.Size = New System.Drawing.Size(255, 14)
		lblFilePattern.TabIndex = 227
		lblFilePattern.Text = "File Pattern for above files if you are integrating file."
		lblFilePattern.Visible = False
		lblPath.BackColor = System.Drawing.SystemColors.Control
		lblPath.Cursor = System.Windows.Forms.Cursors.Default
		lblPath.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		lblPath.ForeColor = System.Drawing.SystemColors.ControlText
		lblPath.Location = New System.Drawing.Point(8, 27)
		lblPath.Name = "lblPath"
		lblPath.RightToLeft = System.Windows.Forms.RightToLeft.No
		lblPath.Size = New System.Drawing.Size(644, 22)
		lblPath.TabIndex = 226
		lblPath.Text = "File folder"
		_lbl_38.BackColor = System.Drawing.SystemColors.Control
		_lbl_38.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_38.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_38.Location = New System.Drawing.Point(417, 183)
		_lbl_38.Name = "_lbl_38"
		_lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_38.Size = New System.Drawing.Size(129, 18)
		_lbl_38.TabIndex = 224
		_lbl_38.Text = "Last Order ID this Store="
		_lbl2_1.BackColor = System.Drawing.SystemColors.Control
		_lbl2_1.Cursor = System.Windows.Forms.Cursors.Default
		_lbl2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl2_1.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl2_1.Location = New System.Drawing.Point(8, 16)
		_lbl2_1.Name = "_lbl2_1"
		_lbl2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl2_1.Size = New System.Drawing.Size(561, 17)
		_lbl2_1.TabIndex = 221
		_lbl2_1.Text = "Downloaded file from Cart.  If you are downloading seamlessly then click on down" &
    "load. Click here to unlock file list box."
		_SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		_SSTab1_TabPage1.Controls.Add(_fraBase_1)
		_SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		_SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		_SSTab1_TabPage1.Size = New System.Drawing.Size(859, 599)
		_SSTab1_TabPage1.TabIndex = 1
		_SSTab1_TabPage1.Text = "QBPOS Account and Items"
		_fraBase_1.BackColor = System.Drawing.SystemColors.Control
		_fraBase_1.Controls.Add(grpCustomersNew)
		_fraBase_1.Controls.Add(grpItemNamesLookup)
		_fraBase_1.Controls.Add(chkAddCust)
		_fraBase_1.Controls.Add(chkUpdateCust)
		_fraBase_1.Controls.Add(chkUpdateCustCC)
		_fraBase_1.Controls.Add(frame)
		_fraBase_1.Controls.Add(cboARAccnt)
		_fraBase_1.Controls.Add(_Frame1_1)
		_fraBase_1.Controls.Add(cboPaymentARAccnt)
		_fraBase_1.Controls.Add(cboPaymentItem)
		_fraBase_1.Controls.Add(_lbl_13)
		_fraBase_1.Controls.Add(cboAccntDepositTo)
		_fraBase_1.Controls.Add(fraItems)
		_fraBase_1.Controls.Add(_lbl_26)
		_fraBase_1.Controls.Add(Label58)
		_fraBase_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
		_fraBase_1.Location = New System.Drawing.Point(3, 3)
		_fraBase_1.Name = "_fraBase_1"
		_fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraBase_1.Size = New System.Drawing.Size(820, 545)
		_fraBase_1.TabIndex = 65
		_fraBase_1.TabStop = False
		grpItemNamesLookup.Controls.Add(cboSKUis)
		grpItemNamesLookup.Controls.Add(Label19)
		grpItemNamesLookup.Controls.Add(optItemNameLookupItemWebSKU)
		grpItemNamesLookup.Controls.Add(Label56)
		grpItemNamesLookup.Controls.Add(optItemNameLookupItemUPC)
		grpItemNamesLookup.Controls.Add(optItemNameLookupItemDesc2)
		grpItemNamesLookup.Controls.Add(optItemNameLookupItemDesc1)
		grpItemNamesLookup.Controls.Add(optItemNameLookupItemNo)
		grpItemNamesLookup.Controls.Add(optItemNameLookupALU)
		grpItemNamesLookup.Location = New System.Drawing.Point(400, 181)
		grpItemNamesLookup.Name = "grpItemNamesLookup"
		grpItemNamesLookup.Size = New System.Drawing.Size(355, 158)
		grpItemNamesLookup.TabIndex = 512
		grpItemNamesLookup.TabStop = False
		grpItemNamesLookup.Text = "Items are matched by"
		Label19.AutoSize = True
		Label19.BackColor = System.Drawing.SystemColors.Control
		Label19.Cursor = System.Windows.Forms.Cursors.Default
		Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Label19.Location = New System.Drawing.Point(18, 108)
		Label19.Name = "Label19"
		Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label19.Size = New System.Drawing.Size(163, 28)
		Label19.TabIndex = 90
		Label19.Text = "SKU is (for Inteface's uploading)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "this field in QBPOS"
		Label56.AutoSize = True
		Label56.BackColor = System.Drawing.SystemColors.Control
		Label56.Cursor = System.Windows.Forms.Cursors.Default
		Label56.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Label56.ForeColor = System.Drawing.SystemColors.ControlText
		Label56.Location = New System.Drawing.Point(33, 14)
		Label56.Name = "Label56"
		Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Label56.Size = New System.Drawing.Size(184, 14)
		Label56.TabIndex = 77
		Label56.Text = "Numerics                   Alpha-numerics"
		optItemNameLookupItemUPC.AutoSize = True
		optItemNameLookupItemUPC.Location = New System.Drawing.Point(16, 49)
		optItemNameLookupItemUPC.Name = "optItemNameLookupItemUPC"
		optItemNameLookupItemUPC.Size = New System.Drawing.Size(45, 18)
		optItemNameLookupItemUPC.TabIndex = 4
		optItemNameLookupItemUPC.Tag = "optItemNameLookupItemUPC"
		optItemNameLookupItemUPC.Text = "UPC"
		optItemNameLookupItemUPC.UseVisualStyleBackColor = True
		optItemNameLookupItemDesc2.AutoSize = True
		optItemNameLookupItemDesc2.Location = New System.Drawing.Point(167, 46)
		optItemNameLookupItemDesc2.Name = "optItemNameLookupItemDesc2"
		optItemNameLookupItemDesc2.Size = New System.Drawing.Size(179, 18)
		optItemNameLookupItemDesc2.TabIndex = 3
		optItemNameLookupItemDesc2.Tag = "optItemNameLookupItemDesc2"
		optItemNameLookupItemDesc2.Text = "Description2 (a.k.a. Description)"
		optItemNameLookupItemDesc2.UseVisualStyleBackColor = True
		optItemNameLookupItemDesc1.AutoSize = True
		optItemNameLookupItemDesc1.Location = New System.Drawing.Point(167, 29)
		optItemNameLookupItemDesc1.Name = "optItemNameLookupItemDesc1"
		optItemNameLookupItemDesc1.Size = New System.Drawing.Size(174, 18)
		optItemNameLookupItemDesc1.TabIndex = 2
		optItemNameLookupItemDesc1.Tag = "optItemNameLookupItemDesc1"
		optItemNameLookupItemDesc1.Text = "Description1 (a.k.a. Item Name)"
		optItemNameLookupItemDesc1.UseVisualStyleBackColor = True
		optItemNameLookupItemNo.AutoSize = True
		optItemNameLookupItemNo.Location = New System.Drawing.Point(16, 29)
		optItemNameLookupItemNo.Name = "optItemNameLookupItemNo"
		optItemNameLookupItemNo.Size = New System.Drawing.Size(62, 18)
		optItemNameLookupItemNo.TabIndex = 1
		optItemNameLookupItemNo.Tag = "optItemNameLookupItemNo"
		optItemNameLookupItemNo.Text = "Number"
		optItemNameLookupItemNo.UseVisualStyleBackColor = True
		optItemNameLookupALU.AutoSize = True
		optItemNameLookupALU.Checked = True
		optItemNameLookupALU.Location = New System.Drawing.Point(84, 29)
		optItemNameLookupALU.Name = "optItemNameLookupALU"
		optItemNameLookupALU.Size = New System.Drawing.Size(46, 18)
		optItemNameLookupALU.TabIndex = 0
		optItemNameLookupALU.TabStop = True
		optItemNameLookupALU.Tag = "optItemNameLookupALU"
		optItemNameLookupALU.Text = "ALU"
		optItemNameLookupALU.UseVisualStyleBackColor = True
		chkAddCust.BackColor = System.Drawing.SystemColors.Control
		chkAddCust.Checked = True
		chkAddCust.CheckState = System.Windows.Forms.CheckState.Checked
		chkAddCust.Cursor = System.Windows.Forms.Cursors.Default
		chkAddCust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkAddCust.ForeColor = System.Drawing.SystemColors.ControlText
		chkAddCust.Location = New System.Drawing.Point(408, 351)
		chkAddCust.Name = "chkAddCust"
		chkAddCust.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkAddCust.Size = New System.Drawing.Size(142, 20)
		chkAddCust.TabIndex = 132
		chkAddCust.Tag = "chkAddCust"
		chkAddCust.Text = "Add Cust If Not in QBPOS"
		chkAddCust.UseVisualStyleBackColor = False
		_Frame1_1.BackColor = System.Drawing.SystemColors.Control
		_Frame1_1.Controls.Add(cboRefundTenderType)
		_Frame1_1.Controls.Add(chkPaymentOverageIsIgnored)
		_Frame1_1.Controls.Add(chkPaymentShortageGoesToAccnt)
		_Frame1_1.Controls.Add(chkTendorForEachItem)
		_Frame1_1.Controls.Add(optTenderAccnt)
		_Frame1_1.Controls.Add(optTenderCash)
		_Frame1_1.Controls.Add(optTenderCheck)
		_Frame1_1.Controls.Add(txtTenderCreditCardType)
		_Frame1_1.Controls.Add(optTenderCreditCard)
		_Frame1_1.Controls.Add(chkAutoApply)
		_Frame1_1.Controls.Add(_lbl_9)
		_Frame1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		_Frame1_1.Location = New System.Drawing.Point(6, 16)
		_Frame1_1.Name = "_Frame1_1"
		_Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Frame1_1.Size = New System.Drawing.Size(377, 145)
		_Frame1_1.TabIndex = 82
		_Frame1_1.TabStop = False
		_Frame1_1.Text = "Payments"
		chkPaymentOverageIsIgnored.AutoSize = True
		chkPaymentOverageIsIgnored.Location = New System.Drawing.Point(15, 102)
		chkPaymentOverageIsIgnored.Name = "chkPaymentOverageIsIgnored"
		chkPaymentOverageIsIgnored.Size = New System.Drawing.Size(261, 18)
		chkPaymentOverageIsIgnored.TabIndex = 96
		chkPaymentOverageIsIgnored.Tag = "chkPaymentOverageIsIgnored"
		chkPaymentOverageIsIgnored.Text = "Ignore Over Payment - Message will be put in log"
		chkPaymentOverageIsIgnored.UseVisualStyleBackColor = True
		chkPaymentShortageGoesToAccnt.AutoSize = True
		chkPaymentShortageGoesToAccnt.Checked = True
		chkPaymentShortageGoesToAccnt.CheckState = System.Windows.Forms.CheckState.Checked
		chkPaymentShortageGoesToAccnt.Location = New System.Drawing.Point(15, 124)
		chkPaymentShortageGoesToAccnt.Name = "chkPaymentShortageGoesToAccnt"
		chkPaymentShortageGoesToAccnt.Size = New System.Drawing.Size(208, 18)
		chkPaymentShortageGoesToAccnt.TabIndex = 95
		chkPaymentShortageGoesToAccnt.Tag = "chkPaymentShortageGoesToAccnt"
		chkPaymentShortageGoesToAccnt.Text = "Shortage posted to customer account"
		chkPaymentShortageGoesToAccnt.UseVisualStyleBackColor = True
		chkTendorForEachItem.BackColor = System.Drawing.SystemColors.Control
		chkTendorForEachItem.Cursor = System.Windows.Forms.Cursors.Default
		chkTendorForEachItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkTendorForEachItem.ForeColor = System.Drawing.SystemColors.ControlText
		chkTendorForEachItem.Location = New System.Drawing.Point(227, 15)
		chkTendorForEachItem.Name = "chkTendorForEachItem"
		chkTendorForEachItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkTendorForEachItem.Size = New System.Drawing.Size(144, 24)
		chkTendorForEachItem.TabIndex = 94
		chkTendorForEachItem.Tag = "chkTendorForEachItem"
		chkTendorForEachItem.Text = "Tendor For Each Item"
		chkTendorForEachItem.UseVisualStyleBackColor = False
		optTenderAccnt.AutoSize = True
		optTenderAccnt.Location = New System.Drawing.Point(16, 75)
		optTenderAccnt.Name = "optTenderAccnt"
		optTenderAccnt.Size = New System.Drawing.Size(66, 18)
		optTenderAccnt.TabIndex = 93
		optTenderAccnt.Tag = "optTenderAccnt"
		optTenderAccnt.Text = "Account"
		optTenderAccnt.UseVisualStyleBackColor = True
		optTenderCash.AutoSize = True
		optTenderCash.Location = New System.Drawing.Point(16, 57)
		optTenderCash.Name = "optTenderCash"
		optTenderCash.Size = New System.Drawing.Size(50, 18)
		optTenderCash.TabIndex = 92
		optTenderCash.Tag = "optTenderCash"
		optTenderCash.Text = "Cash"
		optTenderCash.UseVisualStyleBackColor = True
		optTenderCheck.AutoSize = True
		optTenderCheck.Location = New System.Drawing.Point(16, 38)
		optTenderCheck.Name = "optTenderCheck"
		optTenderCheck.Size = New System.Drawing.Size(55, 18)
		optTenderCheck.TabIndex = 91
		optTenderCheck.Tag = "optTenderCheck"
		optTenderCheck.Text = "Check"
		optTenderCheck.UseVisualStyleBackColor = True
		txtTenderCreditCardType.Location = New System.Drawing.Point(114, 17)
		txtTenderCreditCardType.Name = "txtTenderCreditCardType"
		txtTenderCreditCardType.Size = New System.Drawing.Size(93, 20)
		txtTenderCreditCardType.TabIndex = 90
		txtTenderCreditCardType.Tag = "txtTenderCreditCardType"
		txtTenderCreditCardType.Text = "Visa"
		optTenderCreditCard.AutoSize = True
		optTenderCreditCard.Checked = True
		optTenderCreditCard.Location = New System.Drawing.Point(15, 18)
		optTenderCreditCard.Name = "optTenderCreditCard"
		optTenderCreditCard.Size = New System.Drawing.Size(79, 18)
		optTenderCreditCard.TabIndex = 89
		optTenderCreditCard.TabStop = True
		optTenderCreditCard.Tag = "optTenderCreditCard"
		optTenderCreditCard.Text = "Credit Card"
		optTenderCreditCard.UseVisualStyleBackColor = True
		chkAutoApply.BackColor = System.Drawing.SystemColors.Control
		chkAutoApply.Cursor = System.Windows.Forms.Cursors.Default
		chkAutoApply.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		chkAutoApply.ForeColor = System.Drawing.SystemColors.ControlText
		chkAutoApply.Location = New System.Drawing.Point(144, 88)
		chkAutoApply.Name = "chkAutoApply"
		chkAutoApply.RightToLeft = System.Windows.Forms.RightToLeft.No
		chkAutoApply.Size = New System.Drawing.Size(193, 17)
		chkAutoApply.TabIndex = 85
		chkAutoApply.Tag = "chkAutoApply"
		chkAutoApply.Text = "Auto Apply Payment (Invoices Only)"
		chkAutoApply.UseVisualStyleBackColor = False
		chkAutoApply.Visible = False
		_lbl_9.BackColor = System.Drawing.SystemColors.Control
		_lbl_9.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_9.Location = New System.Drawing.Point(254, 94)
		_lbl_9.Name = "_lbl_9"
		_lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_9.Size = New System.Drawing.Size(105, 17)
		_lbl_9.TabIndex = 88
		_lbl_9.Text = "Payment AR Accnt"
		_lbl_9.Visible = False
		_lbl_26.BackColor = System.Drawing.SystemColors.Control
		_lbl_26.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_26.Location = New System.Drawing.Point(413, 383)
		_lbl_26.Name = "_lbl_26"
		_lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_26.Size = New System.Drawing.Size(113, 17)
		_lbl_26.TabIndex = 106
		_lbl_26.Text = "All Items are sub to:"
		_lbl_26.Visible = False
		_SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
		_SSTab1_TabPage2.Controls.Add(_fraBase_2)
		_SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		_SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		_SSTab1_TabPage2.Size = New System.Drawing.Size(859, 599)
		_SSTab1_TabPage2.TabIndex = 2
		_SSTab1_TabPage2.Text = "QBPOS Additional Setting"
		_fraBase_2.BackColor = System.Drawing.SystemColors.Control
		_fraBase_2.Controls.Add(dtpForceTransDate)
		_fraBase_2.Controls.Add(txtSalesTaxRate)
		_fraBase_2.Controls.Add(Label2)
		_fraBase_2.Controls.Add(lstOptsAddtlSettings)
		_fraBase_2.Controls.Add(fraShipMethod)
	End Sub 
#End Region 
End Class
