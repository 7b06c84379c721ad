Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
			Me._fraBase_5.Controls.Add(_fraOrderStatus_1)
			Me._fraBase_5.Controls.Add(_cboClass_1)
			Me._fraBase_5.Controls.Add(_cboCustNoName_1)
			Me._fraBase_5.Controls.Add(_Frame2_0)
			Me._fraBase_5.Controls.Add(_txtBaseURL_1)
			Me._fraBase_5.Controls.Add(_cboCart_1)
			Me._fraBase_5.Controls.Add(_txtTrnsNoPrefix_1)
			Me._fraBase_5.Controls.Add(_txtAuthCode_1)
			Me._fraBase_5.Controls.Add(_txtCartPath_1)
			Me._fraBase_5.Controls.Add(_txtPW_1)
			Me._fraBase_5.Controls.Add(_txtCartID_1)
			Me._fraBase_5.Controls.Add(_Frame8_0)
			Me._fraBase_5.Controls.Add(_txtStoreName_1)
			Me._fraBase_5.Controls.Add(_chkUseItemCodeInCart4ShipItem_1)
			Me._fraBase_5.Controls.Add(_cboRep_1)
			Me._fraBase_5.Controls.Add(_chkUseShipAddrIfNoBill_1)
			Me._fraBase_5.Controls.Add(_chkUseShipIfNoBill_1)
			Me._fraBase_5.Controls.Add(_lblLastOrderDate_1)
			Me._fraBase_5.Controls.Add(_lblPickACart_1)
			Me._fraBase_5.Controls.Add(_lblLastOrder_1)
			Me._fraBase_5.Controls.Add(_lbl_5)
			Me._fraBase_5.Controls.Add(_Label19_1)
			Me._fraBase_5.Controls.Add(_lbl_3)
			_fraBase_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			_fraBase_5.ForeColor = System.Drawing.SystemColors.ControlText
			_fraBase_5.Location = New System.Drawing.Point(14, 6)
			_fraBase_5.Name = "_fraBase_5"
			_fraBase_5.RightToLeft = System.Windows.Forms.RightToLeft.No
			_fraBase_5.Size = New System.Drawing.Size(820, 536)
			_fraBase_5.TabIndex = 236
			_fraBase_5.TabStop = False
			ToolTip1.SetToolTip(Me._fraBase_5, "Set of this store (Cart)")
			Me._cboQBPOSStoreNo_1.FormattingEnabled = True
			Me._cboQBPOSStoreNo_1.Location = New System.Drawing.Point(726, 78)
			Me._cboQBPOSStoreNo_1.Name = "_cboQBPOSStoreNo_1"
			Me._cboQBPOSStoreNo_1.Size = New System.Drawing.Size(66, 22)
			Me._cboQBPOSStoreNo_1.TabIndex = 521
			Me._cboQBPOSStoreNo_1.Tag = "cboQBPOSStoreNo"
			ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_1, "The QBPOS Store Number (Platinum or Better)")
			Me._lblQBPOSStoreNo_1.AutoSize = True
			Me._lblQBPOSStoreNo_1.Location = New System.Drawing.Point(602, 85)
			Me._lblQBPOSStoreNo_1.Name = "_lblQBPOSStoreNo_1"
			Me._lblQBPOSStoreNo_1.Size = New System.Drawing.Size(118, 14)
			Me._lblQBPOSStoreNo_1.TabIndex = 520
			Me._lblQBPOSStoreNo_1.Text = "QBPOS Store Number="
			ToolTip1.SetToolTip(Me._lblQBPOSStoreNo_1, "The QBPOS Store Number (Platinum or Better)")
			Me._lblQBPOSStoreNo_1.Visible = False
			Me.Label73.AutoSize = True
			Me.Label73.Location = New System.Drawing.Point(666, 376)
			Me.Label73.Name = "Label73"
			Me.Label73.Size = New System.Drawing.Size(105, 14)
			Me.Label73.TabIndex = 519
			Me.Label73.Text = "Default / 1 Customer"
			Me.Label67.AutoSize = True
			Me.Label67.Location = New System.Drawing.Point(767, 16)
			Me.Label67.Name = "Label67"
			Me.Label67.Size = New System.Drawing.Size(36, 14)
			Me.Label67.TabIndex = 518
			Me.Label67.Text = "XRate"
			ToolTip1.SetToolTip(Me.Label67, "Foreign to Base")
			Me._txtCurrencyXRate_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
			Me._txtCurrencyXRate_1.Location = New System.Drawing.Point(739, 29)
			Me._txtCurrencyXRate_1.Name = "_txtCurrencyXRate_1"
			Me._txtCurrencyXRate_1.Size = New System.Drawing.Size(64, 20)
			Me._txtCurrencyXRate_1.TabIndex = 517
			Me._txtCurrencyXRate_1.Tag = "txtCurrencyXRate"
			ToolTip1.SetToolTip(Me._txtCurrencyXRate_1, "Exchange Rate (foreign to base)")
			Me.Label65.AutoSize = True
			Me.Label65.BackColor = System.Drawing.SystemColors.Control
			Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
			Me.Label65.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Label65.Location = New System.Drawing.Point(5, 15)
			Me.Label65.Name = "Label65"
			Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me.Label65.Size = New System.Drawing.Size(616, 14)
			Me.Label65.TabIndex = 516
			Me.Label65.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix         Shopping Cart or Source   Currency="
			Me._cboCurrency_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboCurrency_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboCurrency_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboCurrency_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboCurrency_1.Location = New System.Drawing.Point(616, 11)
			Me._cboCurrency_1.Name = "_cboCurrency_1"
			Me._cboCurrency_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboCurrency_1.Size = New System.Drawing.Size(127, 22)
			Me._cboCurrency_1.TabIndex = 515
			Me._cboCurrency_1.Tag = "cboCurrency"
			ToolTip1.SetToolTip(Me._cboCurrency_1, "Force the currency for all transactions and customers from this store (Gold Editi" & "on or Better)")
			Me.Label57.BackColor = System.Drawing.SystemColors.Control
			Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
			Me.Label57.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
			Me.Label57.Location = New System.Drawing.Point(354, 398)
			Me.Label57.Name = "Label57"
			Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me.Label57.Size = New System.Drawing.Size(305, 17)
			Me.Label57.TabIndex = 514
			Me.Label57.Text = "New Customer    Type"
			Me._cboCustomerType_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboCustomerType_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboCustomerType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboCustomerType_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboCustomerType_1.Location = New System.Drawing.Point(422, 412)
			Me._cboCustomerType_1.Name = "_cboCustomerType_1"
			Me._cboCustomerType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboCustomerType_1.Size = New System.Drawing.Size(121, 22)
			Me._cboCustomerType_1.TabIndex = 512
			Me._cboCustomerType_1.Tag = "cboCustomerType"
			Me._cboCustomerTerms_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboCustomerTerms_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboCustomerTerms_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboCustomerTerms_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboCustomerTerms_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboCustomerTerms_1.Location = New System.Drawing.Point(549, 412)
			Me._cboCustomerTerms_1.Name = "_cboCustomerTerms_1"
			Me._cboCustomerTerms_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboCustomerTerms_1.Size = New System.Drawing.Size(92, 22)
			Me._cboCustomerTerms_1.TabIndex = 513
			Me._cboCustomerTerms_1.Tag = "cboCustomerTerms"
			Me._cboCustomerTerms_1.Visible = False
			Me.Label31.AutoSize = True
			Me.Label31.Location = New System.Drawing.Point(663, 451)
			Me.Label31.Name = "Label31"
			Me.Label31.Size = New System.Drawing.Size(37, 14)
			Me.Label31.TabIndex = 469
			Me.Label31.Text = "Promo"
			Me.Label32.AutoSize = True
			Me.Label32.Location = New System.Drawing.Point(658, 423)
			Me.Label32.Name = "Label32"
			Me.Label32.Size = New System.Drawing.Size(44, 14)
			Me.Label32.TabIndex = 468
			Me.Label32.Text = "Cashier"
			Me.Label33.AutoSize = True
			Me.Label33.Location = New System.Drawing.Point(663, 400)
			Me.Label33.Name = "Label33"
			Me.Label33.Size = New System.Drawing.Size(39, 14)
			Me.Label33.TabIndex = 467
			Me.Label33.Text = "Assoc"
			Me._fraOrderStatus_1.BackColor = System.Drawing.SystemColors.Control
			Me._fraOrderStatus_1.Controls.Add(_txtOrderStatusCodesPending_1)
			Me._fraOrderStatus_1.Controls.Add(_chkStatusIgnoreIfBlank_1)
			Me._fraOrderStatus_1.Controls.Add(_txtOrderStatusCodesAccept_1)
			Me._fraOrderStatus_1.Controls.Add(_txtOrderStatusCodesIgnore_1)
			Me._fraOrderStatus_1.Controls.Add(_lbl_2)
			Me._fraOrderStatus_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraOrderStatus_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._fraOrderStatus_1.Location = New System.Drawing.Point(8, 144)
			Me._fraOrderStatus_1.Name = "_fraOrderStatus_1"
			Me._fraOrderStatus_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraOrderStatus_1.Size = New System.Drawing.Size(393, 137)
			Me._fraOrderStatus_1.TabIndex = 464
			Me._fraOrderStatus_1.TabStop = False
			Me._fraOrderStatus_1.Text = "Order Status Values / Codes Ignore - Accept"
			Me._txtOrderStatusCodesPending_1.AcceptsReturn = True
			Me._txtOrderStatusCodesPending_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtOrderStatusCodesPending_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtOrderStatusCodesPending_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtOrderStatusCodesPending_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtOrderStatusCodesPending_1.Location = New System.Drawing.Point(96, 88)
			Me._txtOrderStatusCodesPending_1.MaxLength = 0
			Me._txtOrderStatusCodesPending_1.Name = "_txtOrderStatusCodesPending_1"
			Me._txtOrderStatusCodesPending_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtOrderStatusCodesPending_1.Size = New System.Drawing.Size(281, 20)
			Me._txtOrderStatusCodesPending_1.TabIndex = 468
			Me._txtOrderStatusCodesPending_1.Tag = "txtOrderStatusCodesPending"
			ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_1, "Separate values by commas if found in the status code will mark the transaction as" & " pending")
			Me._chkStatusIgnoreIfBlank_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkStatusIgnoreIfBlank_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkStatusIgnoreIfBlank_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkStatusIgnoreIfBlank_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkStatusIgnoreIfBlank_1.Location = New System.Drawing.Point(96, 72)
			Me._chkStatusIgnoreIfBlank_1.Name = "_chkStatusIgnoreIfBlank_1"
			Me._chkStatusIgnoreIfBlank_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkStatusIgnoreIfBlank_1.Size = New System.Drawing.Size(290, 15)
			Me._chkStatusIgnoreIfBlank_1.TabIndex = 467
			Me._chkStatusIgnoreIfBlank_1.Tag = "chkStatusIgnoreIfBlank"
			Me._chkStatusIgnoreIfBlank_1.Text = "Ignore Transaction if code is blank or Cancelled"
			Me._chkStatusIgnoreIfBlank_1.UseVisualStyleBackColor = False
			Me._txtOrderStatusCodesAccept_1.AcceptsReturn = True
			Me._txtOrderStatusCodesAccept_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtOrderStatusCodesAccept_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtOrderStatusCodesAccept_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtOrderStatusCodesAccept_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtOrderStatusCodesAccept_1.Location = New System.Drawing.Point(96, 56)
			Me._txtOrderStatusCodesAccept_1.MaxLength = 0
			Me._txtOrderStatusCodesAccept_1.Name = "_txtOrderStatusCodesAccept_1"
			Me._txtOrderStatusCodesAccept_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtOrderStatusCodesAccept_1.Size = New System.Drawing.Size(281, 20)
			Me._txtOrderStatusCodesAccept_1.TabIndex = 466
			Me._txtOrderStatusCodesAccept_1.Tag = "txtOrderStatusCodesAccept"
			ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_1, "Separate each value by a comma")
			Me._txtOrderStatusCodesIgnore_1.AcceptsReturn = True
			Me._txtOrderStatusCodesIgnore_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtOrderStatusCodesIgnore_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtOrderStatusCodesIgnore_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtOrderStatusCodesIgnore_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtOrderStatusCodesIgnore_1.Location = New System.Drawing.Point(96, 24)
			Me._txtOrderStatusCodesIgnore_1.MaxLength = 0
			Me._txtOrderStatusCodesIgnore_1.Name = "_txtOrderStatusCodesIgnore_1"
			Me._txtOrderStatusCodesIgnore_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtOrderStatusCodesIgnore_1.Size = New System.Drawing.Size(281, 20)
			Me._txtOrderStatusCodesIgnore_1.TabIndex = 465
			Me._txtOrderStatusCodesIgnore_1.Tag = "txtOrderStatusCodesIgnore"
			ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_1, "Separate each value by a comma")
			Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
			Me._lbl_2.Location = New System.Drawing.Point(8, 24)
			Me._lbl_2.Name = "_lbl_2"
			Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_2.Size = New System.Drawing.Size(73, 89)
			Me._lbl_2.TabIndex = 469
			Me._lbl_2.Text = "Ignore Codes                         OR                    Accept                                     Pending"
			ToolTip1.SetToolTip(Me._lbl_2, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
			Me._cboClass_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboClass_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboClass_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboClass_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboClass_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboClass_1.Location = New System.Drawing.Point(208, 440)
			Me._cboClass_1.Name = "_cboClass_1"
			Me._cboClass_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboClass_1.Size = New System.Drawing.Size(193, 22)
			Me._cboClass_1.TabIndex = 273
			Me._cboClass_1.Tag = "cboClass"
			ToolTip1.SetToolTip(Me._cboClass_1, "This Class will be used on the sales transactions that are created")
			Me._cboCustNoName_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboCustNoName_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboCustNoName_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboCustNoName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboCustNoName_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboCustNoName_1.Location = New System.Drawing.Point(400, 368)
			Me._cboCustNoName_1.Name = "_cboCustNoName_1"
			Me._cboCustNoName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboCustNoName_1.Size = New System.Drawing.Size(265, 22)
			Me._cboCustNoName_1.TabIndex = 272
			Me._cboCustNoName_1.Tag = "cboCustNoName"
			ToolTip1.SetToolTip(Me._cboCustNoName_1, "You can force all transactions to use this one customer name by selecting 'Use 1 " & "Name Below'  (above).")
			Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
			Me._Frame2_0.Controls.Add(_optCustLastAndFirst_1)
			Me._Frame2_0.Controls.Add(_optCustLName_1)
			Me._Frame2_0.Controls.Add(Label51)
			Me._Frame2_0.Controls.Add(_chkDontUseNameAsShipAddress1_1)
			Me._Frame2_0.Controls.Add(_txtNamePhoneDigits_1)
			Me._Frame2_0.Controls.Add(_optCustLFNamePhone_1)
			Me._Frame2_0.Controls.Add(_optCustFLName_1)
			Me._Frame2_0.Controls.Add(_optCustLFName_1)
			Me._Frame2_0.Controls.Add(_optCustBlankThenEmail_1)
			Me._Frame2_0.Controls.Add(_optCustFLNamePhone_1)
			Me._Frame2_0.Controls.Add(_optNameEmail_1)
			Me._Frame2_0.Controls.Add(_optCustNameOnly_1)
			Me._Frame2_0.Controls.Add(_optCustNamePhone_1)
			Me._Frame2_0.Controls.Add(_optCust1Name_1)
			Me._Frame2_0.Controls.Add(_optCustNotSetUp_1)
			Me._Frame2_0.Controls.Add(_chkDontUseNameAsBilAddress1_1)
			Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me._Frame2_0.Location = New System.Drawing.Point(400, 144)
			Me._Frame2_0.Name = "_Frame2_0"
			Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._Frame2_0.Size = New System.Drawing.Size(392, 217)
			Me._Frame2_0.TabIndex = 260
			Me._Frame2_0.TabStop = False
			Me._Frame2_0.Text = "QBPOS POS Customer Name Is:"
			ToolTip1.SetToolTip(Me._Frame2_0, "The name in QBPOS may be different from the Cart. Please select what the QBPOS n" & "ame will be.")
			Me._optCustLastAndFirst_1.AutoSize = True
			Me._optCustLastAndFirst_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustLastAndFirst_1.Checked = True
			Me._optCustLastAndFirst_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustLastAndFirst_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustLastAndFirst_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustLastAndFirst_1.Location = New System.Drawing.Point(8, 15)
			Me._optCustLastAndFirst_1.Name = "_optCustLastAndFirst_1"
			Me._optCustLastAndFirst_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustLastAndFirst_1.Size = New System.Drawing.Size(92, 18)
			Me._optCustLastAndFirst_1.TabIndex = 503
			Me._optCustLastAndFirst_1.TabStop = True
			Me._optCustLastAndFirst_1.Tag = "optCustLastAndFirst"
			Me._optCustLastAndFirst_1.Text = "Last And First"
			ToolTip1.SetToolTip(Me._optCustLastAndFirst_1, "Requires both names from source")
			Me._optCustLastAndFirst_1.UseVisualStyleBackColor = False
			Me._optCustLName_1.AutoSize = True
			Me._optCustLName_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustLName_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustLName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustLName_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustLName_1.Location = New System.Drawing.Point(145, 13)
			Me._optCustLName_1.Name = "_optCustLName_1"
			Me._optCustLName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustLName_1.Size = New System.Drawing.Size(76, 18)
			Me._optCustLName_1.TabIndex = 502
			Me._optCustLName_1.Tag = "optCusLtName"
			Me._optCustLName_1.Text = "Last Name"
			ToolTip1.SetToolTip(Me._optCustLName_1, "Use the last name if not there the full name")
			Me._optCustLName_1.UseVisualStyleBackColor = False
			Me.Label51.AutoSize = True
			Me.Label51.Location = New System.Drawing.Point(300, 15)
			Me.Label51.Name = "Label51"
			Me.Label51.Size = New System.Drawing.Size(71, 14)
			Me.Label51.TabIndex = 501
			Me.Label51.Text = "Phone# digits"
			ToolTip1.SetToolTip(Me.Label51, "No. of phone # digits from the right")
			Me._chkDontUseNameAsShipAddress1_1.AutoSize = True
			Me._chkDontUseNameAsShipAddress1_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkDontUseNameAsShipAddress1_1.Checked = True
			Me._chkDontUseNameAsShipAddress1_1.CheckState = System.Windows.Forms.CheckState.Checked
			Me._chkDontUseNameAsShipAddress1_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkDontUseNameAsShipAddress1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkDontUseNameAsShipAddress1_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkDontUseNameAsShipAddress1_1.Location = New System.Drawing.Point(22, 178)
			Me._chkDontUseNameAsShipAddress1_1.Name = "_chkDontUseNameAsShipAddress1_1"
			Me._chkDontUseNameAsShipAddress1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkDontUseNameAsShipAddress1_1.Size = New System.Drawing.Size(194, 18)
			Me._chkDontUseNameAsShipAddress1_1.TabIndex = 495
			Me._chkDontUseNameAsShipAddress1_1.Tag = "chkDontUseNameAsShipAddress1"
			Me._chkDontUseNameAsShipAddress1_1.Text = "Don't Use Name as Ship Address 1"
			Me._chkDontUseNameAsShipAddress1_1.UseVisualStyleBackColor = False
			Me._txtNamePhoneDigits_1.AcceptsReturn = True
			Me._txtNamePhoneDigits_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtNamePhoneDigits_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtNamePhoneDigits_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtNamePhoneDigits_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtNamePhoneDigits_1.Location = New System.Drawing.Point(343, 32)
			Me._txtNamePhoneDigits_1.MaxLength = 0
			Me._txtNamePhoneDigits_1.Name = "_txtNamePhoneDigits_1"
			Me._txtNamePhoneDigits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtNamePhoneDigits_1.Size = New System.Drawing.Size(25, 20)
			Me._txtNamePhoneDigits_1.TabIndex = 271
			Me._txtNamePhoneDigits_1.Tag = "txtNamePhoneDigits"
			Me._txtNamePhoneDigits_1.Text = "4"
			ToolTip1.SetToolTip(Me._txtNamePhoneDigits_1, "The number of phone digits from the right")
			Me._optCustLFNamePhone_1.AutoSize = True
			Me._optCustLFNamePhone_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustLFNamePhone_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustLFNamePhone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustLFNamePhone_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustLFNamePhone_1.Location = New System.Drawing.Point(8, 71)
			Me._optCustLFNamePhone_1.Name = "_optCustLFNamePhone_1"
			Me._optCustLFNamePhone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustLFNamePhone_1.Size = New System.Drawing.Size(204, 18)
			Me._optCustLFNamePhone_1.TabIndex = 270
			Me._optCustLFNamePhone_1.Tag = "optCustLFNamePhone"
			Me._optCustLFNamePhone_1.Text = "Last, First Phone (only alphnumerics)"
			ToolTip1.SetToolTip(Me._optCustLFNamePhone_1, "Last comma space first and phone digits")
			Me._optCustLFNamePhone_1.UseVisualStyleBackColor = False
			Me._optCustFLName_1.AutoSize = True
			Me._optCustFLName_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustFLName_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustFLName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustFLName_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustFLName_1.Location = New System.Drawing.Point(8, 90)
			Me._optCustFLName_1.Name = "_optCustFLName_1"
			Me._optCustFLName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustFLName_1.Size = New System.Drawing.Size(133, 18)
			Me._optCustFLName_1.TabIndex = 269
			Me._optCustFLName_1.Tag = "optCustFLName"
			Me._optCustFLName_1.Text = "First space Last Name"
			Me._optCustFLName_1.UseVisualStyleBackColor = False
			Me._optCustLFName_1.AutoSize = True
			Me._optCustLFName_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustLFName_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustLFName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustLFName_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustLFName_1.Location = New System.Drawing.Point(261, 88)
			Me._optCustLFName_1.Name = "_optCustLFName_1"
			Me._optCustLFName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustLFName_1.Size = New System.Drawing.Size(103, 18)
			Me._optCustLFName_1.TabIndex = 268
			Me._optCustLFName_1.Tag = "optCustLFName"
			Me._optCustLFName_1.Text = "Last, First Name"
			ToolTip1.SetToolTip(Me._optCustLFName_1, "Last comma space first")
			Me._optCustLFName_1.UseVisualStyleBackColor = False
			Me._optCustBlankThenEmail_1.AutoSize = True
			Me._optCustBlankThenEmail_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustBlankThenEmail_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustBlankThenEmail_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustBlankThenEmail_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustBlankThenEmail_1.Location = New System.Drawing.Point(261, 144)
			Me._optCustBlankThenEmail_1.Name = "_optCustBlankThenEmail_1"
			Me._optCustBlankThenEmail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustBlankThenEmail_1.Size = New System.Drawing.Size(124, 18)
			Me._optCustBlankThenEmail_1.TabIndex = 504
			Me._optCustBlankThenEmail_1.Tag = "optCustBlankThenEmail"
			Me._optCustBlankThenEmail_1.Text = "Use Email if no name"
			Me._optCustBlankThenEmail_1.UseVisualStyleBackColor = False
			Me._optCustFLNamePhone_1.AutoSize = True
			Me._optCustFLNamePhone_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustFLNamePhone_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustFLNamePhone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustFLNamePhone_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustFLNamePhone_1.Location = New System.Drawing.Point(8, 56)
			Me._optCustFLNamePhone_1.Name = "_optCustFLNamePhone_1"
			Me._optCustFLNamePhone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustFLNamePhone_1.Size = New System.Drawing.Size(201, 18)
			Me._optCustFLNamePhone_1.TabIndex = 267
			Me._optCustFLNamePhone_1.Tag = "optCustFLNamePhone"
			Me._optCustFLNamePhone_1.Text = "First Last Phone (only alphnumerics)"
			ToolTip1.SetToolTip(Me._optCustFLNamePhone_1, "First space last and phone digits")
			Me._optCustFLNamePhone_1.UseVisualStyleBackColor = False
			Me._optNameEmail_1.AutoSize = True
			Me._optNameEmail_1.BackColor = System.Drawing.SystemColors.Control
			Me._optNameEmail_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optNameEmail_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optNameEmail_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optNameEmail_1.Location = New System.Drawing.Point(261, 110)
			Me._optNameEmail_1.Name = "_optNameEmail_1"
			Me._optNameEmail_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optNameEmail_1.Size = New System.Drawing.Size(93, 18)
			Me._optNameEmail_1.TabIndex = 266
			Me._optNameEmail_1.Tag = "optNameEmail"
			Me._optNameEmail_1.Text = "Email Address"
			Me._optNameEmail_1.UseVisualStyleBackColor = False
			Me._optCustNameOnly_1.AutoSize = True
			Me._optCustNameOnly_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustNameOnly_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustNameOnly_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustNameOnly_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustNameOnly_1.Location = New System.Drawing.Point(8, 34)
			Me._optCustNameOnly_1.Name = "_optCustNameOnly_1"
			Me._optCustNameOnly_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustNameOnly_1.Size = New System.Drawing.Size(77, 18)
			Me._optCustNameOnly_1.TabIndex = 265
			Me._optCustNameOnly_1.Tag = "optCustNameOnly"
			Me._optCustNameOnly_1.Text = "Name Field"
			ToolTip1.SetToolTip(Me._optCustNameOnly_1, "As from the stores name field")
			Me._optCustNameOnly_1.UseVisualStyleBackColor = False
			Me._optCustNamePhone_1.AutoSize = True
			Me._optCustNamePhone_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustNamePhone_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustNamePhone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustNamePhone_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustNamePhone_1.Location = New System.Drawing.Point(8, 119)
			Me._optCustNamePhone_1.Name = "_optCustNamePhone_1"
			Me._optCustNamePhone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustNamePhone_1.Size = New System.Drawing.Size(189, 18)
			Me._optCustNamePhone_1.TabIndex = 264
			Me._optCustNamePhone_1.Tag = "optCustNamePhone"
			Me._optCustNamePhone_1.Text = "Name Phone (only alphanumerics)"
			ToolTip1.SetToolTip(Me._optCustNamePhone_1, "Name field from the cart plus the number of phone digits as specified above")
			Me._optCustNamePhone_1.UseVisualStyleBackColor = False
			Me._optCust1Name_1.AutoSize = True
			Me._optCust1Name_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCust1Name_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCust1Name_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCust1Name_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCust1Name_1.Location = New System.Drawing.Point(8, 141)
			Me._optCust1Name_1.Name = "_optCust1Name_1"
			Me._optCust1Name_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCust1Name_1.Size = New System.Drawing.Size(117, 18)
			Me._optCust1Name_1.TabIndex = 263
			Me._optCust1Name_1.Tag = "optCust1Name"
			Me._optCust1Name_1.Text = "Use 1 Name Below"
			ToolTip1.SetToolTip(Me._optCust1Name_1, "Force all transactions to use the 1 name below.")
			Me._optCust1Name_1.UseVisualStyleBackColor = False
			Me._optCustNotSetUp_1.AutoSize = True
			Me._optCustNotSetUp_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCustNotSetUp_1.Checked = True
			Me._optCustNotSetUp_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCustNotSetUp_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCustNotSetUp_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCustNotSetUp_1.Location = New System.Drawing.Point(8, 200)
			Me._optCustNotSetUp_1.Name = "_optCustNotSetUp_1"
			Me._optCustNotSetUp_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCustNotSetUp_1.Size = New System.Drawing.Size(72, 18)
			Me._optCustNotSetUp_1.TabIndex = 262
			Me._optCustNotSetUp_1.TabStop = True
			Me._optCustNotSetUp_1.Tag = "optCustNotSetUp"
			Me._optCustNotSetUp_1.Text = "Not Setup"
			Me._optCustNotSetUp_1.UseVisualStyleBackColor = False
			Me._optCustNotSetUp_1.Visible = False
			Me._chkDontUseNameAsBilAddress1_1.AutoSize = True
			Me._chkDontUseNameAsBilAddress1_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkDontUseNameAsBilAddress1_1.Checked = True
			Me._chkDontUseNameAsBilAddress1_1.CheckState = System.Windows.Forms.CheckState.Checked
			Me._chkDontUseNameAsBilAddress1_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkDontUseNameAsBilAddress1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkDontUseNameAsBilAddress1_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkDontUseNameAsBilAddress1_1.Location = New System.Drawing.Point(22, 163)
			Me._chkDontUseNameAsBilAddress1_1.Name = "_chkDontUseNameAsBilAddress1_1"
			Me._chkDontUseNameAsBilAddress1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkDontUseNameAsBilAddress1_1.Size = New System.Drawing.Size(186, 18)
			Me._chkDontUseNameAsBilAddress1_1.TabIndex = 261
			Me._chkDontUseNameAsBilAddress1_1.Tag = "chkDontUseNameAsBilAddress1"
			Me._chkDontUseNameAsBilAddress1_1.Text = "Don't Use Name as Bill Address 1"
			Me._chkDontUseNameAsBilAddress1_1.UseVisualStyleBackColor = False
			Me._txtBaseURL_1.AcceptsReturn = True
			Me._txtBaseURL_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtBaseURL_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtBaseURL_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtBaseURL_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtBaseURL_1.Location = New System.Drawing.Point(8, 32)
			Me._txtBaseURL_1.MaxLength = 0
			Me._txtBaseURL_1.Name = "_txtBaseURL_1"
			Me._txtBaseURL_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtBaseURL_1.Size = New System.Drawing.Size(289, 20)
			Me._txtBaseURL_1.TabIndex = 259
			Me._txtBaseURL_1.Tag = "txtBaseURL"
			ToolTip1.SetToolTip(Me._txtBaseURL_1, "Use for Carts that support direct downloading")
			Me._cboCart_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboCart_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboCart_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboCart_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboCart_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboCart_1.Location = New System.Drawing.Point(432, 32)
			Me._cboCart_1.Name = "_cboCart_1"
			Me._cboCart_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboCart_1.Size = New System.Drawing.Size(257, 22)
			Me._cboCart_1.TabIndex = 258
			Me._cboCart_1.Tag = "cboCart"
			ToolTip1.SetToolTip(Me._cboCart_1, "Select the cart for this store")
			Me._txtTrnsNoPrefix_1.AcceptsReturn = True
			Me._txtTrnsNoPrefix_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtTrnsNoPrefix_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtTrnsNoPrefix_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtTrnsNoPrefix_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtTrnsNoPrefix_1.Location = New System.Drawing.Point(312, 32)
			Me._txtTrnsNoPrefix_1.MaxLength = 0
			Me._txtTrnsNoPrefix_1.Name = "_txtTrnsNoPrefix_1"
			Me._txtTrnsNoPrefix_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtTrnsNoPrefix_1.Size = New System.Drawing.Size(73, 20)
			Me._txtTrnsNoPrefix_1.TabIndex = 257
			Me._txtTrnsNoPrefix_1.Tag = "txtTrnsNoPrefix"
			ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_1, "This will be appended to the beginning of the QBPOS transaction #.")
			Me._txtAuthCode_1.AcceptsReturn = True
			Me._txtAuthCode_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtAuthCode_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtAuthCode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtAuthCode_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtAuthCode_1.Location = New System.Drawing.Point(304, 120)
			Me._txtAuthCode_1.MaxLength = 0
			Me._txtAuthCode_1.Name = "_txtAuthCode_1"
			Me._txtAuthCode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtAuthCode_1.Size = New System.Drawing.Size(89, 20)
			Me._txtAuthCode_1.TabIndex = 256
			Me._txtAuthCode_1.Tag = "txtAuthCode"
			ToolTip1.SetToolTip(Me._txtAuthCode_1, "For carts requiring an authorization code (Pageville)")
			Me._txtCartPath_1.AcceptsReturn = True
			Me._txtCartPath_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtCartPath_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtCartPath_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtCartPath_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtCartPath_1.Location = New System.Drawing.Point(8, 80)
			Me._txtCartPath_1.MaxLength = 0
			Me._txtCartPath_1.Name = "_txtCartPath_1"
			Me._txtCartPath_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtCartPath_1.Size = New System.Drawing.Size(473, 20)
			Me._txtCartPath_1.TabIndex = 255
			Me._txtCartPath_1.Tag = "txtCartPath"
			ToolTip1.SetToolTip(Me._txtCartPath_1, "Additional Path or string required by the cart or script.")
			Me._txtPW_1.AcceptsReturn = True
			Me._txtPW_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtPW_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPW_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPW_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtPW_1.ImeMode = System.Windows.Forms.ImeMode.Disable
			Me._txtPW_1.Location = New System.Drawing.Point(200, 120)
			Me._txtPW_1.MaxLength = 0
			Me._txtPW_1.Name = "_txtPW_1"
			Me._txtPW_1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
			Me._txtPW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPW_1.Size = New System.Drawing.Size(105, 20)
			Me._txtPW_1.TabIndex = 254
			Me._txtPW_1.Tag = "txtPW"
			ToolTip1.SetToolTip(Me._txtPW_1, "For ODBC and some carts that require a user password. This is normally NOT used " & "for carts.")
			Me._txtCartID_1.AcceptsReturn = True
			Me._txtCartID_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtCartID_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtCartID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtCartID_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtCartID_1.Location = New System.Drawing.Point(8, 120)
			Me._txtCartID_1.MaxLength = 0
			Me._txtCartID_1.Name = "_txtCartID_1"
			Me._txtCartID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtCartID_1.Size = New System.Drawing.Size(193, 20)
			Me._txtCartID_1.TabIndex = 253
			Me._txtCartID_1.Tag = "txtCartID"
			ToolTip1.SetToolTip(Me._txtCartID_1, "For ODBC and carts requiring a user id")
			Me._Frame8_0.BackColor = System.Drawing.SystemColors.Control
			Me._Frame8_0.Controls.Add(_txtCartDiscountID_1)
			Me._Frame8_0.Controls.Add(_optCartDiscInItemType_1)
			Me._Frame8_0.Controls.Add(_optCartDiscInItemName_1)
			Me._Frame8_0.Controls.Add(_chkCartDiscountIDEntire_1)
			Me._Frame8_0.Controls.Add(_chkCartDiscountIDMatchCase_1)
			Me._Frame8_0.Controls.Add(_optCartDiscInItemDesc_1)
			Me._Frame8_0.Controls.Add(_chkCartDiscountPutItemInDesc_1)
			Me._Frame8_0.Controls.Add(_optCartDiscInField_1)
			Me._Frame8_0.Controls.Add(_chkUseItemCodeInCart_1)
			Me._Frame8_0.Controls.Add(_lbl_1)
			Me._Frame8_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._Frame8_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me._Frame8_0.Location = New System.Drawing.Point(8, 280)
			Me._Frame8_0.Name = "_Frame8_0"
			Me._Frame8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._Frame8_0.Size = New System.Drawing.Size(393, 113)
			Me._Frame8_0.TabIndex = 242
			Me._Frame8_0.TabStop = False
			Me._Frame8_0.Text = "Discount / Coupon / Gift Certificates Identifiers"
			Me._Frame8_0.Visible = False
			Me._txtCartDiscountID_1.AcceptsReturn = True
			Me._txtCartDiscountID_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtCartDiscountID_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtCartDiscountID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtCartDiscountID_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtCartDiscountID_1.Location = New System.Drawing.Point(8, 48)
			Me._txtCartDiscountID_1.MaxLength = 0
			Me._txtCartDiscountID_1.Name = "_txtCartDiscountID_1"
			Me._txtCartDiscountID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtCartDiscountID_1.Size = New System.Drawing.Size(105, 20)
			Me._txtCartDiscountID_1.TabIndex = 251
			Me._txtCartDiscountID_1.Tag = "txtCartDiscountID"
			Me._txtCartDiscountID_1.Text = "Coupon"
			Me._optCartDiscInItemType_1.AutoSize = True
			Me._optCartDiscInItemType_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCartDiscInItemType_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCartDiscInItemType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCartDiscInItemType_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCartDiscInItemType_1.Location = New System.Drawing.Point(144, 16)
			Me._optCartDiscInItemType_1.Name = "_optCartDiscInItemType_1"
			Me._optCartDiscInItemType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCartDiscInItemType_1.Size = New System.Drawing.Size(81, 18)
			Me._optCartDiscInItemType_1.TabIndex = 250
			Me._optCartDiscInItemType_1.TabStop = True
			Me._optCartDiscInItemType_1.Tag = "optCartDiscInItemType"
			Me._optCartDiscInItemType_1.Text = "In Item Type"
			ToolTip1.SetToolTip(Me._optCartDiscInItemType_1, "In the Item Type (if present)")
			Me._optCartDiscInItemType_1.UseVisualStyleBackColor = False
			Me._optCartDiscInItemName_1.AutoSize = True
			Me._optCartDiscInItemName_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCartDiscInItemName_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCartDiscInItemName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCartDiscInItemName_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCartDiscInItemName_1.Location = New System.Drawing.Point(144, 32)
			Me._optCartDiscInItemName_1.Name = "_optCartDiscInItemName_1"
			Me._optCartDiscInItemName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCartDiscInItemName_1.Size = New System.Drawing.Size(85, 18)
			Me._optCartDiscInItemName_1.TabIndex = 249
			Me._optCartDiscInItemName_1.TabStop = True
			Me._optCartDiscInItemName_1.Tag = "optCartDiscInItemName"
			Me._optCartDiscInItemName_1.Text = "In Item Name"
			ToolTip1.SetToolTip(Me._optCartDiscInItemName_1, "In the Item Type (if present)")
			Me._optCartDiscInItemName_1.UseVisualStyleBackColor = False
			Me._chkCartDiscountIDEntire_1.AutoSize = True
			Me._chkCartDiscountIDEntire_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkCartDiscountIDEntire_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkCartDiscountIDEntire_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkCartDiscountIDEntire_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkCartDiscountIDEntire_1.Location = New System.Drawing.Point(264, 16)
			Me._chkCartDiscountIDEntire_1.Name = "_chkCartDiscountIDEntire_1"
			Me._chkCartDiscountIDEntire_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkCartDiscountIDEntire_1.Size = New System.Drawing.Size(109, 18)
			Me._chkCartDiscountIDEntire_1.TabIndex = 248
			Me._chkCartDiscountIDEntire_1.Tag = "chkCartDiscountIDEntire"
			Me._chkCartDiscountIDEntire_1.Text = "Check Entire field"
			ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_1, "Check this if the entire field must match otherwise is the string is there is it a" & " disount.")
			Me._chkCartDiscountIDEntire_1.UseVisualStyleBackColor = False
			Me._chkCartDiscountIDMatchCase_1.AutoSize = True
			Me._chkCartDiscountIDMatchCase_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkCartDiscountIDMatchCase_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkCartDiscountIDMatchCase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkCartDiscountIDMatchCase_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkCartDiscountIDMatchCase_1.Location = New System.Drawing.Point(264, 32)
			Me._chkCartDiscountIDMatchCase_1.Name = "_chkCartDiscountIDMatchCase_1"
			Me._chkCartDiscountIDMatchCase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkCartDiscountIDMatchCase_1.Size = New System.Drawing.Size(83, 18)
			Me._chkCartDiscountIDMatchCase_1.TabIndex = 247
			Me._chkCartDiscountIDMatchCase_1.Tag = "chkCartDiscountIDMatchCase"
			Me._chkCartDiscountIDMatchCase_1.Text = "Match Case"
			Me._chkCartDiscountIDMatchCase_1.UseVisualStyleBackColor = False
			Me._optCartDiscInItemDesc_1.AutoSize = True
			Me._optCartDiscInItemDesc_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCartDiscInItemDesc_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCartDiscInItemDesc_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCartDiscInItemDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCartDiscInItemDesc_1.Location = New System.Drawing.Point(144, 48)
			Me._optCartDiscInItemDesc_1.Name = "_optCartDiscInItemDesc_1"
			Me._optCartDiscInItemDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCartDiscInItemDesc_1.Size = New System.Drawing.Size(112, 18)
			Me._optCartDiscInItemDesc_1.TabIndex = 246
			Me._optCartDiscInItemDesc_1.TabStop = True
			Me._optCartDiscInItemDesc_1.Tag = "optCartDiscInItemDesc"
			Me._optCartDiscInItemDesc_1.Text = "In Item Description"
			Me._optCartDiscInItemDesc_1.UseVisualStyleBackColor = False
			Me._chkCartDiscountPutItemInDesc_1.AutoSize = True
			Me._chkCartDiscountPutItemInDesc_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkCartDiscountPutItemInDesc_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkCartDiscountPutItemInDesc_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkCartDiscountPutItemInDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkCartDiscountPutItemInDesc_1.Location = New System.Drawing.Point(264, 48)
			Me._chkCartDiscountPutItemInDesc_1.Name = "_chkCartDiscountPutItemInDesc_1"
			Me._chkCartDiscountPutItemInDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkCartDiscountPutItemInDesc_1.Size = New System.Drawing.Size(102, 18)
			Me._chkCartDiscountPutItemInDesc_1.TabIndex = 245
			Me._chkCartDiscountPutItemInDesc_1.Tag = "chkCartDiscountPutItemInDesc"
			Me._chkCartDiscountPutItemInDesc_1.Text = "Put Item In Desc"
			Me._chkCartDiscountPutItemInDesc_1.UseVisualStyleBackColor = False
			Me._optCartDiscInField_1.AutoSize = True
			Me._optCartDiscInField_1.BackColor = System.Drawing.SystemColors.Control
			Me._optCartDiscInField_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optCartDiscInField_1.Enabled = False
			Me._optCartDiscInField_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optCartDiscInField_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._optCartDiscInField_1.Location = New System.Drawing.Point(144, 64)
			Me._optCartDiscInField_1.Name = "_optCartDiscInField_1"
			Me._optCartDiscInField_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optCartDiscInField_1.Size = New System.Drawing.Size(113, 18)
			Me._optCartDiscInField_1.TabIndex = 244
			Me._optCartDiscInField_1.TabStop = True
			Me._optCartDiscInField_1.Tag = "optCartDiscInField"
			Me._optCartDiscInField_1.Text = "In Field not an Item"
			ToolTip1.SetToolTip(Me._optCartDiscInField_1, "In the cart has a separate field for Coupons or Certificates and they not not Ite" & "ms (for testing only)")
			Me._optCartDiscInField_1.UseVisualStyleBackColor = False
			Me._chkUseItemCodeInCart_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkUseItemCodeInCart_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkUseItemCodeInCart_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkUseItemCodeInCart_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkUseItemCodeInCart_1.Location = New System.Drawing.Point(8, 88)
			Me._chkUseItemCodeInCart_1.Name = "_chkUseItemCodeInCart_1"
			Me._chkUseItemCodeInCart_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkUseItemCodeInCart_1.Size = New System.Drawing.Size(169, 17)
			Me._chkUseItemCodeInCart_1.TabIndex = 243
			Me._chkUseItemCodeInCart_1.Tag = "chkUseItemCodeInCart"
			Me._chkUseItemCodeInCart_1.Text = "Use Item Code In Cart"
			ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_1, "The Full Item Name is in the cart for the coupon/discount")
			Me._chkUseItemCodeInCart_1.UseVisualStyleBackColor = False
			Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._lbl_1.Location = New System.Drawing.Point(8, 16)
			Me._lbl_1.Name = "_lbl_1"
			Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_1.Size = New System.Drawing.Size(129, 25)
			Me._lbl_1.TabIndex = 252
			Me._lbl_1.Text = "Cart Discount (Coupon / Gift Cert)) ID"
			Me._txtStoreName_1.AcceptsReturn = True
			Me._txtStoreName_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtStoreName_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtStoreName_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtStoreName_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._txtStoreName_1.Location = New System.Drawing.Point(286, 58)
			Me._txtStoreName_1.MaxLength = 0
			Me._txtStoreName_1.Name = "_txtStoreName_1"
			Me._txtStoreName_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtStoreName_1.Size = New System.Drawing.Size(152, 20)
			Me._txtStoreName_1.TabIndex = 241
			Me._txtStoreName_1.Tag = "txtStoreName"
			Me._chkUseItemCodeInCart4ShipItem_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkUseItemCodeInCart4ShipItem_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkUseItemCodeInCart4ShipItem_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkUseItemCodeInCart4ShipItem_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkUseItemCodeInCart4ShipItem_1.Location = New System.Drawing.Point(8, 399)
			Me._chkUseItemCodeInCart4ShipItem_1.Name = "_chkUseItemCodeInCart4ShipItem_1"
			Me._chkUseItemCodeInCart4ShipItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkUseItemCodeInCart4ShipItem_1.Size = New System.Drawing.Size(242, 18)
			Me._chkUseItemCodeInCart4ShipItem_1.TabIndex = 240
			Me._chkUseItemCodeInCart4ShipItem_1.Tag = "chkUseItemCodeInCart4ShipItem"
			Me._chkUseItemCodeInCart4ShipItem_1.Text = "Use Item Code In Cart for ShipMethod Item"
			ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_1, "The Full Item Name is in the cart for the coupon/discount")
			Me._chkUseItemCodeInCart4ShipItem_1.UseVisualStyleBackColor = False
			Me._cboRep_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboRep_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboRep_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboRep_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboRep_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me._cboRep_1.Location = New System.Drawing.Point(703, 399)
			Me._cboRep_1.Name = "_cboRep_1"
			Me._cboRep_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboRep_1.Size = New System.Drawing.Size(89, 22)
			Me._cboRep_1.TabIndex = 239
			Me._cboRep_1.Tag = "cboRep"
			ToolTip1.SetToolTip(Me._cboRep_1, "This rep will be used as a default if not from Store (Silver Edition or Better)")
			Me._chkUseShipAddrIfNoBill_1.AutoSize = True
			Me._chkUseShipAddrIfNoBill_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkUseShipAddrIfNoBill_1.Checked = True
			Me._chkUseShipAddrIfNoBill_1.CheckState = System.Windows.Forms.CheckState.Checked
			Me._chkUseShipAddrIfNoBill_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkUseShipAddrIfNoBill_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkUseShipAddrIfNoBill_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me._chkUseShipAddrIfNoBill_1.Location = New System.Drawing.Point(416, 461)
			Me._chkUseShipAddrIfNoBill_1.Name = "_chkUseShipAddrIfNoBill_1"
		End Sub
	Public WithEvents Label67 As System.Windows.Forms.Label
	Public WithEvents _txtCurrencyXRate_1 As System.Windows.Forms.TextBox
	Public WithEvents Label65 As System.Windows.Forms.Label
	Public WithEvents _cboCurrency_1 As System.Windows.Forms.ComboBox
	Public WithEvents Label57 As System.Windows.Forms.Label
	Public WithEvents _cboCustomerType_1 As System.Windows.Forms.ComboBox
	Public WithEvents _cboCustomerTerms_1 As System.Windows.Forms.ComboBox
	Public WithEvents Label31 As System.Windows.Forms.Label
	Public WithEvents Label32 As System.Windows.Forms.Label
	Public WithEvents Label33 As System.Windows.Forms.Label
	Public WithEvents _optCustLastAndFirst_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optCustLName_1 As System.Windows.Forms.RadioButton
	Public WithEvents Label51 As System.Windows.Forms.Label
#End Region
End Class
