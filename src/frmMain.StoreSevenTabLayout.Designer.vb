Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
		Me._cboCurrency_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCurrency_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCurrency_6.Location = New System.Drawing.Point(616, 11)
		Me._cboCurrency_6.Name = "_cboCurrency_6"
		Me._cboCurrency_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCurrency_6.Size = New System.Drawing.Size(131, 22)
		Me._cboCurrency_6.TabIndex = 492
		Me._cboCurrency_6.Tag = "cboCurrency"
		Me.ToolTip1.SetToolTip(Me._cboCurrency_6, "Force the currency for all transactions and customers from this store (Gold Editi" & _
				"on or Better)")
		Me.Label81.AutoSize = True
		Me.Label81.Location = New System.Drawing.Point(660, 451)
		Me.Label81.Name = "Label81"
		Me.Label81.Size = New System.Drawing.Size(37, 14)
		Me.Label81.TabIndex = 491
		Me.Label81.Text = "Promo"
		Me.Label82.AutoSize = True
		Me.Label82.Location = New System.Drawing.Point(656, 427)
		Me.Label82.Name = "Label82"
		Me.Label82.Size = New System.Drawing.Size(44, 14)
		Me.Label82.TabIndex = 490
		Me.Label82.Text = "Cashier"
		Me.Label83.AutoSize = True
		Me.Label83.Location = New System.Drawing.Point(658, 403)
		Me.Label83.Name = "Label83"
		Me.Label83.Size = New System.Drawing.Size(39, 14)
		Me.Label83.TabIndex = 489
		Me.Label83.Text = "Assoc"
		Me._txtPromoCode_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtPromoCode_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._txtPromoCode_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPromoCode_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtPromoCode_6.Location = New System.Drawing.Point(703, 449)
		Me._txtPromoCode_6.Name = "_txtPromoCode_6"
		Me._txtPromoCode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPromoCode_6.Size = New System.Drawing.Size(89, 20)
		Me._txtPromoCode_6.TabIndex = 192
		Me._txtPromoCode_6.Tag = "txtPromoCode"
		Me.ToolTip1.SetToolTip(Me._txtPromoCode_6, "PromoCode (Silver Edition or Better)")
		Me._cboCashier_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboCashier_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCashier_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCashier_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCashier_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCashier_6.Location = New System.Drawing.Point(703, 424)
		Me._cboCashier_6.Name = "_cboCashier_6"
		Me._cboCashier_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCashier_6.Size = New System.Drawing.Size(89, 22)
		Me._cboCashier_6.TabIndex = 192
		Me._cboCashier_6.Tag = "cboCashier"
		Me.ToolTip1.SetToolTip(Me._cboCashier_6, "Cashier (Silver Edition or Better)")
		Me._fraOrderStatus_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_6.Controls.Add(Me._txtOrderStatusCodesPending_6)
		Me._fraOrderStatus_6.Controls.Add(Me._chkStatusIgnoreIfBlank_6)
		Me._fraOrderStatus_6.Controls.Add(Me._txtOrderStatusCodesAccept_6)
		Me._fraOrderStatus_6.Controls.Add(Me._txtOrderStatusCodesIgnore_6)
		Me._fraOrderStatus_6.Controls.Add(Me.Label84)
		Me._fraOrderStatus_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_6.Location = New System.Drawing.Point(8, 144)
		Me._fraOrderStatus_6.Name = "_fraOrderStatus_6"
		Me._fraOrderStatus_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_6.Size = New System.Drawing.Size(393, 137)
		Me._fraOrderStatus_6.TabIndex = 488
		Me._fraOrderStatus_6.TabStop = False
		Me._fraOrderStatus_6.Text = "Order Status Values / Codes Ignore - Accept"
		Me._txtOrderStatusCodesPending_6.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_6.Location = New System.Drawing.Point(96, 88)
		Me._txtOrderStatusCodesPending_6.MaxLength = 0
		Me._txtOrderStatusCodesPending_6.Name = "_txtOrderStatusCodesPending_6"
		Me._txtOrderStatusCodesPending_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_6.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesPending_6.TabIndex = 492
		Me._txtOrderStatusCodesPending_6.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_6, "Separate values by commas if found in the status code will mark the transaction a" & _
				"s pending")
		Me._chkStatusIgnoreIfBlank_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_6.Location = New System.Drawing.Point(96, 72)
		Me._chkStatusIgnoreIfBlank_6.Name = "_chkStatusIgnoreIfBlank_6"
		Me._chkStatusIgnoreIfBlank_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_6.Size = New System.Drawing.Size(193, 17)
		Me._chkStatusIgnoreIfBlank_6.TabIndex = 491
		Me._chkStatusIgnoreIfBlank_6.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_6.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_6.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAccept_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_6.Location = New System.Drawing.Point(96, 56)
		Me._txtOrderStatusCodesAccept_6.MaxLength = 0
		Me._txtOrderStatusCodesAccept_6.Name = "_txtOrderStatusCodesAccept_6"
		Me._txtOrderStatusCodesAccept_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_6.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesAccept_6.TabIndex = 490
		Me._txtOrderStatusCodesAccept_6.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_6, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_6.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_6.Location = New System.Drawing.Point(96, 24)
		Me._txtOrderStatusCodesIgnore_6.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_6.Name = "_txtOrderStatusCodesIgnore_6"
		Me._txtOrderStatusCodesIgnore_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_6.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesIgnore_6.TabIndex = 489
		Me._txtOrderStatusCodesIgnore_6.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_6, "Separate each value by a comma")
		Me.Label84.BackColor = System.Drawing.SystemColors.Control
		Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label84.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label84.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label84.Location = New System.Drawing.Point(8, 24)
		Me.Label84.Name = "Label84"
		Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label84.Size = New System.Drawing.Size(73, 89)
		Me.Label84.TabIndex = 493
		Me.Label84.Text = "Ignore Codes                         OR                    Accept                                     Pending"
		Me.ToolTip1.SetToolTip(Me.Label84, "This is the status code in the order (i.e. for canceled) that is part of the ord" & _
				"er.")
		Me._chkUseShipIfNoBill_6.AutoSize = True
		Me._chkUseShipIfNoBill_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipIfNoBill_6.Checked = True
		Me._chkUseShipIfNoBill_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipIfNoBill_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipIfNoBill_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipIfNoBill_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipIfNoBill_6.Location = New System.Drawing.Point(416, 440)
		Me._chkUseShipIfNoBill_6.Name = "_chkUseShipIfNoBill_6"
		Me._chkUseShipIfNoBill_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipIfNoBill_6.Size = New System.Drawing.Size(176, 18)
		Me._chkUseShipIfNoBill_6.TabIndex = 453
		Me._chkUseShipIfNoBill_6.Tag = "chkUseShipIfNoBill"
		Me._chkUseShipIfNoBill_6.Text = "Use Shipping Name if no Billing "
		Me._chkUseShipIfNoBill_6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
		Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_6, "Uses all parts of Adreess (Silver Edition or Better)")
		Me._chkUseShipIfNoBill_6.UseVisualStyleBackColor = False
		Me._chkUseShipAddrIfNoBill_6.AutoSize = True
		Me._chkUseShipAddrIfNoBill_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipAddrIfNoBill_6.Checked = True
		Me._chkUseShipAddrIfNoBill_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipAddrIfNoBill_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipAddrIfNoBill_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipAddrIfNoBill_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipAddrIfNoBill_6.Location = New System.Drawing.Point(416, 456)
		Me._chkUseShipAddrIfNoBill_6.Name = "_chkUseShipAddrIfNoBill_6"
		Me._chkUseShipAddrIfNoBill_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipAddrIfNoBill_6.Size = New System.Drawing.Size(189, 18)
		Me._chkUseShipAddrIfNoBill_6.TabIndex = 452
		Me._chkUseShipAddrIfNoBill_6.Tag = "chkUseShipAddrIfNoBill"
		Me._chkUseShipAddrIfNoBill_6.Text = "Use Shipping Address is no Billing"
		Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_6, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
		Me._chkUseShipAddrIfNoBill_6.UseVisualStyleBackColor = False
		Me._cboRep_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboRep_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboRep_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboRep_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboRep_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboRep_6.Location = New System.Drawing.Point(703, 400)
		Me._cboRep_6.Name = "_cboRep_6"
		Me._cboRep_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboRep_6.Size = New System.Drawing.Size(89, 22)
		Me._cboRep_6.TabIndex = 451
		Me._cboRep_6.Tag = "cboRep"
		Me.ToolTip1.SetToolTip(Me._cboRep_6, "This rep will be used as a default if not from Store (Silver Edition or Better)")
		Me._chkUseItemCodeInCart4ShipItem_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart4ShipItem_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart4ShipItem_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart4ShipItem_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart4ShipItem_6.Location = New System.Drawing.Point(8, 400)
		Me._chkUseItemCodeInCart4ShipItem_6.Name = "_chkUseItemCodeInCart4ShipItem_6"
		Me._chkUseItemCodeInCart4ShipItem_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart4ShipItem_6.Size = New System.Drawing.Size(245, 17)
		Me._chkUseItemCodeInCart4ShipItem_6.TabIndex = 450
		Me._chkUseItemCodeInCart4ShipItem_6.Tag = "chkUseItemCodeInCart4ShipItem"
		Me._chkUseItemCodeInCart4ShipItem_6.Text = "Use Item Code In Cart for ShipMethod Item"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_6, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart4ShipItem_6.UseVisualStyleBackColor = False
		Me._txtStoreName_6.AcceptsReturn = True
		Me._txtStoreName_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreName_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreName_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreName_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreName_6.Location = New System.Drawing.Point(272, 56)
		Me._txtStoreName_6.MaxLength = 0
		Me._txtStoreName_6.Name = "_txtStoreName_6"
		Me._txtStoreName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreName_6.Size = New System.Drawing.Size(209, 20)
		Me._txtStoreName_6.TabIndex = 449
		Me._txtStoreName_6.Tag = "txtStoreName"
		Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox7.Controls.Add(Me._chkUseItemCodeInCart_6)
		Me.GroupBox7.Controls.Add(Me._optCartDiscInField_6)
		Me.GroupBox7.Controls.Add(Me.CheckBox6)
		Me.GroupBox7.Controls.Add(Me._optCartDiscInItemDesc_6)
		Me.GroupBox7.Controls.Add(Me.CheckBox7)
		Me.GroupBox7.Controls.Add(Me.CheckBox8)
		Me.GroupBox7.Controls.Add(Me._optCartDiscInItemName_6)
		Me.GroupBox7.Controls.Add(Me._optCartDiscInItemType_6)
		Me.GroupBox7.Controls.Add(Me._txtCartDiscountID_6)
		Me.GroupBox7.Controls.Add(Me.Label85)
		Me.GroupBox7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox7.Location = New System.Drawing.Point(8, 280)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox7.Size = New System.Drawing.Size(393, 113)
		Me.GroupBox7.TabIndex = 438
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Discount / Coupon / Gift Certificates Identifiers"
		Me.GroupBox7.Visible = False
		Me._chkUseItemCodeInCart_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart_6.Location = New System.Drawing.Point(8, 88)
		Me._chkUseItemCodeInCart_6.Name = "_chkUseItemCodeInCart_6"
		Me._chkUseItemCodeInCart_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart_6.Size = New System.Drawing.Size(169, 17)
		Me._chkUseItemCodeInCart_6.TabIndex = 447
		Me._chkUseItemCodeInCart_6.Tag = "chkUseItemCodeInCart"
		Me._chkUseItemCodeInCart_6.Text = "Use Item Code In Cart"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_6, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart_6.UseVisualStyleBackColor = False
		Me._optCartDiscInField_6.AutoSize = True
		Me._optCartDiscInField_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInField_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInField_6.Enabled = False
		Me._optCartDiscInField_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInField_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInField_6.Location = New System.Drawing.Point(144, 64)
		Me._optCartDiscInField_6.Name = "_optCartDiscInField_6"
		Me._optCartDiscInField_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInField_6.Size = New System.Drawing.Size(113, 18)
		Me._optCartDiscInField_6.TabIndex = 446
		Me._optCartDiscInField_6.TabStop = True
		Me._optCartDiscInField_6.Tag = "optCartDiscInField"
		Me._optCartDiscInField_6.Text = "In Field not an Item"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInField_6, "In the cart has a separate field for Coupons or Certificates and they not not Ite" & _
				"ms (for testing only)")
		Me._optCartDiscInField_6.UseVisualStyleBackColor = False
		Me.CheckBox6.AutoSize = True
		Me.CheckBox6.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox6.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox6.Location = New System.Drawing.Point(264, 48)
		Me.CheckBox6.Name = "CheckBox6"
		Me.CheckBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox6.Size = New System.Drawing.Size(102, 18)
		Me.CheckBox6.TabIndex = 445
		Me.CheckBox6.Tag = "chkCartDiscountPutItemInDesc"
		Me.CheckBox6.Text = "Put Item In Desc"
		Me.CheckBox6.UseVisualStyleBackColor = False
		Me._optCartDiscInItemDesc_6.AutoSize = True
		Me._optCartDiscInItemDesc_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemDesc_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemDesc_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemDesc_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemDesc_6.Location = New System.Drawing.Point(144, 48)
		Me._optCartDiscInItemDesc_6.Name = "_optCartDiscInItemDesc_6"
		Me._optCartDiscInItemDesc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemDesc_6.Size = New System.Drawing.Size(112, 18)
		Me._optCartDiscInItemDesc_6.TabIndex = 444
		Me._optCartDiscInItemDesc_6.TabStop = True
		Me._optCartDiscInItemDesc_6.Tag = "optCartDiscInItemDesc"
		Me._optCartDiscInItemDesc_6.Text = "In Item Description"
		Me._optCartDiscInItemDesc_6.UseVisualStyleBackColor = False
		Me.CheckBox7.AutoSize = True
		Me.CheckBox7.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox7.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox7.Location = New System.Drawing.Point(264, 32)
		Me.CheckBox7.Name = "CheckBox7"
		Me.CheckBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox7.Size = New System.Drawing.Size(83, 18)
		Me.CheckBox7.TabIndex = 443
		Me.CheckBox7.Tag = "chkCartDiscountIDMatchCase"
		Me.CheckBox7.Text = "Match Case"
		Me.CheckBox7.UseVisualStyleBackColor = False
		Me.CheckBox8.AutoSize = True
		Me.CheckBox8.BackColor = System.Drawing.SystemColors.Control
		Me.CheckBox8.Cursor = System.Windows.Forms.Cursors.Default
		Me.CheckBox8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.CheckBox8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.CheckBox8.Location = New System.Drawing.Point(264, 16)
		Me.CheckBox8.Name = "CheckBox8"
		Me.CheckBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.CheckBox8.Size = New System.Drawing.Size(109, 18)
		Me.CheckBox8.TabIndex = 442
		Me.CheckBox8.Tag = "chkCartDiscountIDEntire"
		Me.CheckBox8.Text = "Check Entire field"
		Me.ToolTip1.SetToolTip(Me.CheckBox8, "Check this if the entire field must match otherwise is the string is there is it " & _
				"a disount.")
		Me.CheckBox8.UseVisualStyleBackColor = False
		Me._optCartDiscInItemName_6.AutoSize = True
		Me._optCartDiscInItemName_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemName_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemName_6.Location = New System.Drawing.Point(144, 32)
		Me._optCartDiscInItemName_6.Name = "_optCartDiscInItemName_6"
		Me._optCartDiscInItemName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemName_6.Size = New System.Drawing.Size(85, 18)
		Me._optCartDiscInItemName_6.TabIndex = 441
		Me._optCartDiscInItemName_6.TabStop = True
		Me._optCartDiscInItemName_6.Tag = "optCartDiscInItemName"
		Me._optCartDiscInItemName_6.Text = "In Item Name"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_6, "In the Item Type (if present)")
		Me._optCartDiscInItemName_6.UseVisualStyleBackColor = False
		Me._optCartDiscInItemType_6.AutoSize = True
		Me._optCartDiscInItemType_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemType_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemType_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemType_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemType_6.Location = New System.Drawing.Point(144, 16)
		Me._optCartDiscInItemType_6.Name = "_optCartDiscInItemType_6"
		Me._optCartDiscInItemType_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemType_6.Size = New System.Drawing.Size(81, 18)
		Me._optCartDiscInItemType_6.TabIndex = 440
		Me._optCartDiscInItemType_6.TabStop = True
		Me._optCartDiscInItemType_6.Tag = "optCartDiscInItemType"
		Me._optCartDiscInItemType_6.Text = "In Item Type"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_6, "In the Item Type (if present)")
		Me._optCartDiscInItemType_6.UseVisualStyleBackColor = False
		Me._txtCartDiscountID_6.AcceptsReturn = True
		Me._txtCartDiscountID_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountID_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountID_6.Location = New System.Drawing.Point(8, 48)
		Me._txtCartDiscountID_6.MaxLength = 0
		Me._txtCartDiscountID_6.Name = "_txtCartDiscountID_6"
		Me._txtCartDiscountID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountID_6.Size = New System.Drawing.Size(105, 20)
		Me._txtCartDiscountID_6.TabIndex = 439
		Me._txtCartDiscountID_6.Tag = "txtCartDiscountID"
		Me._txtCartDiscountID_6.Text = "Coupon"
		Me.Label85.BackColor = System.Drawing.SystemColors.Control
		Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label85.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label85.Location = New System.Drawing.Point(8, 16)
		Me.Label85.Name = "Label85"
		Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label85.Size = New System.Drawing.Size(129, 25)
		Me.Label85.TabIndex = 448
		Me.Label85.Text = "Cart Discount (Coupon / Gift Cert)) ID"
		Me._txtCartID_6.AcceptsReturn = True
		Me._txtCartID_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartID_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartID_6.Location = New System.Drawing.Point(8, 120)
		Me._txtCartID_6.MaxLength = 0
		Me._txtCartID_6.Name = "_txtCartID_6"
		Me._txtCartID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartID_6.Size = New System.Drawing.Size(193, 20)
		Me._txtCartID_6.TabIndex = 437
		Me._txtCartID_6.Tag = "txtCartID"
		Me.ToolTip1.SetToolTip(Me._txtCartID_6, "For ODBC and carts requiring a user id")
		Me._txtPW_6.AcceptsReturn = True
		Me._txtPW_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtPW_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPW_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPW_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtPW_6.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me._txtPW_6.Location = New System.Drawing.Point(200, 120)
		Me._txtPW_6.MaxLength = 0
		Me._txtPW_6.Name = "_txtPW_6"
		Me._txtPW_6.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me._txtPW_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPW_6.Size = New System.Drawing.Size(105, 20)
		Me._txtPW_6.TabIndex = 436
		Me._txtPW_6.Tag = "txtPW"
		Me.ToolTip1.SetToolTip(Me._txtPW_6, "For ODBC and some carts that require a user password. This is normally NOT used " & _
				"for carts.")
		Me._txtCartPath_6.AcceptsReturn = True
		Me._txtCartPath_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPath_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPath_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPath_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPath_6.Location = New System.Drawing.Point(8, 80)
		Me._txtCartPath_6.MaxLength = 0
		Me._txtCartPath_6.Name = "_txtCartPath_6"
		Me._txtCartPath_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPath_6.Size = New System.Drawing.Size(473, 20)
		Me._txtCartPath_6.TabIndex = 435
		Me._txtCartPath_6.Tag = "txtCartPath"
		Me.ToolTip1.SetToolTip(Me._txtCartPath_6, "Additional Path or string required by the cart or script.")
		Me._txtAuthCode_6.AcceptsReturn = True
		Me._txtAuthCode_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtAuthCode_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAuthCode_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAuthCode_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtAuthCode_6.Location = New System.Drawing.Point(304, 120)
		Me._txtAuthCode_6.MaxLength = 0
		Me._txtAuthCode_6.Name = "_txtAuthCode_6"
		Me._txtAuthCode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAuthCode_6.Size = New System.Drawing.Size(89, 20)
		Me._txtAuthCode_6.TabIndex = 434
		Me._txtAuthCode_6.Tag = "txtAuthCode"
		Me.ToolTip1.SetToolTip(Me._txtAuthCode_6, "For carts requiring an authorization code (Pageville)")
		Me._txtTrnsNoPrefix_6.AcceptsReturn = True
		Me._txtTrnsNoPrefix_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_6.Location = New System.Drawing.Point(312, 32)
		Me._txtTrnsNoPrefix_6.MaxLength = 0
		Me._txtTrnsNoPrefix_6.Name = "_txtTrnsNoPrefix_6"
		Me._txtTrnsNoPrefix_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_6.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_6.TabIndex = 433
		Me._txtTrnsNoPrefix_6.Tag = "txtTrnsNoPrefix"
		Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_6, "This will be appended to the beginning of the QBPOS transaction #.")
		Me._cboCart_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboCart_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCart_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCart_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCart_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCart_6.Location = New System.Drawing.Point(432, 32)
		Me._cboCart_6.Name = "_cboCart_6"
		Me._cboCart_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCart_6.Size = New System.Drawing.Size(257, 22)
		Me._cboCart_6.TabIndex = 432
		Me._cboCart_6.Tag = "cboCart"
		Me.ToolTip1.SetToolTip(Me._cboCart_6, "Select the cart for this store")
		Me._txtBaseURL_6.AcceptsReturn = True
		Me._txtBaseURL_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtBaseURL_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtBaseURL_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtBaseURL_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtBaseURL_6.Location = New System.Drawing.Point(8, 32)
		Me._txtBaseURL_6.MaxLength = 0
		Me._txtBaseURL_6.Name = "_txtBaseURL_6"
		Me._txtBaseURL_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtBaseURL_6.Size = New System.Drawing.Size(289, 20)
		Me._txtBaseURL_6.TabIndex = 431
		Me._txtBaseURL_6.Tag = "txtBaseURL"
		Me.ToolTip1.SetToolTip(Me._txtBaseURL_6, "Use for Carts that support direct downloading")
		Me._cboCustNoName_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustNoName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustNoName_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboCustNoName_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustNoName_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustNoName_6.Location = New System.Drawing.Point(400, 368)
		Me._cboCustNoName_6.Name = "_cboCustNoName_6"
		Me._cboCustNoName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustNoName_6.Size = New System.Drawing.Size(265, 22)
		Me._cboCustNoName_6.TabIndex = 418
		Me._cboCustNoName_6.Tag = "cboCustNoName"
		Me.ToolTip1.SetToolTip(Me._cboCustNoName_6, "You can force all transactions to use this one customer name by selecting 'Use 1 " & _
				"Name Below'  (above).")
		Me._cboClass_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboClass_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboClass_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboClass_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboClass_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboClass_6.Location = New System.Drawing.Point(208, 440)
		Me._cboClass_6.Name = "_cboClass_6"
		Me._cboClass_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboClass_6.Size = New System.Drawing.Size(193, 22)
		Me._cboClass_6.TabIndex = 417
		Me._cboClass_6.Tag = "cboClass"
		Me.ToolTip1.SetToolTip(Me._cboClass_6, "This Class will be used on the sales transactions that are created")
		Me.Label87.BackColor = System.Drawing.SystemColors.Control
		Me.Label87.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label87.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label87.Location = New System.Drawing.Point(8, 64)
		Me.Label87.Name = "Label87"
		Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label87.Size = New System.Drawing.Size(265, 17)
		Me.Label87.TabIndex = 460
		Me.Label87.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
		Me.Label88.BackColor = System.Drawing.SystemColors.Control
		Me.Label88.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label88.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label88.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label88.Location = New System.Drawing.Point(8, 104)
		Me.Label88.Name = "Label88"
		Me.Label88.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label88.Size = New System.Drawing.Size(385, 17)
		Me.Label88.TabIndex = 459
		Me.Label88.Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
		Me.Label89.BackColor = System.Drawing.SystemColors.Control
		Me.Label89.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label89.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label89.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label89.Location = New System.Drawing.Point(8, 16)
		Me.Label89.Name = "Label89"
		Me.Label89.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label89.Size = New System.Drawing.Size(617, 17)
		Me.Label89.TabIndex = 458
		Me.Label89.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix         Shopping Cart or Source   Currency="
		Me.Label90.AutoSize = True
		Me.Label90.BackColor = System.Drawing.SystemColors.Control
		Me.Label90.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label90.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label90.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label90.Location = New System.Drawing.Point(8, 424)
		Me.Label90.Name = "Label90"
		Me.Label90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label90.Size = New System.Drawing.Size(114, 14)
		Me.Label90.TabIndex = 457
		Me.Label90.Text = "Last Order Processed"
		Me._lblLastOrder_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_6.Location = New System.Drawing.Point(8, 440)
		Me._lblLastOrder_6.Name = "_lblLastOrder_6"
		Me._lblLastOrder_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_6.Size = New System.Drawing.Size(193, 17)
		Me._lblLastOrder_6.TabIndex = 456
		Me._lblLastOrder_6.Tag = "lblLastOrder"
		Me._lblPickACart_6.AutoSize = True
		Me._lblPickACart_6.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickACart_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickACart_6.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickACart_6.ForeColor = System.Drawing.Color.Red
		Me._lblPickACart_6.Location = New System.Drawing.Point(488, 56)
		Me._lblPickACart_6.Name = "_lblPickACart_6"
		Me._lblPickACart_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickACart_6.Size = New System.Drawing.Size(242, 19)
		Me._lblPickACart_6.TabIndex = 455
		Me._lblPickACart_6.Text = "Please Pick an Interface Above"
		Me._lblPickACart_6.Visible = False
		Me.Label93.BackColor = System.Drawing.SystemColors.Control
		Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label93.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label93.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label93.Location = New System.Drawing.Point(248, 376)
		Me.Label93.Name = "Label93"
		Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label93.Size = New System.Drawing.Size(121, 17)
		Me.Label93.TabIndex = 454
		Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox8.Controls.Add(Me.Label94)
		Me.GroupBox8.Controls.Add(Me.GroupBox9)
		Me.GroupBox8.Controls.Add(Me._cboQBPOSStoreNo_7)
		Me.GroupBox8.Controls.Add(Me.Label96)
		Me.GroupBox8.Controls.Add(Me.Label97)
		Me.GroupBox8.Controls.Add(Me._txtCurrencyXRate_7)
		Me.GroupBox8.Controls.Add(Me._cboCurrency_7)
		Me.GroupBox8.Controls.Add(Me.Label98)
		Me.GroupBox8.Controls.Add(Me.Label99)
		Me.GroupBox8.Controls.Add(Me.Label100)
		Me.GroupBox8.Controls.Add(Me._txtPromoCode_7)
		Me.GroupBox8.Controls.Add(Me._cboCashier_7)
		Me.GroupBox8.Controls.Add(Me._fraOrderStatus_7)
		Me.GroupBox8.Controls.Add(Me._chkUseShipIfNoBill_7)
		Me.GroupBox8.Controls.Add(Me._chkUseShipAddrIfNoBill_7)
		Me.GroupBox8.Controls.Add(Me._cboRep_7)
		Me.GroupBox8.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_7)
		Me.GroupBox8.Controls.Add(Me._txtStoreName_7)
		Me.GroupBox8.Controls.Add(Me.GroupBox11)
		Me.GroupBox8.Controls.Add(Me._txtCartID_7)
		Me.GroupBox8.Controls.Add(Me._txtPW_7)
		Me.GroupBox8.Controls.Add(Me._txtCartPath_7)
		Me.GroupBox8.Controls.Add(Me._txtAuthCode_7)
		Me.GroupBox8.Controls.Add(Me._txtTrnsNoPrefix_7)
		Me.GroupBox8.Controls.Add(Me._cboCart_7)
		Me.GroupBox8.Controls.Add(Me._txtBaseURL_7)
		Me.GroupBox8.Controls.Add(Me._cboCustNoName_7)
		Me.GroupBox8.Controls.Add(Me._cboClass_7)
		Me.GroupBox8.Controls.Add(Me.Label103)
		Me.GroupBox8.Controls.Add(Me.Label104)
		Me.GroupBox8.Controls.Add(Me.Label105)
		Me.GroupBox8.Controls.Add(Me.Label106)
		Me.GroupBox8.Controls.Add(Me._lblLastOrder_7)
		Me.GroupBox8.Controls.Add(Me._lblPickACart_7)
		Me.GroupBox8.Controls.Add(Me.Label109)
		Me.GroupBox8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox8.Location = New System.Drawing.Point(1, 3)
		Me.GroupBox8.Name = "GroupBox8"
		Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox8.Size = New System.Drawing.Size(820, 545)
		Me.GroupBox8.TabIndex = 418
		Me.GroupBox8.TabStop = False
		Me.ToolTip1.SetToolTip(Me.GroupBox8, "Set of this store (Cart)")
		Me.Label94.AutoSize = True
		Me.Label94.BackColor = System.Drawing.SystemColors.Control
		Me.Label94.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label94.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label94.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label94.Location = New System.Drawing.Point(207, 420)
		Me.Label94.Name = "Label94"
		Me.Label94.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label94.Size = New System.Drawing.Size(34, 14)
		Me.Label94.TabIndex = 525
		Me.Label94.Text = "Class"
		Me.Label94.Visible = False
		Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox9.Controls.Add(Me._optCustLastAndFirst_7)
		Me.GroupBox9.Controls.Add(Me._optCustLName_7)
		Me.GroupBox9.Controls.Add(Me.Label95)
		Me.GroupBox9.Controls.Add(Me._chkDontUseNameAsShipAddress1_7)
		Me.GroupBox9.Controls.Add(Me._chkDontUseNameAsBilAddress1_7)
		Me.GroupBox9.Controls.Add(Me._optCustNotSetUp_7)
		Me.GroupBox9.Controls.Add(Me._optCust1Name_7)
		Me.GroupBox9.Controls.Add(Me._optCustNamePhone_7)
		Me.GroupBox9.Controls.Add(Me._optCustNameOnly_7)
		Me.GroupBox9.Controls.Add(Me._optNameEmail_7)
		Me.GroupBox9.Controls.Add(Me._optCustFLNamePhone_7)
		Me.GroupBox9.Controls.Add(Me._optCustLFName_7)
		Me.GroupBox9.Controls.Add(Me._optCustFLName_7)
		Me.GroupBox9.Controls.Add(Me._optCustLFNamePhone_7)
		Me.GroupBox9.Controls.Add(Me._txtNamePhoneDigits_7)
		Me.GroupBox9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox9.Location = New System.Drawing.Point(401, 146)
		Me.GroupBox9.Name = "GroupBox9"
		Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox9.Size = New System.Drawing.Size(391, 217)
		Me.GroupBox9.TabIndex = 524
		Me.GroupBox9.TabStop = False
		Me.GroupBox9.Text = "QBPOS POS Customer Name Is:"
		Me.ToolTip1.SetToolTip(Me.GroupBox9, "The name in QBPOS may be different from the Cart. Please select what the QBPOS n" & _
				"ame will be.")
		Me._optCustLastAndFirst_7.AutoSize = True
		Me._optCustLastAndFirst_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLastAndFirst_7.Checked = True
		Me._optCustLastAndFirst_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLastAndFirst_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLastAndFirst_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLastAndFirst_7.Location = New System.Drawing.Point(8, 13)
		Me._optCustLastAndFirst_7.Name = "_optCustLastAndFirst_7"
		Me._optCustLastAndFirst_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLastAndFirst_7.Size = New System.Drawing.Size(92, 18)
		Me._optCustLastAndFirst_7.TabIndex = 502
		Me._optCustLastAndFirst_7.TabStop = True
		Me._optCustLastAndFirst_7.Tag = "optCustLastAndFirst"
		Me._optCustLastAndFirst_7.Text = "Last And First"
		Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_7, "Requires both names from source")
		Me._optCustLastAndFirst_7.UseVisualStyleBackColor = False
		Me._optCustLName_7.AutoSize = True
		Me._optCustLName_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLName_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLName_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLName_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLName_7.Location = New System.Drawing.Point(147, 10)
		Me._optCustLName_7.Name = "_optCustLName_7"
		Me._optCustLName_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLName_7.Size = New System.Drawing.Size(76, 18)
		Me._optCustLName_7.TabIndex = 501
		Me._optCustLName_7.Tag = "optCustLName"
		Me._optCustLName_7.Text = "Last Name"
		Me.ToolTip1.SetToolTip(Me._optCustLName_7, "As from the stores name field")
		Me._optCustLName_7.UseVisualStyleBackColor = False
		Me.Label95.AutoSize = True
		Me.Label95.Location = New System.Drawing.Point(293, 16)
		Me.Label95.Name = "Label95"
		Me.Label95.Size = New System.Drawing.Size(71, 14)
		Me.Label95.TabIndex = 500
		Me.Label95.Text = "Phone# digits"
		Me.ToolTip1.SetToolTip(Me.Label95, "No. of phone # digits from the right")
		Me._chkDontUseNameAsShipAddress1_7.AutoSize = True
		Me._chkDontUseNameAsShipAddress1_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsShipAddress1_7.Checked = True
		Me._chkDontUseNameAsShipAddress1_7.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsShipAddress1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsShipAddress1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsShipAddress1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsShipAddress1_7.Location = New System.Drawing.Point(20, 178)
		Me._chkDontUseNameAsShipAddress1_7.Name = "_chkDontUseNameAsShipAddress1_7"
		Me._chkDontUseNameAsShipAddress1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsShipAddress1_7.Size = New System.Drawing.Size(194, 18)
		Me._chkDontUseNameAsShipAddress1_7.TabIndex = 499
		Me._chkDontUseNameAsShipAddress1_7.Tag = "chkDontUseNameAsShipAddress1"
		Me._chkDontUseNameAsShipAddress1_7.Text = "Don't Use Name as Ship Address 1"
		Me._chkDontUseNameAsShipAddress1_7.UseVisualStyleBackColor = False
		Me._chkDontUseNameAsBilAddress1_7.AutoSize = True
		Me._chkDontUseNameAsBilAddress1_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsBilAddress1_7.Checked = True
		Me._chkDontUseNameAsBilAddress1_7.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsBilAddress1_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsBilAddress1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsBilAddress1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsBilAddress1_7.Location = New System.Drawing.Point(20, 160)
		Me._chkDontUseNameAsBilAddress1_7.Name = "_chkDontUseNameAsBilAddress1_7"
		Me._chkDontUseNameAsBilAddress1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsBilAddress1_7.Size = New System.Drawing.Size(186, 18)
		Me._chkDontUseNameAsBilAddress1_7.TabIndex = 235
		Me._chkDontUseNameAsBilAddress1_7.Tag = "chkDontUseNameAsBilAddress1"
		Me._chkDontUseNameAsBilAddress1_7.Text = "Don't Use Name as Bill Address 1"
		Me._chkDontUseNameAsBilAddress1_7.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_7.AutoSize = True
		Me._optCustNotSetUp_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNotSetUp_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNotSetUp_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNotSetUp_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNotSetUp_7.Location = New System.Drawing.Point(8, 200)
		Me._optCustNotSetUp_7.Name = "_optCustNotSetUp_7"
		Me._optCustNotSetUp_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNotSetUp_7.Size = New System.Drawing.Size(72, 18)
		Me._optCustNotSetUp_7.TabIndex = 59
		Me._optCustNotSetUp_7.Tag = "optCustNotSetUp"
		Me._optCustNotSetUp_7.Text = "Not Setup"
		Me._optCustNotSetUp_7.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_7.Visible = False
		Me._optCust1Name_7.AutoSize = True
		Me._optCust1Name_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCust1Name_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCust1Name_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCust1Name_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCust1Name_7.Location = New System.Drawing.Point(8, 138)
		Me._optCust1Name_7.Name = "_optCust1Name_7"
		Me._optCust1Name_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCust1Name_7.Size = New System.Drawing.Size(117, 18)
		Me._optCust1Name_7.TabIndex = 47
		Me._optCust1Name_7.Tag = "optCust1Name"
		Me._optCust1Name_7.Text = "Use 1 Name Below"
		Me.ToolTip1.SetToolTip(Me._optCust1Name_7, "Force all transactions to use the 1 name below.")
		Me._optCust1Name_7.UseVisualStyleBackColor = False
		Me._optCustNamePhone_7.AutoSize = True
		Me._optCustNamePhone_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNamePhone_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNamePhone_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNamePhone_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNamePhone_7.Location = New System.Drawing.Point(8, 122)
		Me._optCustNamePhone_7.Name = "_optCustNamePhone_7"
		Me._optCustNamePhone_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNamePhone_7.Size = New System.Drawing.Size(189, 18)
		Me._optCustNamePhone_7.TabIndex = 45
		Me._optCustNamePhone_7.Tag = "optCustNamePhone"
		Me._optCustNamePhone_7.Text = "Name Phone (only alphanumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustNamePhone_7, "Name field from the cart plus the number of phone digits as specified above")
		Me._optCustNamePhone_7.UseVisualStyleBackColor = False
		Me._optCustNameOnly_7.AutoSize = True
		Me._optCustNameOnly_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNameOnly_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNameOnly_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNameOnly_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNameOnly_7.Location = New System.Drawing.Point(8, 36)
		Me._optCustNameOnly_7.Name = "_optCustNameOnly_7"
		Me._optCustNameOnly_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNameOnly_7.Size = New System.Drawing.Size(77, 18)
		Me._optCustNameOnly_7.TabIndex = 43
		Me._optCustNameOnly_7.Tag = "optCustNameOnly"
		Me._optCustNameOnly_7.Text = "Name Field"
		Me.ToolTip1.SetToolTip(Me._optCustNameOnly_7, "As from the stores name field")
		Me._optCustNameOnly_7.UseVisualStyleBackColor = False
		Me._optNameEmail_7.AutoSize = True
		Me._optNameEmail_7.BackColor = System.Drawing.SystemColors.Control
		Me._optNameEmail_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNameEmail_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNameEmail_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNameEmail_7.Location = New System.Drawing.Point(259, 103)
		Me._optNameEmail_7.Name = "_optNameEmail_7"
		Me._optNameEmail_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNameEmail_7.Size = New System.Drawing.Size(93, 18)
		Me._optNameEmail_7.TabIndex = 41
		Me._optNameEmail_7.Tag = "optNameEmail"
		Me._optNameEmail_7.Text = "Email Address"
		Me._optNameEmail_7.UseVisualStyleBackColor = False
		Me._optCustFLNamePhone_7.AutoSize = True
		Me._optCustFLNamePhone_7.BackColor = System.Drawing.SystemColors.Control
		Me._optCustFLNamePhone_7.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Me._optCustFLNamePhone_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustFLNamePhone_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustFLNamePhone_7.Location = New System.Drawing.Point(8, 54)
		Me._optCustFLNamePhone_7.Name = "_optCustFLNamePhone_7"
		Me._optCustFLNamePhone_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustFLNamePhone_7.Size = New System.Drawing.Size(201, 18)
		Me._optCustFLNamePhone_7.TabIndex = 33
		Me._optCustFLNamePhone_7.Tag = "optCustFLNamePhone"
		Me._optCustFLNamePhone_7.Text = "First Last Phone (only alphnumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_7, "First space last and phone digits")
		Me._optCustFLNamePhone_7.UseVisualStyleBackColor = False
		Me._optCustFLNamePhone_7.UseWaitCursor = True
		Me._optCustLFName_7.AutoSize = True
		Me._optCustLFName_7.BackColor = System.Drawing.SystemColors.Control
	End Sub
#End Region 
End Class
