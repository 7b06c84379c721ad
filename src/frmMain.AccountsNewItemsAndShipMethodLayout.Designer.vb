Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
		Me._cboItemNameIf_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemNameIf_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboItemNameIf_1.Location = New System.Drawing.Point(85, 246)
		Me._cboItemNameIf_1.Name = "_cboItemNameIf_1"
		Me._cboItemNameIf_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemNameIf_1.Size = New System.Drawing.Size(209, 22)
		Me._cboItemNameIf_1.TabIndex = 102
		Me._cboItemNameIf_1.Tag = "cboItemNameIf"
		Me.chkCombineShippingCharges.BackColor = System.Drawing.SystemColors.Control
		Me.chkCombineShippingCharges.Checked = True
		Me.chkCombineShippingCharges.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCombineShippingCharges.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCombineShippingCharges.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCombineShippingCharges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCombineShippingCharges.Location = New System.Drawing.Point(303, 24)
		Me.chkCombineShippingCharges.Name = "chkCombineShippingCharges"
		Me.chkCombineShippingCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCombineShippingCharges.Size = New System.Drawing.Size(17, 17)
		Me.chkCombineShippingCharges.TabIndex = 101
		Me.chkCombineShippingCharges.Tag = "chkCombineShippingCharges"
		Me.chkCombineShippingCharges.Text = "Combine Shipping"
		Me.ToolTip1.SetToolTip(Me.chkCombineShippingCharges, "Combine Shipping")
		Me.chkCombineShippingCharges.UseVisualStyleBackColor = False
		Me.chkCombineHandlingCharges.BackColor = System.Drawing.SystemColors.Control
		Me.chkCombineHandlingCharges.Checked = True
		Me.chkCombineHandlingCharges.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCombineHandlingCharges.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCombineHandlingCharges.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCombineHandlingCharges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCombineHandlingCharges.Location = New System.Drawing.Point(303, 48)
		Me.chkCombineHandlingCharges.Name = "chkCombineHandlingCharges"
		Me.chkCombineHandlingCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCombineHandlingCharges.Size = New System.Drawing.Size(17, 17)
		Me.chkCombineHandlingCharges.TabIndex = 100
		Me.chkCombineHandlingCharges.Tag = "chkCombineHandlingCharges"
		Me.chkCombineHandlingCharges.Text = "Combine Handling "
		Me.ToolTip1.SetToolTip(Me.chkCombineHandlingCharges, "Combine Handling ")
		Me.chkCombineHandlingCharges.UseVisualStyleBackColor = False
		Me.chkCombineDiscounts.BackColor = System.Drawing.SystemColors.Control
		Me.chkCombineDiscounts.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCombineDiscounts.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCombineDiscounts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCombineDiscounts.Location = New System.Drawing.Point(303, 134)
		Me.chkCombineDiscounts.Name = "chkCombineDiscounts"
		Me.chkCombineDiscounts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCombineDiscounts.Size = New System.Drawing.Size(17, 17)
		Me.chkCombineDiscounts.TabIndex = 99
		Me.chkCombineDiscounts.Tag = "chkCombineDiscounts"
		Me.chkCombineDiscounts.Text = "Combine Discounts"
		Me.ToolTip1.SetToolTip(Me.chkCombineDiscounts, "Combine Discounts")
		Me.chkCombineDiscounts.UseVisualStyleBackColor = False
		Me.chkCombineDonations.BackColor = System.Drawing.SystemColors.Control
		Me.chkCombineDonations.Checked = True
		Me.chkCombineDonations.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCombineDonations.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCombineDonations.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCombineDonations.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCombineDonations.Location = New System.Drawing.Point(301, 190)
		Me.chkCombineDonations.Name = "chkCombineDonations"
		Me.chkCombineDonations.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCombineDonations.Size = New System.Drawing.Size(17, 17)
		Me.chkCombineDonations.TabIndex = 98
		Me.chkCombineDonations.Tag = "chkCombineDonations"
		Me.chkCombineDonations.Text = "Combine Donations"
		Me.chkCombineDonations.UseVisualStyleBackColor = False
		Me.chkCombineOtherCharges.BackColor = System.Drawing.SystemColors.Control
		Me.chkCombineOtherCharges.Checked = True
		Me.chkCombineOtherCharges.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCombineOtherCharges.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCombineOtherCharges.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCombineOtherCharges.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCombineOtherCharges.Location = New System.Drawing.Point(303, 72)
		Me.chkCombineOtherCharges.Name = "chkCombineOtherCharges"
		Me.chkCombineOtherCharges.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCombineOtherCharges.Size = New System.Drawing.Size(17, 17)
		Me.chkCombineOtherCharges.TabIndex = 97
		Me.chkCombineOtherCharges.Tag = "chkCombineOtherCharges"
		Me.chkCombineOtherCharges.Text = "Combine Other Charges"
		Me.ToolTip1.SetToolTip(Me.chkCombineOtherCharges, "Combine Other Charges")
		Me.chkCombineOtherCharges.UseVisualStyleBackColor = False
		Me.cboItemShipping.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemShipping.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemShipping.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemShipping.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemShipping.Location = New System.Drawing.Point(85, 24)
		Me.cboItemShipping.Name = "cboItemShipping"
		Me.cboItemShipping.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemShipping.Size = New System.Drawing.Size(209, 22)
		Me.cboItemShipping.TabIndex = 96
		Me.cboItemShipping.Tag = "cboItemShipping"
		Me.ToolTip1.SetToolTip(Me.cboItemShipping, "This is the item to be used in QBPOS. Use this Item for Shipping if you do not wa" & _
				"nt to use the normal shipping amount at the bottom of the QBPOStransactions.")
		Me.cboDiscountItem.BackColor = System.Drawing.SystemColors.Window
		Me.cboDiscountItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboDiscountItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboDiscountItem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboDiscountItem.Location = New System.Drawing.Point(85, 134)
		Me.cboDiscountItem.Name = "cboDiscountItem"
		Me.cboDiscountItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboDiscountItem.Size = New System.Drawing.Size(209, 22)
		Me.cboDiscountItem.TabIndex = 95
		Me.cboDiscountItem.Tag = "cboDiscountItem"
		Me.ToolTip1.SetToolTip(Me.cboDiscountItem, "This is the item to be used in QBPOS. Use this Item for Discounts / Coupons")
		Me.cboItemHandling.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemHandling.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemHandling.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemHandling.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemHandling.Location = New System.Drawing.Point(85, 48)
		Me.cboItemHandling.Name = "cboItemHandling"
		Me.cboItemHandling.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemHandling.Size = New System.Drawing.Size(209, 22)
		Me.cboItemHandling.TabIndex = 94
		Me.cboItemHandling.Tag = "cboItemHandling"
		Me.ToolTip1.SetToolTip(Me.cboItemHandling, "This is the item to be used in QBPOS. Use this Item for handling charges")
		Me.cboItemDonations.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemDonations.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemDonations.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemDonations.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemDonations.Location = New System.Drawing.Point(85, 190)
		Me.cboItemDonations.Name = "cboItemDonations"
		Me.cboItemDonations.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemDonations.Size = New System.Drawing.Size(209, 22)
		Me.cboItemDonations.TabIndex = 93
		Me.cboItemDonations.Tag = "cboItemDonations"
		Me.cboItemOther.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemOther.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemOther.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemOther.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemOther.Location = New System.Drawing.Point(85, 72)
		Me.cboItemOther.Name = "cboItemOther"
		Me.cboItemOther.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemOther.Size = New System.Drawing.Size(209, 22)
		Me.cboItemOther.TabIndex = 92
		Me.cboItemOther.Tag = "cboItemOther"
		Me.ToolTip1.SetToolTip(Me.cboItemOther, "This is the item to be used in QBPOS for Insurance Charges ")
		Me.cboItemSubtotal.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemSubtotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemSubtotal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboItemSubtotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemSubtotal.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemSubtotal.Location = New System.Drawing.Point(85, 270)
		Me.cboItemSubtotal.Name = "cboItemSubtotal"
		Me.cboItemSubtotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemSubtotal.Size = New System.Drawing.Size(209, 22)
		Me.cboItemSubtotal.TabIndex = 91
		Me.cboItemSubtotal.Tag = "cboItemSubtotal"
		Me._lbl_56.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_56.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_56.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_56.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_56.Location = New System.Drawing.Point(283, 8)
		Me._lbl_56.Name = "_lbl_56"
		Me._lbl_56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_56.Size = New System.Drawing.Size(59, 13)
		Me._lbl_56.TabIndex = 105
		Me._lbl_56.Text = "Combine"
		Me.ToolTip1.SetToolTip(Me._lbl_56, "Payments can be entered as a Receive Payment or a Payment Item (not for Sales Re" & _
				"ceipts)")
		Me._lbl_28.AutoSize = True
		Me._lbl_28.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_28.Location = New System.Drawing.Point(8, 24)
		Me._lbl_28.Name = "_lbl_28"
		Me._lbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_28.Size = New System.Drawing.Size(48, 14)
		Me._lbl_28.TabIndex = 104
		Me._lbl_28.Text = "Shipping"
		Me.ToolTip1.SetToolTip(Me._lbl_28, "This is the item to be used in QBPOS. Use this Item for Shipping if you do not wa" & _
				"nt to use the normal shipping amount at the bottom of the QBPOStransactions.")
		Me.cboARAccnt.BackColor = System.Drawing.SystemColors.Window
		Me.cboARAccnt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboARAccnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboARAccnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboARAccnt.Location = New System.Drawing.Point(636, 502)
		Me.cboARAccnt.Name = "cboARAccnt"
		Me.cboARAccnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboARAccnt.Size = New System.Drawing.Size(34, 22)
		Me.cboARAccnt.TabIndex = 89
		Me.cboARAccnt.Tag = "cboARAccnt"
		Me.ToolTip1.SetToolTip(Me.cboARAccnt, "Pick an AR account if you wish not to let QuickBooks default. Payment AR should b" & _
				"e the same account.")
		Me.cboARAccnt.Visible = False
		Me.cboPaymentARAccnt.BackColor = System.Drawing.SystemColors.Window
		Me.cboPaymentARAccnt.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPaymentARAccnt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPaymentARAccnt.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPaymentARAccnt.Location = New System.Drawing.Point(465, 502)
		Me.cboPaymentARAccnt.Name = "cboPaymentARAccnt"
		Me.cboPaymentARAccnt.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPaymentARAccnt.Size = New System.Drawing.Size(131, 22)
		Me.cboPaymentARAccnt.TabIndex = 86
		Me.cboPaymentARAccnt.Tag = "cboPaymentARAccnt"
		Me.ToolTip1.SetToolTip(Me.cboPaymentARAccnt, "Pick an AR account if you wish not to let QuickBooks default. Transaction AR shou" & _
				"ld be the same account.")
		Me.cboPaymentARAccnt.Visible = False
		Me.cboAccntDepositTo.BackColor = System.Drawing.SystemColors.Window
		Me.cboAccntDepositTo.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboAccntDepositTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboAccntDepositTo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboAccntDepositTo.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboAccntDepositTo.Location = New System.Drawing.Point(408, 474)
		Me.cboAccntDepositTo.Name = "cboAccntDepositTo"
		Me.cboAccntDepositTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboAccntDepositTo.Size = New System.Drawing.Size(177, 22)
		Me.cboAccntDepositTo.TabIndex = 84
		Me.cboAccntDepositTo.Tag = "cboAccntDepositTo"
		Me.ToolTip1.SetToolTip(Me.cboAccntDepositTo, "Accnt to Deposit the Payment - Can be Undeposited funds or an Account")
		Me.cboAccntDepositTo.Visible = False
		Me.cboPaymentItem.BackColor = System.Drawing.SystemColors.Window
		Me.cboPaymentItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboPaymentItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboPaymentItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboPaymentItem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPaymentItem.Location = New System.Drawing.Point(284, 507)
		Me.cboPaymentItem.Name = "cboPaymentItem"
		Me.cboPaymentItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboPaymentItem.Size = New System.Drawing.Size(177, 22)
		Me.cboPaymentItem.TabIndex = 83
		Me.cboPaymentItem.Tag = "cboPaymentItem"
		Me.ToolTip1.SetToolTip(Me.cboPaymentItem, "For invoices only you can use a Payment item instead of a Receive Payment")
		Me.cboPaymentItem.Visible = False
		Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_13.Location = New System.Drawing.Point(702, 479)
		Me._lbl_13.Name = "_lbl_13"
		Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_13.Size = New System.Drawing.Size(97, 57)
		Me._lbl_13.TabIndex = 87
		Me._lbl_13.Text = "Deposit To Acct                                  Payment Item Or Receive Payment"
		Me.ToolTip1.SetToolTip(Me._lbl_13, "Payments can be entered as a Receive Payment or a Payment Item (not for Sales Re" & _
				"ceipts)")
		Me._lbl_13.Visible = False
		Me.fraItems.BackColor = System.Drawing.SystemColors.Control
		Me.fraItems.Controls.Add(Me.cboDeptNewItem)
		Me.fraItems.Controls.Add(Me.lblDept)
		Me.fraItems.Controls.Add(Me.chkItemIsNotTaxable)
		Me.fraItems.Controls.Add(Me.chkItemNotFoundAsk)
		Me.fraItems.Controls.Add(Me.chkAddItem)
		Me.fraItems.Controls.Add(Me.chkItemSale4Cust)
		Me.fraItems.Controls.Add(Me.cboInvItemType)
		Me.fraItems.Controls.Add(Me.Label5)
		Me.fraItems.Controls.Add(Me._lbl_52)
		Me.fraItems.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraItems.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraItems.Location = New System.Drawing.Point(400, 16)
		Me.fraItems.Name = "fraItems"
		Me.fraItems.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraItems.Size = New System.Drawing.Size(355, 163)
		Me.fraItems.TabIndex = 68
		Me.fraItems.TabStop = False
		Me.fraItems.Text = "New Items Defaults"
		Me.ToolTip1.SetToolTip(Me.fraItems, "If items are to be created dynamically the type and accounts must be set.")
		Me.cboDeptNewItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.cboDeptNewItem.FormattingEnabled = True
		Me.cboDeptNewItem.Location = New System.Drawing.Point(19, 130)
		Me.cboDeptNewItem.Name = "cboDeptNewItem"
		Me.cboDeptNewItem.Size = New System.Drawing.Size(131, 22)
		Me.cboDeptNewItem.TabIndex = 465
		Me.cboDeptNewItem.Tag = "cboDeptNewItem"
		Me.lblDept.AutoSize = True
		Me.lblDept.Location = New System.Drawing.Point(18, 113)
		Me.lblDept.Name = "lblDept"
		Me.lblDept.Size = New System.Drawing.Size(29, 14)
		Me.lblDept.TabIndex = 464
		Me.lblDept.Text = "Dept"
		Me.chkItemIsNotTaxable.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemIsNotTaxable.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemIsNotTaxable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemIsNotTaxable.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemIsNotTaxable.Location = New System.Drawing.Point(224, 87)
		Me.chkItemIsNotTaxable.Name = "chkItemIsNotTaxable"
		Me.chkItemIsNotTaxable.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemIsNotTaxable.Size = New System.Drawing.Size(97, 22)
		Me.chkItemIsNotTaxable.TabIndex = 463
		Me.chkItemIsNotTaxable.Tag = "chkItemIsNotTaxable"
		Me.chkItemIsNotTaxable.Text = "Not Taxable"
		Me.chkItemIsNotTaxable.UseVisualStyleBackColor = False
		Me.chkItemNotFoundAsk.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemNotFoundAsk.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemNotFoundAsk.Enabled = False
		Me.chkItemNotFoundAsk.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemNotFoundAsk.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemNotFoundAsk.Location = New System.Drawing.Point(16, 47)
		Me.chkItemNotFoundAsk.Name = "chkItemNotFoundAsk"
		Me.chkItemNotFoundAsk.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemNotFoundAsk.Size = New System.Drawing.Size(209, 16)
		Me.chkItemNotFoundAsk.TabIndex = 191
		Me.chkItemNotFoundAsk.Tag = "chkItemNotFoundAsk"
		Me.chkItemNotFoundAsk.Text = "If not found bring up Not Found Dialog"
		Me.ToolTip1.SetToolTip(Me.chkItemNotFoundAsk, "Bring up Item Not found Dialog to add items, etc. (Gold Edition or Better)")
		Me.chkItemNotFoundAsk.UseVisualStyleBackColor = False
		Me.chkAddItem.AutoSize = True
		Me.chkAddItem.BackColor = System.Drawing.SystemColors.Control
		Me.chkAddItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAddItem.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAddItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAddItem.Location = New System.Drawing.Point(16, 24)
		Me.chkAddItem.Name = "chkAddItem"
		Me.chkAddItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAddItem.Size = New System.Drawing.Size(151, 18)
		Me.chkAddItem.TabIndex = 75
		Me.chkAddItem.Tag = "chkAddItem"
		Me.chkAddItem.Text = "Add Item if NOT in QBPOS"
		Me.ToolTip1.SetToolTip(Me.chkAddItem, "Dynamically add the item - QBOE Sevice Type ONLY - Do not ask")
		Me.chkAddItem.UseVisualStyleBackColor = False
		Me.chkItemSale4Cust.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemSale4Cust.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemSale4Cust.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemSale4Cust.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemSale4Cust.Location = New System.Drawing.Point(196, 18)
		Me.chkItemSale4Cust.Name = "chkItemSale4Cust"
		Me.chkItemSale4Cust.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemSale4Cust.Size = New System.Drawing.Size(145, 33)
		Me.chkItemSale4Cust.TabIndex = 73
		Me.chkItemSale4Cust.Tag = "chkItemSale4Cust"
		Me.chkItemSale4Cust.Text = "Purchased and Sold for a specific Customer"
		Me.chkItemSale4Cust.UseVisualStyleBackColor = False
		Me.chkItemSale4Cust.Visible = False
		Me.cboInvItemType.BackColor = System.Drawing.SystemColors.Window
		Me.cboInvItemType.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboInvItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboInvItemType.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboInvItemType.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboInvItemType.Items.AddRange(New Object() {"Inventory", "Non-Inventory", "Service", "Assembly", "Special Order"})
		Me.cboInvItemType.Location = New System.Drawing.Point(16, 88)
		Me.cboInvItemType.Name = "cboInvItemType"
		Me.cboInvItemType.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboInvItemType.Size = New System.Drawing.Size(193, 22)
		Me.cboInvItemType.TabIndex = 69
		Me.cboInvItemType.Tag = "cboInvItemType"
		Me.ToolTip1.SetToolTip(Me.cboInvItemType, "QBOE Sevice Type ONLY")
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(16, 152)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(9, 1)
		Me.Label5.TabIndex = 78
		Me.Label5.Text = "Label5"
		Me._lbl_52.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_52.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_52.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_52.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_52.Location = New System.Drawing.Point(16, 70)
		Me._lbl_52.Name = "_lbl_52"
		Me._lbl_52.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_52.Size = New System.Drawing.Size(265, 19)
		Me._lbl_52.TabIndex = 76
		Me._lbl_52.Text = "Type (Inventory, Non-inventory, Service)"
		Me.cboItemsParent.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemsParent.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemsParent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.cboItemsParent.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemsParent.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemsParent.Location = New System.Drawing.Point(8, 16)
		Me.cboItemsParent.Name = "cboItemsParent"
		Me.cboItemsParent.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemsParent.Size = New System.Drawing.Size(305, 22)
		Me.cboItemsParent.TabIndex = 67
		Me.cboItemsParent.Tag = "cboItemsParent"
		Me.ToolTip1.SetToolTip(Me.cboItemsParent, "This will be appended to the Item's name (Silver Edition or Better)")
		Me.cboItemsParent.Visible = False
		Me.chkItemsParentNewOnly.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemsParentNewOnly.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemsParentNewOnly.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemsParentNewOnly.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemsParentNewOnly.Location = New System.Drawing.Point(29, 43)
		Me.chkItemsParentNewOnly.Name = "chkItemsParentNewOnly"
		Me.chkItemsParentNewOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemsParentNewOnly.Size = New System.Drawing.Size(113, 17)
		Me.chkItemsParentNewOnly.TabIndex = 66
		Me.chkItemsParentNewOnly.Tag = "chkItemsParentNewOnly"
		Me.chkItemsParentNewOnly.Text = "NEW Items ONLY"
		Me.ToolTip1.SetToolTip(Me.chkItemsParentNewOnly, "Check if only applies to NEW Items  (Silver Edition or Better)")
		Me.chkItemsParentNewOnly.UseVisualStyleBackColor = False
		Me.chkItemsParentNewOnly.Visible = False
		Me.chkCheckOrderTotalAfter.BackColor = System.Drawing.SystemColors.Control
		Me.chkCheckOrderTotalAfter.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCheckOrderTotalAfter.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCheckOrderTotalAfter.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCheckOrderTotalAfter.Location = New System.Drawing.Point(8, 56)
		Me.chkCheckOrderTotalAfter.Name = "chkCheckOrderTotalAfter"
		Me.chkCheckOrderTotalAfter.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCheckOrderTotalAfter.Size = New System.Drawing.Size(249, 17)
		Me.chkCheckOrderTotalAfter.TabIndex = 186
		Me.chkCheckOrderTotalAfter.Tag = "chkCheckOrderTotalAfter"
		Me.chkCheckOrderTotalAfter.Text = "Do Order Check Total AFTER Added to QBPOS"
		Me.ToolTip1.SetToolTip(Me.chkCheckOrderTotalAfter, "If checked the amount is taken from QBPOS. If NOT check order amount is calculate" & _
				"d")
		Me.chkCheckOrderTotalAfter.UseVisualStyleBackColor = False
		Me.chkAddTerms.BackColor = System.Drawing.SystemColors.Control
		Me.chkAddTerms.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAddTerms.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAddTerms.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAddTerms.Location = New System.Drawing.Point(8, 182)
		Me.chkAddTerms.Name = "chkAddTerms"
		Me.chkAddTerms.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAddTerms.Size = New System.Drawing.Size(145, 22)
		Me.chkAddTerms.TabIndex = 179
		Me.chkAddTerms.Tag = "chkAddTerms"
		Me.chkAddTerms.Text = "Add Terms NAME ONLY"
		Me.ToolTip1.SetToolTip(Me.chkAddTerms, "Add Terms name only with 0 days and 0 discounts (Silver Edition or Better)")
		Me.chkAddTerms.UseVisualStyleBackColor = False
		Me.chkAddTerms.Visible = False
		Me.chkItemTruncationIsErr.AutoSize = True
		Me.chkItemTruncationIsErr.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemTruncationIsErr.Checked = True
		Me.chkItemTruncationIsErr.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkItemTruncationIsErr.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemTruncationIsErr.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemTruncationIsErr.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemTruncationIsErr.Location = New System.Drawing.Point(272, 16)
		Me.chkItemTruncationIsErr.Name = "chkItemTruncationIsErr"
		Me.chkItemTruncationIsErr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemTruncationIsErr.Size = New System.Drawing.Size(127, 18)
		Me.chkItemTruncationIsErr.TabIndex = 136
		Me.chkItemTruncationIsErr.Tag = "chkItemTruncationIsErr"
		Me.chkItemTruncationIsErr.Text = "Item Truncation Is Err"
		Me.ToolTip1.SetToolTip(Me.chkItemTruncationIsErr, "Treat Item names over max as an error - else truncate will occur without asking w" & _
				"hich may cause other errors (duplicate / wrong items)")
		Me.chkItemTruncationIsErr.UseVisualStyleBackColor = False
		Me.cboItemOptionAppend.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemOptionAppend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemOptionAppend.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemOptionAppend.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemOptionAppend.Items.AddRange(New Object() {"-", "_", ":", "."})
		Me.cboItemOptionAppend.Location = New System.Drawing.Point(623, 30)
		Me.cboItemOptionAppend.Name = "cboItemOptionAppend"
		Me.cboItemOptionAppend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemOptionAppend.Size = New System.Drawing.Size(105, 30)
		Me.cboItemOptionAppend.TabIndex = 135
		Me.cboItemOptionAppend.Tag = "cboItemOptionAppend"
		Me.ToolTip1.SetToolTip(Me.cboItemOptionAppend, "The option can be appended to the cart's item to form a new QBPOS Item Name. This" & _
				" will be used to separte them (ie Item-Option).")
		Me.chkBlankQtyIsOne.BackColor = System.Drawing.SystemColors.Control
		Me.chkBlankQtyIsOne.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBlankQtyIsOne.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBlankQtyIsOne.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBlankQtyIsOne.Location = New System.Drawing.Point(8, 112)
		Me.chkBlankQtyIsOne.Name = "chkBlankQtyIsOne"
		Me.chkBlankQtyIsOne.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBlankQtyIsOne.Size = New System.Drawing.Size(129, 17)
		Me.chkBlankQtyIsOne.TabIndex = 129
		Me.chkBlankQtyIsOne.Tag = "chkBlankQtyIsOne"
		Me.chkBlankQtyIsOne.Text = "Blank Qty Is One"
		Me.ToolTip1.SetToolTip(Me.chkBlankQtyIsOne, "Treat a blank qty as '1'.")
		Me.chkBlankQtyIsOne.UseVisualStyleBackColor = False
		Me.chkBlankQtyIsOne.Visible = False
		Me.chkCheckOrderTotal.BackColor = System.Drawing.SystemColors.Control
		Me.chkCheckOrderTotal.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCheckOrderTotal.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCheckOrderTotal.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCheckOrderTotal.Location = New System.Drawing.Point(8, 40)
		Me.chkCheckOrderTotal.Name = "chkCheckOrderTotal"
		Me.chkCheckOrderTotal.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCheckOrderTotal.Size = New System.Drawing.Size(225, 17)
		Me.chkCheckOrderTotal.TabIndex = 127
		Me.chkCheckOrderTotal.Tag = "chkCheckOrderTotal"
		Me.chkCheckOrderTotal.Text = "Check Order Total BEFORE Added to QBPOS"
		Me.ToolTip1.SetToolTip(Me.chkCheckOrderTotal, "Check this if the program is to check the total amount for the transaction agains" &
				"t the item lines. Ignores Fees")
		Me.chkCheckOrderTotal.UseVisualStyleBackColor = False
		Me._chks_8.BackColor = System.Drawing.SystemColors.Control
		Me._chks_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_8.Location = New System.Drawing.Point(8, 80)
		Me._chks_8.Name = "_chks_8"
		Me._chks_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_8.Size = New System.Drawing.Size(217, 25)
		Me._chks_8.TabIndex = 126
		Me._chks_8.Tag = "chks"
		Me._chks_8.Text = "Replace Colon from customer name. etc.  with"
		Me.ToolTip1.SetToolTip(Me._chks_8, "Colons are used for jobs. Remove them?")
		Me._chks_8.UseVisualStyleBackColor = False
		Me._chks_8.Visible = False
		Me.chkUseTrnsRefAsPayRef.AutoSize = True
		Me.chkUseTrnsRefAsPayRef.BackColor = System.Drawing.SystemColors.Control
		Me.chkUseTrnsRefAsPayRef.Checked = True
		Me.chkUseTrnsRefAsPayRef.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkUseTrnsRefAsPayRef.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUseTrnsRefAsPayRef.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUseTrnsRefAsPayRef.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUseTrnsRefAsPayRef.Location = New System.Drawing.Point(272, 109)
		Me.chkUseTrnsRefAsPayRef.Name = "chkUseTrnsRefAsPayRef"
		Me.chkUseTrnsRefAsPayRef.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUseTrnsRefAsPayRef.Size = New System.Drawing.Size(164, 18)
		Me.chkUseTrnsRefAsPayRef.TabIndex = 124
		Me.chkUseTrnsRefAsPayRef.Tag = "chkUseTrnsRefAsPayRef"
		Me.chkUseTrnsRefAsPayRef.Text = "Use Trns Ref# as Payment #"
		Me.ToolTip1.SetToolTip(Me.chkUseTrnsRefAsPayRef, "The transaction number will be used as the payment number otherwise the date is u" & _
				"sed.")
		Me.chkUseTrnsRefAsPayRef.UseVisualStyleBackColor = False
		Me.chkUseTrnsRefAsPayRef.Visible = False
		Me.chkRowsAffected.AutoSize = True
		Me.chkRowsAffected.BackColor = System.Drawing.SystemColors.Control
		Me.chkRowsAffected.Checked = True
		Me.chkRowsAffected.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkRowsAffected.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRowsAffected.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRowsAffected.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRowsAffected.Location = New System.Drawing.Point(271, 127)
		Me.chkRowsAffected.Name = "chkRowsAffected"
		Me.chkRowsAffected.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRowsAffected.Size = New System.Drawing.Size(309, 18)
		Me.chkRowsAffected.TabIndex = 123
		Me.chkRowsAffected.Tag = "chkRowsAffected"
		Me.chkRowsAffected.Text = "Check Rows (Orders) Affected when setting imported flag"
		Me.ToolTip1.SetToolTip(Me.chkRowsAffected, "If SQL updating is used this will check the rows affected (Gold Edition or Better" & _
				")")
		Me.chkRowsAffected.UseVisualStyleBackColor = False
		Me.chkSetToBeEmailed.AutoSize = True
		Me.chkSetToBeEmailed.BackColor = System.Drawing.SystemColors.Control
		Me.chkSetToBeEmailed.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSetToBeEmailed.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSetToBeEmailed.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSetToBeEmailed.Location = New System.Drawing.Point(623, 82)
		Me.chkSetToBeEmailed.Name = "chkSetToBeEmailed"
		Me.chkSetToBeEmailed.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSetToBeEmailed.Size = New System.Drawing.Size(77, 18)
		Me.chkSetToBeEmailed.TabIndex = 121
		Me.chkSetToBeEmailed.Tag = "chkSetToBeEmailed"
		Me.chkSetToBeEmailed.Text = "SetToEmail"
		Me.ToolTip1.SetToolTip(Me.chkSetToBeEmailed, "For QBPOS 2007 and later")
		Me.chkSetToBeEmailed.UseVisualStyleBackColor = False
		Me.chkAddMethods.BackColor = System.Drawing.SystemColors.Control
		Me.chkAddMethods.Checked = True
		Me.chkAddMethods.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkAddMethods.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAddMethods.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAddMethods.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAddMethods.Location = New System.Drawing.Point(8, 144)
		Me.chkAddMethods.Name = "chkAddMethods"
		Me.chkAddMethods.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAddMethods.Size = New System.Drawing.Size(249, 32)
		Me.chkAddMethods.TabIndex = 120
		Me.chkAddMethods.Tag = "chkAddMethods"
		Me.chkAddMethods.Text = "Add Methods, Class, Customer Type if not in QBPOS"
		Me.ToolTip1.SetToolTip(Me.chkAddMethods, "Add ShipMethods, PaymentMethods if not in QBPOS (Silver Edition or Better)")
		Me.chkAddMethods.UseVisualStyleBackColor = False
		Me.chkAddMethods.Visible = False
		Me.cboTemplate.BackColor = System.Drawing.SystemColors.Window
		Me.cboTemplate.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTemplate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboTemplate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboTemplate.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTemplate.Location = New System.Drawing.Point(336, 148)
		Me.cboTemplate.Name = "cboTemplate"
		Me.cboTemplate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTemplate.Size = New System.Drawing.Size(265, 22)
		Me.cboTemplate.TabIndex = 118
		Me.cboTemplate.Tag = "cboTemplate"
		Me.ToolTip1.SetToolTip(Me.cboTemplate, "This Template will be used on the sales transactions that are created")
		Me.cboTemplate.Visible = False
		Me.fraShipMethod.BackColor = System.Drawing.SystemColors.Control
		Me.fraShipMethod.Controls.Add(Me._optShipMethodAsItem_0)
		Me.fraShipMethod.Controls.Add(Me._optShipMethodAsItem_2)
		Me.fraShipMethod.Controls.Add(Me._optShipMethodAsItem_1)
		Me.fraShipMethod.Controls.Add(Me._chks_4)
		Me.fraShipMethod.Controls.Add(Me._optShipMethodAsItem_3)
		Me.fraShipMethod.Controls.Add(Me.cboItemsParentShipping)
		Me.fraShipMethod.Controls.Add(Me._optShipMethodAsItem_4)
		Me.fraShipMethod.Controls.Add(Me._lbl_27)
		Me.fraShipMethod.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraShipMethod.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraShipMethod.Location = New System.Drawing.Point(9, 17)
		Me.fraShipMethod.Name = "fraShipMethod"
		Me.fraShipMethod.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraShipMethod.Size = New System.Drawing.Size(257, 161)
		Me.fraShipMethod.TabIndex = 109
		Me.fraShipMethod.TabStop = False
		Me.fraShipMethod.Text = "Use ShipMethod As Item"
		Me.ToolTip1.SetToolTip(Me.fraShipMethod, "Please remember that ShipMethods have a limited size.")
		Me._optShipMethodAsItem_0.BackColor = System.Drawing.SystemColors.Control
		Me._optShipMethodAsItem_0.Checked = True
		Me._optShipMethodAsItem_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShipMethodAsItem_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShipMethodAsItem_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optShipMethodAsItem_0.Location = New System.Drawing.Point(16, 32)
		Me._optShipMethodAsItem_0.Name = "_optShipMethodAsItem_0"
		Me._optShipMethodAsItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShipMethodAsItem_0.Size = New System.Drawing.Size(177, 17)
		Me._optShipMethodAsItem_0.TabIndex = 116
		Me._optShipMethodAsItem_0.TabStop = True
		Me._optShipMethodAsItem_0.Tag = "optShipMethodAsItem"
		Me._optShipMethodAsItem_0.Text = "Exactly Same As ShipMethod"
		Me.ToolTip1.SetToolTip(Me._optShipMethodAsItem_0, "The exact same ShipMethod after any translations including truncation if any")
		Me._optShipMethodAsItem_0.UseVisualStyleBackColor = False
		Me._optShipMethodAsItem_2.BackColor = System.Drawing.SystemColors.Control
		Me._optShipMethodAsItem_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShipMethodAsItem_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShipMethodAsItem_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optShipMethodAsItem_2.Location = New System.Drawing.Point(16, 64)
		Me._optShipMethodAsItem_2.Name = "_optShipMethodAsItem_2"
		Me._optShipMethodAsItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShipMethodAsItem_2.Size = New System.Drawing.Size(145, 17)
		Me._optShipMethodAsItem_2.TabIndex = 115
		Me._optShipMethodAsItem_2.TabStop = True
		Me._optShipMethodAsItem_2.Tag = "optShipMethodAsItem"
		Me._optShipMethodAsItem_2.Text = "After Weight Removal"
		Me.ToolTip1.SetToolTip(Me._optShipMethodAsItem_2, "After the Weight is removed i.e. (1 x 10lbs)")
		Me._optShipMethodAsItem_2.UseVisualStyleBackColor = False
		Me._optShipMethodAsItem_1.BackColor = System.Drawing.SystemColors.Control
		Me._optShipMethodAsItem_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShipMethodAsItem_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShipMethodAsItem_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optShipMethodAsItem_1.Location = New System.Drawing.Point(16, 48)
		Me._optShipMethodAsItem_1.Name = "_optShipMethodAsItem_1"
		Me._optShipMethodAsItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShipMethodAsItem_1.Size = New System.Drawing.Size(97, 17)
		Me._optShipMethodAsItem_1.TabIndex = 114
		Me._optShipMethodAsItem_1.TabStop = True
		Me._optShipMethodAsItem_1.Tag = "optShipMethodAsItem"
		Me._optShipMethodAsItem_1.Text = "Exact From Cart"
		Me.ToolTip1.SetToolTip(Me._optShipMethodAsItem_1, "Exactly as from Cart")
		Me._optShipMethodAsItem_1.UseVisualStyleBackColor = False
		Me._chks_4.AutoSize = True
		Me._chks_4.BackColor = System.Drawing.SystemColors.Control
		Me._chks_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_4.Location = New System.Drawing.Point(27, 12)
		Me._chks_4.Name = "_chks_4"
		Me._chks_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_4.Size = New System.Drawing.Size(45, 18)
		Me._chks_4.TabIndex = 113
		Me._chks_4.Tag = "chks"
		Me._chks_4.Text = "Use"
		Me.ToolTip1.SetToolTip(Me._chks_4, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_4.UseVisualStyleBackColor = False
		Me._optShipMethodAsItem_3.BackColor = System.Drawing.SystemColors.Control
		Me._optShipMethodAsItem_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShipMethodAsItem_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShipMethodAsItem_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optShipMethodAsItem_3.Location = New System.Drawing.Point(16, 80)
		Me._optShipMethodAsItem_3.Name = "_optShipMethodAsItem_3"
		Me._optShipMethodAsItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShipMethodAsItem_3.Size = New System.Drawing.Size(201, 17)
		Me._optShipMethodAsItem_3.TabIndex = 112
		Me._optShipMethodAsItem_3.TabStop = True
		Me._optShipMethodAsItem_3.Tag = "optShipMethodAsItem"
		Me._optShipMethodAsItem_3.Text = "After Replacement Table Lookup"
		Me.ToolTip1.SetToolTip(Me._optShipMethodAsItem_3, "From the replacement table lookup")
		Me._optShipMethodAsItem_3.UseVisualStyleBackColor = False
		Me.cboItemsParentShipping.BackColor = System.Drawing.SystemColors.Window
		Me.cboItemsParentShipping.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboItemsParentShipping.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.cboItemsParentShipping.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboItemsParentShipping.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemsParentShipping.Location = New System.Drawing.Point(8, 128)
		Me.cboItemsParentShipping.Name = "cboItemsParentShipping"
		Me.cboItemsParentShipping.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboItemsParentShipping.Size = New System.Drawing.Size(241, 22)
		Me.cboItemsParentShipping.TabIndex = 111
		Me.cboItemsParentShipping.Tag = "cboItemsParentShipping"
		Me.ToolTip1.SetToolTip(Me.cboItemsParentShipping, "This will be appended to the Item's name (Silver Edition or Better)")
		Me.cboItemsParentShipping.Visible = False
		Me._optShipMethodAsItem_4.BackColor = System.Drawing.SystemColors.Control
		Me._optShipMethodAsItem_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShipMethodAsItem_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShipMethodAsItem_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optShipMethodAsItem_4.Location = New System.Drawing.Point(16, 96)
		Me._optShipMethodAsItem_4.Name = "_optShipMethodAsItem_4"
		Me._optShipMethodAsItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShipMethodAsItem_4.Size = New System.Drawing.Size(201, 17)
		Me._optShipMethodAsItem_4.TabIndex = 110
		Me._optShipMethodAsItem_4.TabStop = True
		Me._optShipMethodAsItem_4.Tag = "optShipMethodAsItem"
		Me._optShipMethodAsItem_4.Text = "Use 3rd Col in Replacement table"
		Me.ToolTip1.SetToolTip(Me._optShipMethodAsItem_4, "From the replacement table lookup")
		Me._optShipMethodAsItem_4.UseVisualStyleBackColor = False
		Me._lbl_27.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_27.Location = New System.Drawing.Point(8, 112)
		Me._lbl_27.Name = "_lbl_27"
		Me._lbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_27.Size = New System.Drawing.Size(113, 17)
		Me._lbl_27.TabIndex = 117
		Me._lbl_27.Text = "Shipping Parent:"
		Me._lbl_27.Visible = False
		Me._Frame6_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame6_1.Controls.Add(Me._optCCExpiredErr_0)
		Me._Frame6_1.Controls.Add(Me._optCCExpiredErr_1)
		Me._Frame6_1.Controls.Add(Me._optCCExpiredErr_2)
		Me._Frame6_1.Controls.Add(Me._optCCExpiredErr_3)
		Me._Frame6_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame6_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame6_1.Location = New System.Drawing.Point(251, 179)
		Me._Frame6_1.Name = "_Frame6_1"
		Me._Frame6_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_1.Size = New System.Drawing.Size(129, 113)
		Me._Frame6_1.TabIndex = 172
		Me._Frame6_1.TabStop = False
		Me._Frame6_1.Text = "Expired Credit Card is"
		Me.ToolTip1.SetToolTip(Me._Frame6_1, "Expired Expiration dates can NOT be put into QBPOS")
		Me._Frame6_1.Visible = False
		Me._optCCExpiredErr_0.BackColor = System.Drawing.SystemColors.Control
		Me._optCCExpiredErr_0.Checked = True
		Me._optCCExpiredErr_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCCExpiredErr_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCCExpiredErr_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCCExpiredErr_0.Location = New System.Drawing.Point(8, 16)
		Me._optCCExpiredErr_0.Name = "_optCCExpiredErr_0"
		Me._optCCExpiredErr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCCExpiredErr_0.Size = New System.Drawing.Size(65, 17)
		Me._optCCExpiredErr_0.TabIndex = 176
		Me._optCCExpiredErr_0.TabStop = True
		Me._optCCExpiredErr_0.Tag = "optCCExpiredErr"
		Me._optCCExpiredErr_0.Text = "None"
		Me.ToolTip1.SetToolTip(Me._optCCExpiredErr_0, "Totally ingore error")
		Me._optCCExpiredErr_0.UseVisualStyleBackColor = False
		Me._optCCExpiredErr_1.BackColor = System.Drawing.SystemColors.Control
		Me._optCCExpiredErr_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCCExpiredErr_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCCExpiredErr_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCCExpiredErr_1.Location = New System.Drawing.Point(8, 40)
		Me._optCCExpiredErr_1.Name = "_optCCExpiredErr_1"
		Me._optCCExpiredErr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCCExpiredErr_1.Size = New System.Drawing.Size(65, 17)
		Me._optCCExpiredErr_1.TabIndex = 175
		Me._optCCExpiredErr_1.TabStop = True
		Me._optCCExpiredErr_1.Tag = "optCCExpiredErr"
		Me._optCCExpiredErr_1.Text = "Error"
		Me.ToolTip1.SetToolTip(Me._optCCExpiredErr_1, "Error Message - Custom's CC# info WILL NO be IMPORTED / Order WILL NOT IMPORTED " &
				" (Silver Edition or Better)")
		Me._optCCExpiredErr_1.UseVisualStyleBackColor = False
		Me._optCCExpiredErr_2.BackColor = System.Drawing.SystemColors.Control
		Me._optCCExpiredErr_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCCExpiredErr_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCCExpiredErr_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCCExpiredErr_2.Location = New System.Drawing.Point(8, 60)
		Me._optCCExpiredErr_2.Name = "_optCCExpiredErr_2"
		Me._optCCExpiredErr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCCExpiredErr_2.Size = New System.Drawing.Size(73, 21)
		Me._optCCExpiredErr_2.TabIndex = 174
		Me._optCCExpiredErr_2.TabStop = True
		Me._optCCExpiredErr_2.Tag = "optCCExpiredErr"
		Me._optCCExpiredErr_2.Text = "Warning"
		Me.ToolTip1.SetToolTip(Me._optCCExpiredErr_2, "Warning Messages - Customerand Order WILL BE IMPORTED (Silver Edition or Better)")
		Me._optCCExpiredErr_2.UseVisualStyleBackColor = False
		Me._optCCExpiredErr_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCCExpiredErr_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCCExpiredErr_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCCExpiredErr_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCCExpiredErr_3.Location = New System.Drawing.Point(8, 88)
		Me._optCCExpiredErr_3.Name = "_optCCExpiredErr_3"
		Me._optCCExpiredErr_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCCExpiredErr_3.Size = New System.Drawing.Size(65, 17)
		Me._optCCExpiredErr_3.TabIndex = 173
		Me._optCCExpiredErr_3.TabStop = True
		Me._optCCExpiredErr_3.Tag = "optCCExpiredErr"
		Me._optCCExpiredErr_3.Text = "Info"
		Me.ToolTip1.SetToolTip(Me._optCCExpiredErr_3, "Info Message - Customer and Order WILL BE IMPORTED (Silver Edition or Better)")
		Me._optCCExpiredErr_3.UseVisualStyleBackColor = False
		Me.chkUpdateItemsDesc.AutoSize = True
		Me.chkUpdateItemsDesc.BackColor = System.Drawing.SystemColors.Control
		Me.chkUpdateItemsDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUpdateItemsDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUpdateItemsDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUpdateItemsDesc.Location = New System.Drawing.Point(8, 53)
		Me.chkUpdateItemsDesc.Name = "chkUpdateItemsDesc"
		Me.chkUpdateItemsDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUpdateItemsDesc.Size = New System.Drawing.Size(153, 32)
		Me.chkUpdateItemsDesc.TabIndex = 171
		Me.chkUpdateItemsDesc.Tag = "chkUpdateItemsDesc"
		Me.chkUpdateItemsDesc.Text = "Update Item's Description, " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "price, etc."
		Me.ToolTip1.SetToolTip(Me.chkUpdateItemsDesc, "Updates the Item if the description changes (Silver Edition or Better)")
		Me.chkUpdateItemsDesc.UseVisualStyleBackColor = False
		Me.chkOrderNoRemoveChar.BackColor = System.Drawing.SystemColors.Control
		Me.chkOrderNoRemoveChar.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region
End Class
