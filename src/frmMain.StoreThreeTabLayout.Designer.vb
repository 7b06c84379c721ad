Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Me._chkUseShipAddrIfNoBill_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipAddrIfNoBill_1.Size = New System.Drawing.Size(189, 18)
		Me._chkUseShipAddrIfNoBill_1.TabIndex = 238
		Me._chkUseShipAddrIfNoBill_1.Tag = "chkUseShipAddrIfNoBill"
		Me._chkUseShipAddrIfNoBill_1.Text = "Use Shipping Address is no Billing"
		Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_1, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
		Me._chkUseShipAddrIfNoBill_1.UseVisualStyleBackColor = False
		Me._chkUseShipIfNoBill_1.AutoSize = True
		Me._chkUseShipIfNoBill_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipIfNoBill_1.Checked = True
		Me._chkUseShipIfNoBill_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipIfNoBill_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipIfNoBill_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipIfNoBill_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipIfNoBill_1.Location = New System.Drawing.Point(416, 440)
		Me._chkUseShipIfNoBill_1.Name = "_chkUseShipIfNoBill_1"
		Me._chkUseShipIfNoBill_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipIfNoBill_1.Size = New System.Drawing.Size(176, 18)
		Me._chkUseShipIfNoBill_1.TabIndex = 237
		Me._chkUseShipIfNoBill_1.Tag = "chkUseShipIfNoBill"
		Me._chkUseShipIfNoBill_1.Text = "Use Shipping Name if no Billing "
		Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_1, "Uses all parts of Adreess (Silver Edition or Better)")
		Me._chkUseShipIfNoBill_1.UseVisualStyleBackColor = False
		Me._lblLastOrderDate_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrderDate_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrderDate_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrderDate_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrderDate_1.Location = New System.Drawing.Point(248, 376)
		Me._lblLastOrderDate_1.Name = "_lblLastOrderDate_1"
		Me._lblLastOrderDate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrderDate_1.Size = New System.Drawing.Size(121, 17)
		Me._lblLastOrderDate_1.TabIndex = 280
		Me._lblPickACart_1.AutoSize = True
		Me._lblPickACart_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickACart_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickACart_1.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickACart_1.ForeColor = System.Drawing.Color.Red
		Me._lblPickACart_1.Location = New System.Drawing.Point(488, 56)
		Me._lblPickACart_1.Name = "_lblPickACart_1"
		Me._lblPickACart_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickACart_1.Size = New System.Drawing.Size(242, 19)
		Me._lblPickACart_1.TabIndex = 279
		Me._lblPickACart_1.Text = "Please Pick an Interface Above"
		Me._lblPickACart_1.Visible = False
		Me._lblLastOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_1.Location = New System.Drawing.Point(8, 440)
		Me._lblLastOrder_1.Name = "_lblLastOrder_1"
		Me._lblLastOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_1.Size = New System.Drawing.Size(193, 17)
		Me._lblLastOrder_1.TabIndex = 278
		Me._lblLastOrder_1.Tag = "lblLastOrder"
		Me._lblLastOrder_1.Text = "Last Order Processed"
		Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_5.Location = New System.Drawing.Point(8, 424)
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.Size = New System.Drawing.Size(657, 17)
		Me._lbl_5.TabIndex = 277
		Me._lbl_5.Text = "Last Order Processed                                    Class               "
		Me._Label19_1.AutoSize = True
		Me._Label19_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label19_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label19_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label19_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label19_1.Location = New System.Drawing.Point(8, 104)
		Me._Label19_1.Name = "_Label19_1"
		Me._Label19_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label19_1.Size = New System.Drawing.Size(389, 14)
		Me._Label19_1.TabIndex = 275
		Me._Label19_1.Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
		Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_3.Location = New System.Drawing.Point(8, 65)
		Me._lbl_3.Name = "_lbl_3"
		Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_3.Size = New System.Drawing.Size(289, 16)
		Me._lbl_3.TabIndex = 274
		Me._lbl_3.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
		Me._fraBase_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_6.Controls.Add(Me._cboQBPOSStoreNo_2)
		Me._fraBase_6.Controls.Add(Me._lblQBPOSStoreNo_2)
		Me._fraBase_6.Controls.Add(Me.Label74)
		Me._fraBase_6.Controls.Add(Me.Label68)
		Me._fraBase_6.Controls.Add(Me._txtCurrencyXRate_2)
		Me._fraBase_6.Controls.Add(Me._cboCurrency_2)
		Me._fraBase_6.Controls.Add(Me.Label59)
		Me._fraBase_6.Controls.Add(Me._cboCustomerType_2)
		Me._fraBase_6.Controls.Add(Me._cboCustomerTerms_2)
		Me._fraBase_6.Controls.Add(Me.Label49)
		Me._fraBase_6.Controls.Add(Me.Label43)
		Me._fraBase_6.Controls.Add(Me.Label48)
		Me._fraBase_6.Controls.Add(Me.Label45)
		Me._fraBase_6.Controls.Add(Me.Label47)
		Me._fraBase_6.Controls.Add(Me.Label46)
		Me._fraBase_6.Controls.Add(Me._cboCashier_2)
		Me._fraBase_6.Controls.Add(Me._txtPromoCode_2)
		Me._fraBase_6.Controls.Add(Me._fraOrderStatus_2)
		Me._fraBase_6.Controls.Add(Me._chkUseShipIfNoBill_2)
		Me._fraBase_6.Controls.Add(Me._chkUseShipAddrIfNoBill_2)
		Me._fraBase_6.Controls.Add(Me._cboRep_2)
		Me._fraBase_6.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_2)
		Me._fraBase_6.Controls.Add(Me._txtStoreName_2)
		Me._fraBase_6.Controls.Add(Me._Frame8_2)
		Me._fraBase_6.Controls.Add(Me._txtCartID_2)
		Me._fraBase_6.Controls.Add(Me._txtPW_2)
		Me._fraBase_6.Controls.Add(Me._txtCartPath_2)
		Me._fraBase_6.Controls.Add(Me._txtAuthCode_2)
		Me._fraBase_6.Controls.Add(Me._txtTrnsNoPrefix_2)
		Me._fraBase_6.Controls.Add(Me._cboCart_2)
		Me._fraBase_6.Controls.Add(Me._txtBaseURL_2)
		Me._fraBase_6.Controls.Add(Me._Frame2_2)
		Me._fraBase_6.Controls.Add(Me._cboCustNoName_2)
		Me._fraBase_6.Controls.Add(Me._cboClass_2)
		Me._fraBase_6.Controls.Add(Me._lbl_12)
		Me._fraBase_6.Controls.Add(Me._Label19_2)
		Me._fraBase_6.Controls.Add(Me._lbl_11)
		Me._fraBase_6.Controls.Add(Me._lbl_10)
		Me._fraBase_6.Controls.Add(Me._lblLastOrder_2)
		Me._fraBase_6.Controls.Add(Me._lblPickACart_2)
		Me._fraBase_6.Controls.Add(Me._lblLastOrderDate_2)
		Me._fraBase_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_6.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_6.Name = "_fraBase_6"
		Me._fraBase_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_6.Size = New System.Drawing.Size(820, 545)
		Me._fraBase_6.TabIndex = 281
		Me._fraBase_6.TabStop = False
		Me.ToolTip1.SetToolTip(Me._fraBase_6, "Set of this store (Cart)")
		Me._cboQBPOSStoreNo_2.FormattingEnabled = True
		Me._cboQBPOSStoreNo_2.Location = New System.Drawing.Point(748, 71)
		Me._cboQBPOSStoreNo_2.Name = "_cboQBPOSStoreNo_2"
		Me._cboQBPOSStoreNo_2.Size = New System.Drawing.Size(66, 22)
		Me._cboQBPOSStoreNo_2.TabIndex = 523
		Me._cboQBPOSStoreNo_2.Tag = "cboQBPOSStoreNo"
		Me.ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_2, "The QBPOS Store Number (Platinum or Better)")
		Me._lblQBPOSStoreNo_2.AutoSize = True
		Me._lblQBPOSStoreNo_2.Location = New System.Drawing.Point(624, 78)
		Me._lblQBPOSStoreNo_2.Name = "_lblQBPOSStoreNo_2"
		Me._lblQBPOSStoreNo_2.Size = New System.Drawing.Size(118, 14)
		Me._lblQBPOSStoreNo_2.TabIndex = 522
		Me._lblQBPOSStoreNo_2.Text = "QBPOS Store Number="
		Me.ToolTip1.SetToolTip(Me._lblQBPOSStoreNo_2, "The QBPOS Store Number (Platinum or Better)")
		Me._lblQBPOSStoreNo_2.Visible = False
		Me.Label74.AutoSize = True
		Me.Label74.Location = New System.Drawing.Point(671, 374)
		Me.Label74.Name = "Label74"
		Me.Label74.Size = New System.Drawing.Size(105, 14)
		Me.Label74.TabIndex = 521
		Me.Label74.Text = "Default / 1 Customer"
		Me.Label68.AutoSize = True
		Me.Label68.Location = New System.Drawing.Point(764, 19)
		Me.Label68.Name = "Label68"
		Me.Label68.Size = New System.Drawing.Size(36, 14)
		Me.Label68.TabIndex = 520
		Me.Label68.Text = "XRate"
		Me.ToolTip1.SetToolTip(Me.Label68, "Foreign to Base")
		Me._txtCurrencyXRate_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._txtCurrencyXRate_2.Location = New System.Drawing.Point(737, 32)
		Me._txtCurrencyXRate_2.Name = "_txtCurrencyXRate_2"
		Me._txtCurrencyXRate_2.Size = New System.Drawing.Size(64, 20)
		Me._txtCurrencyXRate_2.TabIndex = 519
		Me._txtCurrencyXRate_2.Tag = "txtCurrencyXRate"
		Me.ToolTip1.SetToolTip(Me._txtCurrencyXRate_2, "Exchange Rate (foreign to base)")
		Me._cboCurrency_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCurrency_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCurrency_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCurrency_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCurrency_2.Location = New System.Drawing.Point(616, 11)
		Me._cboCurrency_2.Name = "_cboCurrency_2"
		Me._cboCurrency_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCurrency_2.Size = New System.Drawing.Size(122, 22)
		Me._cboCurrency_2.TabIndex = 518
		Me._cboCurrency_2.Tag = "cboCurrency"
		Me.ToolTip1.SetToolTip(Me._cboCurrency_2, "Force the currency for all transactions and customers from this store (Gold Editio" & "n or Better)")
		Me.Label59.BackColor = System.Drawing.SystemColors.Control
		Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label59.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label59.Location = New System.Drawing.Point(357, 395)
		Me.Label59.Name = "Label59"
		Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label59.Size = New System.Drawing.Size(305, 17)
		Me.Label59.TabIndex = 517
		Me.Label59.Text = "New Customer    Type"
		Me._cboCustomerType_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustomerType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustomerType_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustomerType_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustomerType_2.Location = New System.Drawing.Point(425, 409)
		Me._cboCustomerType_2.Name = "_cboCustomerType_2"
		Me._cboCustomerType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustomerType_2.Size = New System.Drawing.Size(121, 22)
		Me._cboCustomerType_2.TabIndex = 515
		Me._cboCustomerType_2.Tag = "cboCustomerType"
		Me._cboCustomerTerms_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustomerTerms_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustomerTerms_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCustomerTerms_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustomerTerms_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustomerTerms_2.Location = New System.Drawing.Point(552, 409)
		Me._cboCustomerTerms_2.Name = "_cboCustomerTerms_2"
		Me._cboCustomerTerms_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustomerTerms_2.Size = New System.Drawing.Size(92, 22)
		Me._cboCustomerTerms_2.TabIndex = 516
		Me._cboCustomerTerms_2.Tag = "cboCustomerTerms"
		Me._cboCustomerTerms_2.Visible = False
		Me.Label49.AutoSize = True
		Me.Label49.Location = New System.Drawing.Point(665, 449)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(37, 14)
		Me.Label49.TabIndex = 473
		Me.Label49.Text = "Promo"
		Me.Label43.AutoSize = True
		Me.Label43.Location = New System.Drawing.Point(665, 448)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(37, 14)
		Me.Label43.TabIndex = 473
		Me.Label43.Text = "Promo"
		Me.Label48.AutoSize = True
		Me.Label48.Location = New System.Drawing.Point(661, 425)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(44, 14)
		Me.Label48.TabIndex = 472
		Me.Label48.Text = "Cashier"
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(661, 424)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(44, 14)
		Me.Label45.TabIndex = 472
		Me.Label45.Text = "Cashier"
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(663, 401)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(39, 14)
		Me.Label47.TabIndex = 471
		Me.Label47.Text = "Assoc"
		Me.Label46.AutoSize = True
		Me.Label46.Location = New System.Drawing.Point(663, 400)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(39, 14)
		Me.Label46.TabIndex = 471
		Me.Label46.Text = "Assoc"
		Me._fraOrderStatus_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_2.Controls.Add(Me._txtOrderStatusCodesPending_2)
		Me._fraOrderStatus_2.Controls.Add(Me._chkStatusIgnoreIfBlank_2)
		Me._fraOrderStatus_2.Controls.Add(Me._txtOrderStatusCodesAccept_2)
		Me._fraOrderStatus_2.Controls.Add(Me._txtOrderStatusCodesIgnore_2)
		Me._fraOrderStatus_2.Controls.Add(Me._lbl_7)
		Me._fraOrderStatus_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_2.Location = New System.Drawing.Point(8, 144)
		Me._fraOrderStatus_2.Name = "_fraOrderStatus_2"
		Me._fraOrderStatus_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_2.Size = New System.Drawing.Size(393, 137)
		Me._fraOrderStatus_2.TabIndex = 470
		Me._fraOrderStatus_2.TabStop = False
		Me._fraOrderStatus_2.Text = "Order Status Values / Codes Ignore - Accept"
		Me._txtOrderStatusCodesPending_2.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_2.Location = New System.Drawing.Point(96, 88)
		Me._txtOrderStatusCodesPending_2.MaxLength = 0
		Me._txtOrderStatusCodesPending_2.Name = "_txtOrderStatusCodesPending_2"
		Me._txtOrderStatusCodesPending_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_2.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesPending_2.TabIndex = 474
		Me._txtOrderStatusCodesPending_2.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_2, "Separate values by commas if found in the status code will mark the transaction a" & "s pending")
		Me._chkStatusIgnoreIfBlank_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_2.Location = New System.Drawing.Point(96, 72)
		Me._chkStatusIgnoreIfBlank_2.Name = "_chkStatusIgnoreIfBlank_2"
		Me._chkStatusIgnoreIfBlank_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_2.Size = New System.Drawing.Size(193, 17)
		Me._chkStatusIgnoreIfBlank_2.TabIndex = 473
		Me._chkStatusIgnoreIfBlank_2.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_2.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_2.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAccept_2.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_2.Location = New System.Drawing.Point(96, 56)
		Me._txtOrderStatusCodesAccept_2.MaxLength = 0
		Me._txtOrderStatusCodesAccept_2.Name = "_txtOrderStatusCodesAccept_2"
		Me._txtOrderStatusCodesAccept_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_2.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesAccept_2.TabIndex = 472
		Me._txtOrderStatusCodesAccept_2.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_2, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_2.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_2.Location = New System.Drawing.Point(96, 24)
		Me._txtOrderStatusCodesIgnore_2.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_2.Name = "_txtOrderStatusCodesIgnore_2"
		Me._txtOrderStatusCodesIgnore_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_2.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesIgnore_2.TabIndex = 471
		Me._txtOrderStatusCodesIgnore_2.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_2, "Separate each value by a comma")
		Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_7.Location = New System.Drawing.Point(8, 24)
		Me._lbl_7.Name = "_lbl_7"
		Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_7.Size = New System.Drawing.Size(73, 89)
		Me._lbl_7.TabIndex = 475
		Me._lbl_7.Text = "Ignore Codes                         OR                    Accept                                     Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_7, "This is the status code in the order (i.e. for canceled) that is part of the ord" &
		"er.")
		Me._chkUseShipIfNoBill_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipIfNoBill_2.Checked = True
		Me._chkUseShipIfNoBill_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipIfNoBill_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipIfNoBill_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipIfNoBill_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipIfNoBill_2.Location = New System.Drawing.Point(416, 440)
		Me._chkUseShipIfNoBill_2.Name = "_chkUseShipIfNoBill_2"
		Me._chkUseShipIfNoBill_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipIfNoBill_2.Size = New System.Drawing.Size(193, 22)
		Me._chkUseShipIfNoBill_2.TabIndex = 318
		Me._chkUseShipIfNoBill_2.Tag = "chkUseShipIfNoBill"
		Me._chkUseShipIfNoBill_2.Text = "Use Shipping Name if no Billing "
		Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_2, "Uses all parts of Adreess (Silver Edition or Better)")
		Me._chkUseShipIfNoBill_2.UseVisualStyleBackColor = False
		Me._chkUseShipAddrIfNoBill_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipAddrIfNoBill_2.Checked = True
		Me._chkUseShipAddrIfNoBill_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipAddrIfNoBill_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipAddrIfNoBill_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipAddrIfNoBill_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipAddrIfNoBill_2.Location = New System.Drawing.Point(416, 456)
		Me._chkUseShipAddrIfNoBill_2.Name = "_chkUseShipAddrIfNoBill_2"
		Me._chkUseShipAddrIfNoBill_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipAddrIfNoBill_2.Size = New System.Drawing.Size(193, 27)
		Me._chkUseShipAddrIfNoBill_2.TabIndex = 317
		Me._chkUseShipAddrIfNoBill_2.Tag = "chkUseShipAddrIfNoBill"
		Me._chkUseShipAddrIfNoBill_2.Text = "Use Shipping Address is no Billing"
		Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_2, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
		Me._chkUseShipAddrIfNoBill_2.UseVisualStyleBackColor = False
		Me._cboRep_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboRep_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboRep_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboRep_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboRep_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboRep_2.Location = New System.Drawing.Point(708, 395)
		Me._cboRep_2.Name = "_cboRep_2"
		Me._cboRep_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboRep_2.Size = New System.Drawing.Size(89, 22)
		Me._cboRep_2.TabIndex = 316
		Me._cboRep_2.Tag = "cboRep"
		Me.ToolTip1.SetToolTip(Me._cboRep_2, "This rep will be used as a default if not from Store (Silver Edition or Better)")
		Me._chkUseItemCodeInCart4ShipItem_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart4ShipItem_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart4ShipItem_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart4ShipItem_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart4ShipItem_2.Location = New System.Drawing.Point(8, 399)
		Me._chkUseItemCodeInCart4ShipItem_2.Name = "_chkUseItemCodeInCart4ShipItem_2"
		Me._chkUseItemCodeInCart4ShipItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart4ShipItem_2.Size = New System.Drawing.Size(281, 18)
		Me._chkUseItemCodeInCart4ShipItem_2.TabIndex = 315
		Me._chkUseItemCodeInCart4ShipItem_2.Tag = "chkUseItemCodeInCart4ShipItem"
		Me._chkUseItemCodeInCart4ShipItem_2.Text = "Use Item Code In Cart for ShipMethod Item"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_2, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart4ShipItem_2.UseVisualStyleBackColor = False
		Me._txtStoreName_2.AcceptsReturn = True
		Me._txtStoreName_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreName_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreName_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreName_2.Location = New System.Drawing.Point(295, 56)
		Me._txtStoreName_2.MaxLength = 0
		Me._txtStoreName_2.Name = "_txtStoreName_2"
		Me._txtStoreName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreName_2.Size = New System.Drawing.Size(158, 20)
		Me._txtStoreName_2.TabIndex = 314
		Me._txtStoreName_2.Tag = "txtStoreName"
		Me._Frame8_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_2.Controls.Add(Me._chkUseItemCodeInCart_2)
		Me._Frame8_2.Controls.Add(Me._optCartDiscInField_2)
		Me._Frame8_2.Controls.Add(Me._chkCartDiscountPutItemInDesc_2)
		Me._Frame8_2.Controls.Add(Me._optCartDiscInItemDesc_2)
		Me._Frame8_2.Controls.Add(Me._chkCartDiscountIDMatchCase_2)
		Me._Frame8_2.Controls.Add(Me._chkCartDiscountIDEntire_2)
		Me._Frame8_2.Controls.Add(Me._optCartDiscInItemName_2)
		Me._Frame8_2.Controls.Add(Me._optCartDiscInItemType_2)
		Me._Frame8_2.Controls.Add(Me._txtCartDiscountID_2)
		Me._Frame8_2.Controls.Add(Me._lbl_8)
		Me._Frame8_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_2.Location = New System.Drawing.Point(8, 280)
		Me._Frame8_2.Name = "_Frame8_2"
		Me._Frame8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_2.Size = New System.Drawing.Size(393, 113)
		Me._Frame8_2.TabIndex = 303
		Me._Frame8_2.TabStop = False
		Me._Frame8_2.Text = "Discount / Coupon / Gift Certificates Identifiers"
		Me._Frame8_2.Visible = False
		Me._chkUseItemCodeInCart_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart_2.Location = New System.Drawing.Point(8, 88)
		Me._chkUseItemCodeInCart_2.Name = "_chkUseItemCodeInCart_2"
		Me._chkUseItemCodeInCart_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart_2.Size = New System.Drawing.Size(169, 17)
		Me._chkUseItemCodeInCart_2.TabIndex = 312
		Me._chkUseItemCodeInCart_2.Tag = "chkUseItemCodeInCart"
		Me._chkUseItemCodeInCart_2.Text = "Use Item Code In Cart"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_2, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart_2.UseVisualStyleBackColor = False
		Me._optCartDiscInField_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInField_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInField_2.Enabled = False
		Me._optCartDiscInField_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInField_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInField_2.Location = New System.Drawing.Point(144, 64)
		Me._optCartDiscInField_2.Name = "_optCartDiscInField_2"
		Me._optCartDiscInField_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInField_2.Size = New System.Drawing.Size(113, 17)
		Me._optCartDiscInField_2.TabIndex = 311
		Me._optCartDiscInField_2.TabStop = True
		Me._optCartDiscInField_2.Tag = "optCartDiscInField"
		Me._optCartDiscInField_2.Text = "In Field not an Item"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInField_2, "In the cart has a separate field for Coupons or Certificates and they not not Ite" &
		"ms (for testing only)")
		Me._optCartDiscInField_2.UseVisualStyleBackColor = False
		Me._chkCartDiscountPutItemInDesc_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountPutItemInDesc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountPutItemInDesc_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountPutItemInDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountPutItemInDesc_2.Location = New System.Drawing.Point(264, 48)
		Me._chkCartDiscountPutItemInDesc_2.Name = "_chkCartDiscountPutItemInDesc_2"
		Me._chkCartDiscountPutItemInDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountPutItemInDesc_2.Size = New System.Drawing.Size(113, 17)
		Me._chkCartDiscountPutItemInDesc_2.TabIndex = 310
		Me._chkCartDiscountPutItemInDesc_2.Tag = "chkCartDiscountPutItemInDesc"
		Me._chkCartDiscountPutItemInDesc_2.Text = "Put Item In Desc"
		Me._chkCartDiscountPutItemInDesc_2.UseVisualStyleBackColor = False
		Me._optCartDiscInItemDesc_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemDesc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemDesc_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemDesc_2.Location = New System.Drawing.Point(144, 48)
		Me._optCartDiscInItemDesc_2.Name = "_optCartDiscInItemDesc_2"
		Me._optCartDiscInItemDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemDesc_2.Size = New System.Drawing.Size(113, 17)
		Me._optCartDiscInItemDesc_2.TabIndex = 309
		Me._optCartDiscInItemDesc_2.TabStop = True
		Me._optCartDiscInItemDesc_2.Tag = "optCartDiscInItemDesc"
		Me._optCartDiscInItemDesc_2.Text = "In Item Description"
		Me._optCartDiscInItemDesc_2.UseVisualStyleBackColor = False
		Me._chkCartDiscountIDMatchCase_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountIDMatchCase_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountIDMatchCase_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountIDMatchCase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountIDMatchCase_2.Location = New System.Drawing.Point(264, 32)
		Me._chkCartDiscountIDMatchCase_2.Name = "_chkCartDiscountIDMatchCase_2"
		Me._chkCartDiscountIDMatchCase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountIDMatchCase_2.Size = New System.Drawing.Size(113, 17)
		Me._chkCartDiscountIDMatchCase_2.TabIndex = 308
		Me._chkCartDiscountIDMatchCase_2.Tag = "chkCartDiscountIDMatchCase"
		Me._chkCartDiscountIDMatchCase_2.Text = "Match Case"
		Me._chkCartDiscountIDMatchCase_2.UseVisualStyleBackColor = False
		Me._chkCartDiscountIDEntire_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountIDEntire_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountIDEntire_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountIDEntire_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountIDEntire_2.Location = New System.Drawing.Point(264, 16)
		Me._chkCartDiscountIDEntire_2.Name = "_chkCartDiscountIDEntire_2"
		Me._chkCartDiscountIDEntire_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountIDEntire_2.Size = New System.Drawing.Size(105, 17)
		Me._chkCartDiscountIDEntire_2.TabIndex = 307
		Me._chkCartDiscountIDEntire_2.Tag = "chkCartDiscountIDEntire"
		Me._chkCartDiscountIDEntire_2.Text = "Check Entire field"
		Me.ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_2, "Check this if the entire field must match otherwise is the string is there is it " &
		"a disount.")
		Me._chkCartDiscountIDEntire_2.UseVisualStyleBackColor = False
		Me._optCartDiscInItemName_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemName_2.Location = New System.Drawing.Point(144, 32)
		Me._optCartDiscInItemName_2.Name = "_optCartDiscInItemName_2"
		Me._optCartDiscInItemName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemName_2.Size = New System.Drawing.Size(89, 17)
		Me._optCartDiscInItemName_2.TabIndex = 306
		Me._optCartDiscInItemName_2.TabStop = True
		Me._optCartDiscInItemName_2.Tag = "optCartDiscInItemName"
		Me._optCartDiscInItemName_2.Text = "In Item Name"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_2, "In the Item Type (if present)")
		Me._optCartDiscInItemName_2.UseVisualStyleBackColor = False
		Me._optCartDiscInItemType_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemType_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemType_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemType_2.Location = New System.Drawing.Point(144, 16)
		Me._optCartDiscInItemType_2.Name = "_optCartDiscInItemType_2"
		Me._optCartDiscInItemType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemType_2.Size = New System.Drawing.Size(89, 17)
		Me._optCartDiscInItemType_2.TabIndex = 305
		Me._optCartDiscInItemType_2.TabStop = True
		Me._optCartDiscInItemType_2.Tag = "optCartDiscInItemType"
		Me._optCartDiscInItemType_2.Text = "In Item Type"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_2, "In the Item Type (if present)")
		Me._optCartDiscInItemType_2.UseVisualStyleBackColor = False
		Me._txtCartDiscountID_2.AcceptsReturn = True
		Me._txtCartDiscountID_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountID_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountID_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountID_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountID_2.Location = New System.Drawing.Point(8, 48)
		Me._txtCartDiscountID_2.MaxLength = 0
		Me._txtCartDiscountID_2.Name = "_txtCartDiscountID_2"
		Me._txtCartDiscountID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountID_2.Size = New System.Drawing.Size(105, 20)
		Me._txtCartDiscountID_2.TabIndex = 304
		Me._txtCartDiscountID_2.Tag = "txtCartDiscountID"
		Me._txtCartDiscountID_2.Text = "Coupon"
		Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_8.Location = New System.Drawing.Point(8, 16)
		Me._lbl_8.Name = "_lbl_8"
		Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_8.Size = New System.Drawing.Size(129, 25)
		Me._lbl_8.TabIndex = 313
		Me._lbl_8.Text = "Cart Discount (Coupon / Gift Cert)) ID"
		Me._txtCartID_2.AcceptsReturn = True
		Me._txtCartID_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartID_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartID_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartID_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartID_2.Location = New System.Drawing.Point(8, 120)
		Me._txtCartID_2.MaxLength = 0
		Me._txtCartID_2.Name = "_txtCartID_2"
		Me._txtCartID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartID_2.Size = New System.Drawing.Size(193, 20)
		Me._txtCartID_2.TabIndex = 302
		Me._txtCartID_2.Tag = "txtCartID"
		Me.ToolTip1.SetToolTip(Me._txtCartID_2, "For ODBC and carts requiring a user id")
		Me._txtPW_2.AcceptsReturn = True
		Me._txtPW_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtPW_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPW_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPW_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtPW_2.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me._txtPW_2.Location = New System.Drawing.Point(200, 120)
		Me._txtPW_2.MaxLength = 0
		Me._txtPW_2.Name = "_txtPW_2"
		Me._txtPW_2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me._txtPW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPW_2.Size = New System.Drawing.Size(105, 20)
		Me._txtPW_2.TabIndex = 301
		Me._txtPW_2.Tag = "txtPW"
		Me.ToolTip1.SetToolTip(Me._txtPW_2, "For ODBC and some carts that require a user password. This is normally NOT used " &
		"for carts.")
		Me._txtCartPath_2.AcceptsReturn = True
		Me._txtCartPath_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPath_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPath_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPath_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPath_2.Location = New System.Drawing.Point(8, 80)
		Me._txtCartPath_2.MaxLength = 0
		Me._txtCartPath_2.Name = "_txtCartPath_2"
		Me._txtCartPath_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPath_2.Size = New System.Drawing.Size(473, 20)
		Me._txtCartPath_2.TabIndex = 300
		Me._txtCartPath_2.Tag = "txtCartPath"
		Me.ToolTip1.SetToolTip(Me._txtCartPath_2, "Additional Path or string required by the cart or script.")
		Me._txtAuthCode_2.AcceptsReturn = True
		Me._txtAuthCode_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtAuthCode_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAuthCode_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAuthCode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtAuthCode_2.Location = New System.Drawing.Point(304, 120)
		Me._txtAuthCode_2.MaxLength = 0
		Me._txtAuthCode_2.Name = "_txtAuthCode_2"
		Me._txtAuthCode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAuthCode_2.Size = New System.Drawing.Size(89, 20)
		Me._txtAuthCode_2.TabIndex = 299
		Me._txtAuthCode_2.Tag = "txtAuthCode"
		Me.ToolTip1.SetToolTip(Me._txtAuthCode_2, "For carts requiring an authorization code (Pageville)")
		Me._txtTrnsNoPrefix_2.AcceptsReturn = True
		Me._txtTrnsNoPrefix_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_2.Location = New System.Drawing.Point(312, 32)
		Me._txtTrnsNoPrefix_2.MaxLength = 0
		Me._txtTrnsNoPrefix_2.Name = "_txtTrnsNoPrefix_2"
		Me._txtTrnsNoPrefix_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_2.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_2.TabIndex = 298
		Me._txtTrnsNoPrefix_2.Tag = "txtTrnsNoPrefix"
		Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_2, "This will be appended to the beginning of the QBPOS transaction #.")
		Me._cboCart_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCart_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCart_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCart_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCart_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCart_2.Location = New System.Drawing.Point(432, 32)
		Me._cboCart_2.Name = "_cboCart_2"
		Me._cboCart_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCart_2.Size = New System.Drawing.Size(257, 22)
		Me._cboCart_2.TabIndex = 297
		Me._cboCart_2.Tag = "cboCart"
		Me.ToolTip1.SetToolTip(Me._cboCart_2, "Select the cart for this store")
		Me._txtBaseURL_2.AcceptsReturn = True
		Me._txtBaseURL_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtBaseURL_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBaseURL_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBaseURL_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtBaseURL_2.Location = New System.Drawing.Point(8, 32)
		Me._txtBaseURL_2.MaxLength = 0
		Me._txtBaseURL_2.Name = "_txtBaseURL_2"
		Me._txtBaseURL_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBaseURL_2.Size = New System.Drawing.Size(289, 20)
		Me._txtBaseURL_2.TabIndex = 296
		Me._txtBaseURL_2.Tag = "txtBaseURL"
		Me.ToolTip1.SetToolTip(Me._txtBaseURL_2, "Use for Carts that support direct downloading")
		Me._Frame2_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_2.Controls.Add(Me._optCustLastAndFirst_2)
		Me._Frame2_2.Controls.Add(Me._optCustLName_2)
		Me._Frame2_2.Controls.Add(Me.Label52)
		Me._Frame2_2.Controls.Add(Me._chkDontUseNameAsShipAddress1_2)
		Me._Frame2_2.Controls.Add(Me._chkDontUseNameAsBilAddress1_2)
		Me._Frame2_2.Controls.Add(Me._optCustNotSetUp_2)
		Me._Frame2_2.Controls.Add(Me._optCust1Name_2)
		Me._Frame2_2.Controls.Add(Me._optCustNamePhone_2)
		Me._Frame2_2.Controls.Add(Me._optCustNameOnly_2)
		Me._Frame2_2.Controls.Add(Me._optNameEmail_2)
		Me._Frame2_2.Controls.Add(Me._optCustFLNamePhone_2)
		Me._Frame2_2.Controls.Add(Me._optCustLFName_2)
		Me._Frame2_2.Controls.Add(Me._optCustFLName_2)
		Me._Frame2_2.Controls.Add(Me._optCustLFNamePhone_2)
		Me._Frame2_2.Controls.Add(Me._txtNamePhoneDigits_2)
		Me._Frame2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_2.Location = New System.Drawing.Point(400, 144)
		Me._Frame2_2.Name = "_Frame2_2"
		Me._Frame2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_2.Size = New System.Drawing.Size(395, 217)
		Me._Frame2_2.TabIndex = 284
		Me._Frame2_2.TabStop = False
		Me._Frame2_2.Text = "QBPOS Customer Name Is:"
		Me.ToolTip1.SetToolTip(Me._Frame2_2, "The name in QBPOS may be different from the Cart. Please select what the QBPOS na" &
		"me will be.")
		Me._optCustLastAndFirst_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLastAndFirst_2.Checked = True
		Me._optCustLastAndFirst_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLastAndFirst_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLastAndFirst_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLastAndFirst_2.Location = New System.Drawing.Point(8, 12)
		Me._optCustLastAndFirst_2.Name = "_optCustLastAndFirst_2"
		Me._optCustLastAndFirst_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLastAndFirst_2.Size = New System.Drawing.Size(100, 20)
		Me._optCustLastAndFirst_2.TabIndex = 504
		Me._optCustLastAndFirst_2.TabStop = True
		Me._optCustLastAndFirst_2.Tag = "optCustLastAndFirst"
		Me._optCustLastAndFirst_2.Text = "Last And First"
		Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_2, "Requires both names from source")
		Me._optCustLastAndFirst_2.UseVisualStyleBackColor = False
		Me._optCustLName_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLName_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLName_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLName_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLName_2.Location = New System.Drawing.Point(127, 12)
		Me._optCustLName_2.Name = "_optCustLName_2"
		Me._optCustLName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLName_2.Size = New System.Drawing.Size(89, 20)
		Me._optCustLName_2.TabIndex = 502
		Me._optCustLName_2.Tag = "optCustLName"
		Me._optCustLName_2.Text = "Last Name"
		Me.ToolTip1.SetToolTip(Me._optCustLName_2, "Use the Last Name if not there the full name")
		Me._optCustLName_2.UseVisualStyleBackColor = False
		Me.Label52.AutoSize = True
		Me.Label52.Location = New System.Drawing.Point(305, 12)
		Me.Label52.Name = "Label52"
		Me.Label52.Size = New System.Drawing.Size(71, 14)
		Me.Label52.TabIndex = 501
		Me.Label52.Text = "Phone# digits"
		Me.ToolTip1.SetToolTip(Me.Label52, "No. of phone # digits from the right")
		Me._chkDontUseNameAsShipAddress1_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsShipAddress1_2.Checked = True
		Me._chkDontUseNameAsShipAddress1_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsShipAddress1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsShipAddress1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsShipAddress1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsShipAddress1_2.Location = New System.Drawing.Point(32, 175)
		Me._chkDontUseNameAsShipAddress1_2.Name = "_chkDontUseNameAsShipAddress1_2"
		Me._chkDontUseNameAsShipAddress1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsShipAddress1_2.Size = New System.Drawing.Size(233, 16)
		Me._chkDontUseNameAsShipAddress1_2.TabIndex = 496
		Me._chkDontUseNameAsShipAddress1_2.Tag = "chkDontUseNameAsShipAddress1"
		Me._chkDontUseNameAsShipAddress1_2.Text = "Don't Use Name as Ship Address 1"
		Me._chkDontUseNameAsShipAddress1_2.UseVisualStyleBackColor = False
		Me._chkDontUseNameAsBilAddress1_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsBilAddress1_2.Checked = True
		Me._chkDontUseNameAsBilAddress1_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsBilAddress1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsBilAddress1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsBilAddress1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsBilAddress1_2.Location = New System.Drawing.Point(32, 160)
		Me._chkDontUseNameAsBilAddress1_2.Name = "_chkDontUseNameAsBilAddress1_2"
		Me._chkDontUseNameAsBilAddress1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsBilAddress1_2.Size = New System.Drawing.Size(193, 17)
		Me._chkDontUseNameAsBilAddress1_2.TabIndex = 295
		Me._chkDontUseNameAsBilAddress1_2.Tag = "chkDontUseNameAsBilAddress1"
		Me._chkDontUseNameAsBilAddress1_2.Text = "Don't Use Name as Bill Address 1"
		Me._chkDontUseNameAsBilAddress1_2.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNotSetUp_2.Checked = True
		Me._optCustNotSetUp_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNotSetUp_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNotSetUp_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNotSetUp_2.Location = New System.Drawing.Point(8, 191)
		Me._optCustNotSetUp_2.Name = "_optCustNotSetUp_2"
		Me._optCustNotSetUp_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNotSetUp_2.Size = New System.Drawing.Size(89, 22)
		Me._optCustNotSetUp_2.TabIndex = 294
		Me._optCustNotSetUp_2.TabStop = True
		Me._optCustNotSetUp_2.Tag = "optCustNotSetUp"
		Me._optCustNotSetUp_2.Text = "Not Setup"
		Me._optCustNotSetUp_2.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_2.Visible = False
		Me._optCust1Name_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCust1Name_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCust1Name_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCust1Name_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCust1Name_2.Location = New System.Drawing.Point(8, 142)
		Me._optCust1Name_2.Name = "_optCust1Name_2"
		Me._optCust1Name_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCust1Name_2.Size = New System.Drawing.Size(185, 16)
		Me._optCust1Name_2.TabIndex = 293
		Me._optCust1Name_2.Tag = "optCust1Name"
		Me._optCust1Name_2.Text = "Use 1 Name Below"
		Me.ToolTip1.SetToolTip(Me._optCust1Name_2, "Force all transactions to use the 1 name below.")
		Me._optCust1Name_2.UseVisualStyleBackColor = False
		Me._optCustNamePhone_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNamePhone_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNamePhone_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNamePhone_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNamePhone_2.Location = New System.Drawing.Point(8, 119)
		Me._optCustNamePhone_2.Name = "_optCustNamePhone_2"
		Me._optCustNamePhone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNamePhone_2.Size = New System.Drawing.Size(193, 16)
		Me._optCustNamePhone_2.TabIndex = 292
		Me._optCustNamePhone_2.Tag = "optCustNamePhone"
		Me._optCustNamePhone_2.Text = "Name Phone (only alphanumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustNamePhone_2, "Name field from the cart plus the number of phone digits as specified above")
		Me._optCustNamePhone_2.UseVisualStyleBackColor = False
		Me._optCustNameOnly_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNameOnly_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNameOnly_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	End Sub
#End Region
End Class
