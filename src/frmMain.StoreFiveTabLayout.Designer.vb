Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
		Me._optCustLName_3.Tag = "optCustLName"
		Me._optCustLName_3.Text = "Last Name"
		Me.ToolTip1.SetToolTip(Me._optCustLName_3, "As from the stores name field")
		Me._optCustLName_3.UseVisualStyleBackColor = False
		Me.Label53.AutoSize = True
		Me.Label53.Location = New System.Drawing.Point(326, 12)
		Me.Label53.Name = "Label53"
		Me.Label53.Size = New System.Drawing.Size(71, 14)
		Me.Label53.TabIndex = 501
		Me.Label53.Text = "Phone# digits"
		Me.ToolTip1.SetToolTip(Me.Label53, "No. of phone # digits from the right")
		Me._chkDontUseNameAsShipAddress1_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsShipAddress1_3.Checked = True
		Me._chkDontUseNameAsShipAddress1_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsShipAddress1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsShipAddress1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsShipAddress1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsShipAddress1_3.Location = New System.Drawing.Point(48, 172)
		Me._chkDontUseNameAsShipAddress1_3.Name = "_chkDontUseNameAsShipAddress1_3"
		Me._chkDontUseNameAsShipAddress1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsShipAddress1_3.Size = New System.Drawing.Size(217, 18)
		Me._chkDontUseNameAsShipAddress1_3.TabIndex = 497
		Me._chkDontUseNameAsShipAddress1_3.Tag = "chkDontUseNameAsShipAddress1"
		Me._chkDontUseNameAsShipAddress1_3.Text = "Don't Use Name as Ship Address 1"
		Me._chkDontUseNameAsShipAddress1_3.UseVisualStyleBackColor = False
		Me._chkDontUseNameAsBilAddress1_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsBilAddress1_3.Checked = True
		Me._chkDontUseNameAsBilAddress1_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsBilAddress1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsBilAddress1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsBilAddress1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsBilAddress1_3.Location = New System.Drawing.Point(48, 152)
		Me._chkDontUseNameAsBilAddress1_3.Name = "_chkDontUseNameAsBilAddress1_3"
		Me._chkDontUseNameAsBilAddress1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsBilAddress1_3.Size = New System.Drawing.Size(193, 18)
		Me._chkDontUseNameAsBilAddress1_3.TabIndex = 340
		Me._chkDontUseNameAsBilAddress1_3.Tag = "chkDontUseNameAsBilAddress1"
		Me._chkDontUseNameAsBilAddress1_3.Text = "Don't Use Name as Bill Address 1"
		Me._chkDontUseNameAsBilAddress1_3.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNotSetUp_3.Checked = True
		Me._optCustNotSetUp_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNotSetUp_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNotSetUp_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNotSetUp_3.Location = New System.Drawing.Point(8, 191)
		Me._optCustNotSetUp_3.Name = "_optCustNotSetUp_3"
		Me._optCustNotSetUp_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNotSetUp_3.Size = New System.Drawing.Size(89, 22)
		Me._optCustNotSetUp_3.TabIndex = 339
		Me._optCustNotSetUp_3.TabStop = True
		Me._optCustNotSetUp_3.Tag = "optCustNotSetUp"
		Me._optCustNotSetUp_3.Text = "Not Setup"
		Me._optCustNotSetUp_3.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_3.Visible = False
		Me._optCust1Name_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCust1Name_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCust1Name_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCust1Name_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCust1Name_3.Location = New System.Drawing.Point(7, 128)
		Me._optCust1Name_3.Name = "_optCust1Name_3"
		Me._optCust1Name_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCust1Name_3.Size = New System.Drawing.Size(185, 18)
		Me._optCust1Name_3.TabIndex = 338
		Me._optCust1Name_3.Tag = "optCust1Name"
		Me._optCust1Name_3.Text = "Use 1 Name Below"
		Me.ToolTip1.SetToolTip(Me._optCust1Name_3, "Force all transactions to use the 1 name below.")
		Me._optCust1Name_3.UseVisualStyleBackColor = False
		Me._optCustNamePhone_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNamePhone_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNamePhone_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNamePhone_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNamePhone_3.Location = New System.Drawing.Point(7, 112)
		Me._optCustNamePhone_3.Name = "_optCustNamePhone_3"
		Me._optCustNamePhone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNamePhone_3.Size = New System.Drawing.Size(193, 17)
		Me._optCustNamePhone_3.TabIndex = 337
		Me._optCustNamePhone_3.Tag = "optCustNamePhone"
		Me._optCustNamePhone_3.Text = "Name Phone (only alphanumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustNamePhone_3, "Name field from the cart plus the number of phone digits as specified above")
		Me._optCustNamePhone_3.UseVisualStyleBackColor = False
		Me._optCustNameOnly_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNameOnly_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNameOnly_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNameOnly_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNameOnly_3.Location = New System.Drawing.Point(7, 33)
		Me._optCustNameOnly_3.Name = "_optCustNameOnly_3"
		Me._optCustNameOnly_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNameOnly_3.Size = New System.Drawing.Size(113, 17)
		Me._optCustNameOnly_3.TabIndex = 336
		Me._optCustNameOnly_3.Tag = "optCustNameOnly"
		Me._optCustNameOnly_3.Text = "Name Field"
		Me.ToolTip1.SetToolTip(Me._optCustNameOnly_3, "As from the stores name field")
		Me._optCustNameOnly_3.UseVisualStyleBackColor = False
		Me._optNameEmail_3.BackColor = System.Drawing.SystemColors.Control
		Me._optNameEmail_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNameEmail_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNameEmail_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNameEmail_3.Location = New System.Drawing.Point(287, 88)
		Me._optNameEmail_3.Name = "_optNameEmail_3"
		Me._optNameEmail_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNameEmail_3.Size = New System.Drawing.Size(110, 26)
		Me._optNameEmail_3.TabIndex = 335
		Me._optNameEmail_3.Tag = "optNameEmail"
		Me._optNameEmail_3.Text = "Email Address"
		Me._optNameEmail_3.UseVisualStyleBackColor = False
		Me._optCustFLNamePhone_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustFLNamePhone_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustFLNamePhone_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustFLNamePhone_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustFLNamePhone_3.Location = New System.Drawing.Point(7, 47)
		Me._optCustFLNamePhone_3.Name = "_optCustFLNamePhone_3"
		Me._optCustFLNamePhone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustFLNamePhone_3.Size = New System.Drawing.Size(217, 20)
		Me._optCustFLNamePhone_3.TabIndex = 334
		Me._optCustFLNamePhone_3.Tag = "optCustFLNamePhone"
		Me._optCustFLNamePhone_3.Text = "First Last Phone (only alphnumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_3, "First space last and phone digits")
		Me._optCustFLNamePhone_3.UseVisualStyleBackColor = False
		Me._optCustLFName_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLFName_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLFName_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLFName_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLFName_3.Location = New System.Drawing.Point(287, 72)
		Me._optCustLFName_3.Name = "_optCustLFName_3"
		Me._optCustLFName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLFName_3.Size = New System.Drawing.Size(110, 17)
		Me._optCustLFName_3.TabIndex = 333
		Me._optCustLFName_3.Tag = "optCustLFName"
		Me._optCustLFName_3.Text = "Last, First Name"
		Me.ToolTip1.SetToolTip(Me._optCustLFName_3, "Last comma space first")
		Me._optCustLFName_3.UseVisualStyleBackColor = False
		Me._optCustFLName_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustFLName_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustFLName_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustFLName_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustFLName_3.Location = New System.Drawing.Point(7, 96)
		Me._optCustFLName_3.Name = "_optCustFLName_3"
		Me._optCustFLName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustFLName_3.Size = New System.Drawing.Size(177, 17)
		Me._optCustFLName_3.TabIndex = 332
		Me._optCustFLName_3.Tag = "optCustFLName"
		Me._optCustFLName_3.Text = "First space Last Name"
		Me._optCustFLName_3.UseVisualStyleBackColor = False
		Me._optCustLFNamePhone_3.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLFNamePhone_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLFNamePhone_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLFNamePhone_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLFNamePhone_3.Location = New System.Drawing.Point(8, 73)
		Me._optCustLFNamePhone_3.Name = "_optCustLFNamePhone_3"
		Me._optCustLFNamePhone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLFNamePhone_3.Size = New System.Drawing.Size(217, 17)
		Me._optCustLFNamePhone_3.TabIndex = 331
		Me._optCustLFNamePhone_3.Tag = "optCustLFNamePhone"
		Me._optCustLFNamePhone_3.Text = "Last, First Phone (only alphnumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustLFNamePhone_3, "Last comma space first and phone digits")
		Me._optCustLFNamePhone_3.UseVisualStyleBackColor = False
		Me._txtNamePhoneDigits_3.AcceptsReturn = True
		Me._txtNamePhoneDigits_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtNamePhoneDigits_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNamePhoneDigits_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNamePhoneDigits_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtNamePhoneDigits_3.Location = New System.Drawing.Point(374, 29)
		Me._txtNamePhoneDigits_3.MaxLength = 0
		Me._txtNamePhoneDigits_3.Name = "_txtNamePhoneDigits_3"
		Me._txtNamePhoneDigits_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNamePhoneDigits_3.Size = New System.Drawing.Size(25, 20)
		Me._txtNamePhoneDigits_3.TabIndex = 330
		Me._txtNamePhoneDigits_3.Tag = "txtNamePhoneDigits"
		Me._txtNamePhoneDigits_3.Text = "4"
		Me.ToolTip1.SetToolTip(Me._txtNamePhoneDigits_3, "The number of phone digits from the right")
		Me._cboCustNoName_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustNoName_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustNoName_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboCustNoName_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustNoName_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustNoName_3.Location = New System.Drawing.Point(400, 368)
		Me._cboCustNoName_3.Name = "_cboCustNoName_3"
		Me._cboCustNoName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustNoName_3.Size = New System.Drawing.Size(265, 22)
		Me._cboCustNoName_3.TabIndex = 328
		Me._cboCustNoName_3.Tag = "cboCustNoName"
		Me.ToolTip1.SetToolTip(Me._cboCustNoName_3, "You can force all transactions to use this one customer name by selecting 'Use 1 " &
				"Name Below'  (above).")
		Me._cboClass_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboClass_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboClass_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboClass_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboClass_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboClass_3.Location = New System.Drawing.Point(208, 440)
		Me._cboClass_3.Name = "_cboClass_3"
		Me._cboClass_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboClass_3.Size = New System.Drawing.Size(193, 22)
		Me._cboClass_3.TabIndex = 327
		Me._cboClass_3.Tag = "cboClass"
		Me.ToolTip1.SetToolTip(Me._cboClass_3, "This Class will be used on the sales transactions that are created")
		Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_20.Location = New System.Drawing.Point(8, 66)
		Me._lbl_20.Name = "_lbl_20"
		Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_20.Size = New System.Drawing.Size(289, 15)
		Me._lbl_20.TabIndex = 370
		Me._lbl_20.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
		Me._Label19_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label19_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label19_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label19_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label19_3.Location = New System.Drawing.Point(8, 104)
		Me._Label19_3.Name = "_Label19_3"
		Me._Label19_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label19_3.Size = New System.Drawing.Size(385, 17)
		Me._Label19_3.TabIndex = 369
		Me._Label19_3.Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
		Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_19.Location = New System.Drawing.Point(8, 16)
		Me._lbl_19.Name = "_lbl_19"
		Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_19.Size = New System.Drawing.Size(617, 17)
		Me._lbl_19.TabIndex = 368
		Me._lbl_19.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix         Shopping Cart or Source   Currency="
		Me._lbl_18.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_18.Location = New System.Drawing.Point(8, 424)
		Me._lbl_18.Name = "_lbl_18"
		Me._lbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_18.Size = New System.Drawing.Size(657, 17)
		Me._lbl_18.TabIndex = 367
		Me._lbl_18.Text = "Last Order Processed                                    Class               "
		Me._lblLastOrder_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_3.Location = New System.Drawing.Point(8, 440)
		Me._lblLastOrder_3.Name = "_lblLastOrder_3"
		Me._lblLastOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_3.Size = New System.Drawing.Size(193, 17)
		Me._lblLastOrder_3.TabIndex = 366
		Me._lblLastOrder_3.Tag = "lblLastOrder"
		Me._lblPickACart_3.AutoSize = True
		Me._lblPickACart_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickACart_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickACart_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickACart_3.ForeColor = System.Drawing.Color.Red
		Me._lblPickACart_3.Location = New System.Drawing.Point(488, 56)
		Me._lblPickACart_3.Name = "_lblPickACart_3"
		Me._lblPickACart_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickACart_3.Size = New System.Drawing.Size(242, 19)
		Me._lblPickACart_3.TabIndex = 365
		Me._lblPickACart_3.Text = "Please Pick an Interface Above"
		Me._lblPickACart_3.Visible = False
		Me._lblLastOrderDate_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrderDate_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrderDate_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrderDate_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrderDate_3.Location = New System.Drawing.Point(248, 376)
		Me._lblLastOrderDate_3.Name = "_lblLastOrderDate_3"
		Me._lblLastOrderDate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrderDate_3.Size = New System.Drawing.Size(121, 17)
		Me._lblLastOrderDate_3.TabIndex = 364
		Me._fraBase_8.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_8.Controls.Add(Me._cboQBPOSStoreNo_4)
		Me._fraBase_8.Controls.Add(Me._lblQBPOSStoreNo_4)
		Me._fraBase_8.Controls.Add(Me.Label76)
		Me._fraBase_8.Controls.Add(Me.Label70)
		Me._fraBase_8.Controls.Add(Me._txtCurrencyXRate_4)
		Me._fraBase_8.Controls.Add(Me._cboCurrency_4)
		Me._fraBase_8.Controls.Add(Me.Label61)
		Me._fraBase_8.Controls.Add(Me._cboCustomerType_4)
		Me._fraBase_8.Controls.Add(Me._cboCustomerTerms_4)
		Me._fraBase_8.Controls.Add(Me.Label37)
		Me._fraBase_8.Controls.Add(Me.Label38)
		Me._fraBase_8.Controls.Add(Me.Label39)
		Me._fraBase_8.Controls.Add(Me._cboCashier_4)
		Me._fraBase_8.Controls.Add(Me._fraOrderStatus_4)
		Me._fraBase_8.Controls.Add(Me._txtPromoCode_4)
		Me._fraBase_8.Controls.Add(Me._chkUseShipIfNoBill_4)
		Me._fraBase_8.Controls.Add(Me._chkUseShipAddrIfNoBill_4)
		Me._fraBase_8.Controls.Add(Me._cboRep_4)
		Me._fraBase_8.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_4)
		Me._fraBase_8.Controls.Add(Me._txtStoreName_4)
		Me._fraBase_8.Controls.Add(Me._Frame8_4)
		Me._fraBase_8.Controls.Add(Me._txtCartID_4)
		Me._fraBase_8.Controls.Add(Me._txtPW_4)
		Me._fraBase_8.Controls.Add(Me._txtCartPath_4)
		Me._fraBase_8.Controls.Add(Me._txtAuthCode_4)
		Me._fraBase_8.Controls.Add(Me._txtTrnsNoPrefix_4)
		Me._fraBase_8.Controls.Add(Me._cboCart_4)
		Me._fraBase_8.Controls.Add(Me._txtBaseURL_4)
		Me._fraBase_8.Controls.Add(Me._Frame2_4)
		Me._fraBase_8.Controls.Add(Me._cboCustNoName_4)
		Me._fraBase_8.Controls.Add(Me._cboClass_4)
		Me._fraBase_8.Controls.Add(Me._lbl_25)
		Me._fraBase_8.Controls.Add(Me._Label19_4)
		Me._fraBase_8.Controls.Add(Me._lbl_24)
		Me._fraBase_8.Controls.Add(Me._lbl_23)
		Me._fraBase_8.Controls.Add(Me._lblLastOrder_4)
		Me._fraBase_8.Controls.Add(Me._lblPickACart_4)
		Me._fraBase_8.Controls.Add(Me._lblLastOrderDate_4)
		Me._fraBase_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_8.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_8.Name = "_fraBase_8"
		Me._fraBase_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_8.Size = New System.Drawing.Size(820, 545)
		Me._fraBase_8.TabIndex = 371
		Me._fraBase_8.TabStop = False
		Me.ToolTip1.SetToolTip(Me._fraBase_8, "Set of this store (Cart)")
		Me._cboQBPOSStoreNo_4.FormattingEnabled = True
		Me._cboQBPOSStoreNo_4.Location = New System.Drawing.Point(737, 80)
		Me._cboQBPOSStoreNo_4.Name = "_cboQBPOSStoreNo_4"
		Me._cboQBPOSStoreNo_4.Size = New System.Drawing.Size(66, 22)
		Me._cboQBPOSStoreNo_4.TabIndex = 523
		Me._cboQBPOSStoreNo_4.Tag = "cboQBPOSStoreNo"
		Me.ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_4, "The QBPOS Store Number (Platinum or Better)")
		Me._lblQBPOSStoreNo_4.AutoSize = True
		Me._lblQBPOSStoreNo_4.Location = New System.Drawing.Point(613, 87)
		Me._lblQBPOSStoreNo_4.Name = "_lblQBPOSStoreNo_4"
		Me._lblQBPOSStoreNo_4.Size = New System.Drawing.Size(118, 14)
		Me._lblQBPOSStoreNo_4.TabIndex = 522
		Me._lblQBPOSStoreNo_4.Text = "QBPOS Store Number="
		Me.ToolTip1.SetToolTip(Me._lblQBPOSStoreNo_4, "The QBPOS Store Number (Platinum or Better)")
		Me._lblQBPOSStoreNo_4.Visible = False
		Me.Label76.AutoSize = True
		Me.Label76.Location = New System.Drawing.Point(672, 371)
		Me.Label76.Name = "Label76"
		Me.Label76.Size = New System.Drawing.Size(105, 14)
		Me.Label76.TabIndex = 521
		Me.Label76.Text = "Default / 1 Customer"
		Me.Label70.AutoSize = True
		Me.Label70.Location = New System.Drawing.Point(765, 16)
		Me.Label70.Name = "Label70"
		Me.Label70.Size = New System.Drawing.Size(36, 14)
		Me.Label70.TabIndex = 520
		Me.Label70.Text = "XRate"
		Me.ToolTip1.SetToolTip(Me.Label70, "Foreign to Base")
		Me._txtCurrencyXRate_4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._txtCurrencyXRate_4.Location = New System.Drawing.Point(737, 32)
		Me._txtCurrencyXRate_4.Name = "_txtCurrencyXRate_4"
		Me._txtCurrencyXRate_4.Size = New System.Drawing.Size(64, 20)
		Me._txtCurrencyXRate_4.TabIndex = 519
		Me._txtCurrencyXRate_4.Tag = "txtCurrencyXRate"
		Me.ToolTip1.SetToolTip(Me._txtCurrencyXRate_4, "Exchange Rate (foreign to base)")
		Me._cboCurrency_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboCurrency_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCurrency_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCurrency_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCurrency_4.Location = New System.Drawing.Point(624, 8)
		Me._cboCurrency_4.Name = "_cboCurrency_4"
		Me._cboCurrency_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCurrency_4.Size = New System.Drawing.Size(114, 22)
		Me._cboCurrency_4.TabIndex = 518
		Me._cboCurrency_4.Tag = "cboCurrency"
		Me.ToolTip1.SetToolTip(Me._cboCurrency_4, "Force the currency for all transactions and customers from this store (Gold Editio" &
				"n or Better)")
		Me.Label61.BackColor = System.Drawing.SystemColors.Control
		Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label61.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label61.Location = New System.Drawing.Point(353, 398)
		Me.Label61.Name = "Label61"
		Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label61.Size = New System.Drawing.Size(305, 17)
		Me.Label61.TabIndex = 517
		Me.Label61.Text = "New Customer    Type"
		Me._cboCustomerType_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustomerType_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustomerType_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustomerType_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustomerType_4.Location = New System.Drawing.Point(421, 412)
		Me._cboCustomerType_4.Name = "_cboCustomerType_4"
		Me._cboCustomerType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustomerType_4.Size = New System.Drawing.Size(121, 22)
		Me._cboCustomerType_4.TabIndex = 515
		Me._cboCustomerType_4.Tag = "cboCustomerType"
		Me._cboCustomerTerms_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboCustomerTerms_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCustomerTerms_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCustomerTerms_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCustomerTerms_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCustomerTerms_4.Location = New System.Drawing.Point(548, 412)
		Me._cboCustomerTerms_4.Name = "_cboCustomerTerms_4"
		Me._cboCustomerTerms_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCustomerTerms_4.Size = New System.Drawing.Size(92, 22)
		Me._cboCustomerTerms_4.TabIndex = 516
		Me._cboCustomerTerms_4.Tag = "cboCustomerTerms"
		Me._cboCustomerTerms_4.Visible = False
		Me.Label37.AutoSize = True
		Me.Label37.Location = New System.Drawing.Point(660, 448)
		Me.Label37.Name = "Label37"
		Me.Label37.Size = New System.Drawing.Size(37, 14)
		Me.Label37.TabIndex = 485
		Me.Label37.Text = "Promo"
		Me.Label38.AutoSize = True
		Me.Label38.Location = New System.Drawing.Point(656, 424)
		Me.Label38.Name = "Label38"
		Me.Label38.Size = New System.Drawing.Size(44, 14)
		Me.Label38.TabIndex = 484
		Me.Label38.Text = "Cashier"
		Me.Label39.AutoSize = True
		Me.Label39.Location = New System.Drawing.Point(658, 400)
		Me.Label39.Name = "Label39"
		Me.Label39.Size = New System.Drawing.Size(39, 14)
		Me.Label39.TabIndex = 483
		Me.Label39.Text = "Assoc"
		Me._fraOrderStatus_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_4.Controls.Add(Me._txtOrderStatusCodesPending_4)
		Me._fraOrderStatus_4.Controls.Add(Me._chkStatusIgnoreIfBlank_4)
		Me._fraOrderStatus_4.Controls.Add(Me._txtOrderStatusCodesAccept_4)
		Me._fraOrderStatus_4.Controls.Add(Me._txtOrderStatusCodesIgnore_4)
		Me._fraOrderStatus_4.Controls.Add(Me._lbl_21)
		Me._fraOrderStatus_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_4.Location = New System.Drawing.Point(8, 144)
		Me._fraOrderStatus_4.Name = "_fraOrderStatus_4"
		Me._fraOrderStatus_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_4.Size = New System.Drawing.Size(393, 137)
		Me._fraOrderStatus_4.TabIndex = 482
		Me._fraOrderStatus_4.TabStop = False
		Me._fraOrderStatus_4.Text = "Order Status Values / Codes Ignore - Accept"
		Me._txtOrderStatusCodesPending_4.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_4.Location = New System.Drawing.Point(96, 88)
		Me._txtOrderStatusCodesPending_4.MaxLength = 0
		Me._txtOrderStatusCodesPending_4.Name = "_txtOrderStatusCodesPending_4"
		Me._txtOrderStatusCodesPending_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_4.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesPending_4.TabIndex = 486
		Me._txtOrderStatusCodesPending_4.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_4, "Separate values by commas if found in the status code will mark the transaction a" &
				"s pending")
		Me._chkStatusIgnoreIfBlank_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_4.Location = New System.Drawing.Point(96, 72)
		Me._chkStatusIgnoreIfBlank_4.Name = "_chkStatusIgnoreIfBlank_4"
		Me._chkStatusIgnoreIfBlank_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_4.Size = New System.Drawing.Size(193, 17)
		Me._chkStatusIgnoreIfBlank_4.TabIndex = 485
		Me._chkStatusIgnoreIfBlank_4.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_4.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_4.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAccept_4.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_4.Location = New System.Drawing.Point(96, 56)
		Me._txtOrderStatusCodesAccept_4.MaxLength = 0
		Me._txtOrderStatusCodesAccept_4.Name = "_txtOrderStatusCodesAccept_4"
		Me._txtOrderStatusCodesAccept_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_4.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesAccept_4.TabIndex = 484
		Me._txtOrderStatusCodesAccept_4.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_4, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_4.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_4.Location = New System.Drawing.Point(96, 24)
		Me._txtOrderStatusCodesIgnore_4.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_4.Name = "_txtOrderStatusCodesIgnore_4"
		Me._txtOrderStatusCodesIgnore_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_4.Size = New System.Drawing.Size(281, 20)
		Me._txtOrderStatusCodesIgnore_4.TabIndex = 483
		Me._txtOrderStatusCodesIgnore_4.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_4, "Separate each value by a comma")
		Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_21.Location = New System.Drawing.Point(8, 24)
		Me._lbl_21.Name = "_lbl_21"
		Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_21.Size = New System.Drawing.Size(73, 89)
		Me._lbl_21.TabIndex = 487
		Me._lbl_21.Text = "Ignore Codes                         OR                    Accept                                     Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_21, "This is the status code in the order (i.e. for canceled) that is part of the ord" &
				"er.")
		Me._chkUseShipIfNoBill_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipIfNoBill_4.Checked = True
		Me._chkUseShipIfNoBill_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipIfNoBill_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipIfNoBill_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipIfNoBill_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipIfNoBill_4.Location = New System.Drawing.Point(416, 440)
		Me._chkUseShipIfNoBill_4.Name = "_chkUseShipIfNoBill_4"
		Me._chkUseShipIfNoBill_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipIfNoBill_4.Size = New System.Drawing.Size(193, 22)
		Me._chkUseShipIfNoBill_4.TabIndex = 408
		Me._chkUseShipIfNoBill_4.Tag = "chkUseShipIfNoBill"
		Me._chkUseShipIfNoBill_4.Text = "Use Shipping Name if no Billing "
		Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_4, "Uses all parts of Adreess (Silver Edition or Better)")
		Me._chkUseShipIfNoBill_4.UseVisualStyleBackColor = False
		Me._chkUseShipAddrIfNoBill_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseShipAddrIfNoBill_4.Checked = True
		Me._chkUseShipAddrIfNoBill_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkUseShipAddrIfNoBill_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseShipAddrIfNoBill_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseShipAddrIfNoBill_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseShipAddrIfNoBill_4.Location = New System.Drawing.Point(416, 470)
		Me._chkUseShipAddrIfNoBill_4.Name = "_chkUseShipAddrIfNoBill_4"
		Me._chkUseShipAddrIfNoBill_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseShipAddrIfNoBill_4.Size = New System.Drawing.Size(193, 18)
		Me._chkUseShipAddrIfNoBill_4.TabIndex = 407
		Me._chkUseShipAddrIfNoBill_4.Tag = "chkUseShipAddrIfNoBill"
		Me._chkUseShipAddrIfNoBill_4.Text = "Use Shipping Address is no Billing"
		Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_4, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
		Me._chkUseShipAddrIfNoBill_4.UseVisualStyleBackColor = False
		Me._cboRep_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboRep_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboRep_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboRep_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboRep_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboRep_4.Location = New System.Drawing.Point(703, 397)
		Me._cboRep_4.Name = "_cboRep_4"
		Me._cboRep_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboRep_4.Size = New System.Drawing.Size(89, 22)
		Me._cboRep_4.TabIndex = 406
		Me._cboRep_4.Tag = "cboRep"
		Me.ToolTip1.SetToolTip(Me._cboRep_4, "This rep will be used as a default if not from Store (Silver Edition or Better)")
		Me._chkUseItemCodeInCart4ShipItem_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart4ShipItem_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart4ShipItem_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart4ShipItem_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart4ShipItem_4.Location = New System.Drawing.Point(8, 400)
		Me._chkUseItemCodeInCart4ShipItem_4.Name = "_chkUseItemCodeInCart4ShipItem_4"
		Me._chkUseItemCodeInCart4ShipItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart4ShipItem_4.Size = New System.Drawing.Size(233, 17)
		Me._chkUseItemCodeInCart4ShipItem_4.TabIndex = 405
		Me._chkUseItemCodeInCart4ShipItem_4.Tag = "chkUseItemCodeInCart4ShipItem"
		Me._chkUseItemCodeInCart4ShipItem_4.Text = "Use Item Code In Cart for ShipMethod Item"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_4, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart4ShipItem_4.UseVisualStyleBackColor = False
		Me._txtStoreName_4.AcceptsReturn = True
		Me._txtStoreName_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreName_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreName_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreName_4.Location = New System.Drawing.Point(272, 56)
		Me._txtStoreName_4.MaxLength = 0
		Me._txtStoreName_4.Name = "_txtStoreName_4"
		Me._txtStoreName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreName_4.Size = New System.Drawing.Size(209, 20)
		Me._txtStoreName_4.TabIndex = 404
		Me._txtStoreName_4.Tag = "txtStoreName"
		Me._Frame8_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_4.Controls.Add(Me._chkUseItemCodeInCart_4)
		Me._Frame8_4.Controls.Add(Me._optCartDiscInField_4)
		Me._Frame8_4.Controls.Add(Me._chkCartDiscountPutItemInDesc_4)
		Me._Frame8_4.Controls.Add(Me._optCartDiscInItemDesc_4)
		Me._Frame8_4.Controls.Add(Me._chkCartDiscountIDMatchCase_4)
		Me._Frame8_4.Controls.Add(Me._chkCartDiscountIDEntire_4)
		Me._Frame8_4.Controls.Add(Me._optCartDiscInItemName_4)
		Me._Frame8_4.Controls.Add(Me._optCartDiscInItemType_4)
		Me._Frame8_4.Controls.Add(Me._txtCartDiscountID_4)
		Me._Frame8_4.Controls.Add(Me._lbl_22)
		Me._Frame8_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_4.Location = New System.Drawing.Point(8, 280)
		Me._Frame8_4.Name = "_Frame8_4"
		Me._Frame8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_4.Size = New System.Drawing.Size(393, 113)
		Me._Frame8_4.TabIndex = 393
		Me._Frame8_4.TabStop = False
		Me._Frame8_4.Text = "Discount / Coupon / Gift Certificates Identifiers"
		Me._Frame8_4.Visible = False
		Me._chkUseItemCodeInCart_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkUseItemCodeInCart_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkUseItemCodeInCart_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkUseItemCodeInCart_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkUseItemCodeInCart_4.Location = New System.Drawing.Point(8, 88)
		Me._chkUseItemCodeInCart_4.Name = "_chkUseItemCodeInCart_4"
		Me._chkUseItemCodeInCart_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkUseItemCodeInCart_4.Size = New System.Drawing.Size(169, 17)
		Me._chkUseItemCodeInCart_4.TabIndex = 402
		Me._chkUseItemCodeInCart_4.Tag = "chkUseItemCodeInCart"
		Me._chkUseItemCodeInCart_4.Text = "Use Item Code In Cart"
		Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_4, "The Full Item Name is in the cart for the coupon/discount")
		Me._chkUseItemCodeInCart_4.UseVisualStyleBackColor = False
		Me._optCartDiscInField_4.AutoSize = True
		Me._optCartDiscInField_4.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInField_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInField_4.Enabled = False
		Me._optCartDiscInField_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInField_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInField_4.Location = New System.Drawing.Point(144, 64)
		Me._optCartDiscInField_4.Name = "_optCartDiscInField_4"
		Me._optCartDiscInField_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInField_4.Size = New System.Drawing.Size(113, 18)
		Me._optCartDiscInField_4.TabIndex = 401
		Me._optCartDiscInField_4.TabStop = True
		Me._optCartDiscInField_4.Tag = "optCartDiscInField"
		Me._optCartDiscInField_4.Text = "In Field not an Item"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInField_4, "In the cart has a separate field for Coupons or Certificates and they not not Item" &
				"s (for testing only)")
		Me._optCartDiscInField_4.UseVisualStyleBackColor = False
		Me._chkCartDiscountPutItemInDesc_4.AutoSize = True
		Me._chkCartDiscountPutItemInDesc_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountPutItemInDesc_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountPutItemInDesc_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountPutItemInDesc_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountPutItemInDesc_4.Location = New System.Drawing.Point(264, 48)
		Me._chkCartDiscountPutItemInDesc_4.Name = "_chkCartDiscountPutItemInDesc_4"
		Me._chkCartDiscountPutItemInDesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountPutItemInDesc_4.Size = New System.Drawing.Size(102, 18)
		Me._chkCartDiscountPutItemInDesc_4.TabIndex = 400
		Me._chkCartDiscountPutItemInDesc_4.Tag = "chkCartDiscountPutItemInDesc"
		Me._chkCartDiscountPutItemInDesc_4.Text = "Put Item In Desc"
		Me._chkCartDiscountPutItemInDesc_4.UseVisualStyleBackColor = False
		Me._optCartDiscInItemDesc_4.AutoSize = True
		Me._optCartDiscInItemDesc_4.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemDesc_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemDesc_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemDesc_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemDesc_4.Location = New System.Drawing.Point(144, 48)
		Me._optCartDiscInItemDesc_4.Name = "_optCartDiscInItemDesc_4"
		Me._optCartDiscInItemDesc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemDesc_4.Size = New System.Drawing.Size(112, 18)
		Me._optCartDiscInItemDesc_4.TabIndex = 399
		Me._optCartDiscInItemDesc_4.TabStop = True
		Me._optCartDiscInItemDesc_4.Tag = "optCartDiscInItemDesc"
		Me._optCartDiscInItemDesc_4.Text = "In Item Description"
		Me._optCartDiscInItemDesc_4.UseVisualStyleBackColor = False
		Me._chkCartDiscountIDMatchCase_4.AutoSize = True
		Me._chkCartDiscountIDMatchCase_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountIDMatchCase_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountIDMatchCase_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountIDMatchCase_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountIDMatchCase_4.Location = New System.Drawing.Point(264, 32)
		Me._chkCartDiscountIDMatchCase_4.Name = "_chkCartDiscountIDMatchCase_4"
		Me._chkCartDiscountIDMatchCase_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountIDMatchCase_4.Size = New System.Drawing.Size(83, 18)
		Me._chkCartDiscountIDMatchCase_4.TabIndex = 398
		Me._chkCartDiscountIDMatchCase_4.Tag = "chkCartDiscountIDMatchCase"
		Me._chkCartDiscountIDMatchCase_4.Text = "Match Case"
		Me._chkCartDiscountIDMatchCase_4.UseVisualStyleBackColor = False
		Me._chkCartDiscountIDEntire_4.AutoSize = True
		Me._chkCartDiscountIDEntire_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkCartDiscountIDEntire_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCartDiscountIDEntire_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCartDiscountIDEntire_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCartDiscountIDEntire_4.Location = New System.Drawing.Point(264, 16)
		Me._chkCartDiscountIDEntire_4.Name = "_chkCartDiscountIDEntire_4"
		Me._chkCartDiscountIDEntire_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCartDiscountIDEntire_4.Size = New System.Drawing.Size(109, 18)
		Me._chkCartDiscountIDEntire_4.TabIndex = 397
		Me._chkCartDiscountIDEntire_4.Tag = "chkCartDiscountIDEntire"
		Me._chkCartDiscountIDEntire_4.Text = "Check Entire field"
		Me.ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_4, "Check this if the entire field must match otherwise is the string is there is it " &
				"a disount.")
		Me._chkCartDiscountIDEntire_4.UseVisualStyleBackColor = False
		Me._optCartDiscInItemName_4.AutoSize = True
		Me._optCartDiscInItemName_4.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemName_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemName_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemName_4.Location = New System.Drawing.Point(144, 32)
		Me._optCartDiscInItemName_4.Name = "_optCartDiscInItemName_4"
		Me._optCartDiscInItemName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemName_4.Size = New System.Drawing.Size(85, 18)
		Me._optCartDiscInItemName_4.TabIndex = 396
		Me._optCartDiscInItemName_4.TabStop = True
		Me._optCartDiscInItemName_4.Tag = "optCartDiscInItemName"
		Me._optCartDiscInItemName_4.Text = "In Item Name"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_4, "In the Item Type (if present)")
		Me._optCartDiscInItemName_4.UseVisualStyleBackColor = False
		Me._optCartDiscInItemType_4.AutoSize = True
		Me._optCartDiscInItemType_4.BackColor = System.Drawing.SystemColors.Control
		Me._optCartDiscInItemType_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCartDiscInItemType_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCartDiscInItemType_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCartDiscInItemType_4.Location = New System.Drawing.Point(144, 16)
		Me._optCartDiscInItemType_4.Name = "_optCartDiscInItemType_4"
		Me._optCartDiscInItemType_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCartDiscInItemType_4.Size = New System.Drawing.Size(81, 18)
		Me._optCartDiscInItemType_4.TabIndex = 395
		Me._optCartDiscInItemType_4.TabStop = True
		Me._optCartDiscInItemType_4.Tag = "optCartDiscInItemType"
		Me._optCartDiscInItemType_4.Text = "In Item Type"
		Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_4, "In the Item Type (if present)")
		Me._optCartDiscInItemType_4.UseVisualStyleBackColor = False
		Me._txtCartDiscountID_4.AcceptsReturn = True
		Me._txtCartDiscountID_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartDiscountID_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartDiscountID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartDiscountID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartDiscountID_4.Location = New System.Drawing.Point(8, 48)
		Me._txtCartDiscountID_4.MaxLength = 0
		Me._txtCartDiscountID_4.Name = "_txtCartDiscountID_4"
		Me._txtCartDiscountID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartDiscountID_4.Size = New System.Drawing.Size(105, 20)
		Me._txtCartDiscountID_4.TabIndex = 394
		Me._txtCartDiscountID_4.Tag = "txtCartDiscountID"
		Me._txtCartDiscountID_4.Text = "Coupon"
		Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_22.Location = New System.Drawing.Point(8, 16)
		Me._lbl_22.Name = "_lbl_22"
		Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_22.Size = New System.Drawing.Size(129, 25)
		Me._lbl_22.TabIndex = 403
		Me._lbl_22.Text = "Cart Discount (Coupon / Gift Cert)) ID"
		Me._txtCartID_4.AcceptsReturn = True
		Me._txtCartID_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartID_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartID_4.Location = New System.Drawing.Point(8, 120)
		Me._txtCartID_4.MaxLength = 0
		Me._txtCartID_4.Name = "_txtCartID_4"
		Me._txtCartID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartID_4.Size = New System.Drawing.Size(193, 20)
		Me._txtCartID_4.TabIndex = 392
		Me._txtCartID_4.Tag = "txtCartID"
		Me.ToolTip1.SetToolTip(Me._txtCartID_4, "For ODBC and carts requiring a user id")
		Me._txtPW_4.AcceptsReturn = True
		Me._txtPW_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtPW_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPW_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPW_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtPW_4.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me._txtPW_4.Location = New System.Drawing.Point(200, 120)
		Me._txtPW_4.MaxLength = 0
		Me._txtPW_4.Name = "_txtPW_4"
		Me._txtPW_4.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me._txtPW_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPW_4.Size = New System.Drawing.Size(105, 20)
		Me._txtPW_4.TabIndex = 391
		Me._txtPW_4.Tag = "txtPW"
		Me.ToolTip1.SetToolTip(Me._txtPW_4, "For ODBC and some carts that require a user password. This is normally NOT used f" &
				"or carts.")
		Me._txtCartPath_4.AcceptsReturn = True
		Me._txtCartPath_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartPath_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartPath_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartPath_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartPath_4.Location = New System.Drawing.Point(8, 80)
		Me._txtCartPath_4.MaxLength = 0
		Me._txtCartPath_4.Name = "_txtCartPath_4"
		Me._txtCartPath_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartPath_4.Size = New System.Drawing.Size(473, 20)
		Me._txtCartPath_4.TabIndex = 390
		Me._txtCartPath_4.Tag = "txtCartPath"
		Me.ToolTip1.SetToolTip(Me._txtCartPath_4, "Additional Path or string required by the cart or script.")
		Me._txtAuthCode_4.AcceptsReturn = True
		Me._txtAuthCode_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtAuthCode_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtAuthCode_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtAuthCode_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtAuthCode_4.Location = New System.Drawing.Point(304, 120)
		Me._txtAuthCode_4.MaxLength = 0
		Me._txtAuthCode_4.Name = "_txtAuthCode_4"
		Me._txtAuthCode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtAuthCode_4.Size = New System.Drawing.Size(89, 20)
		Me._txtAuthCode_4.TabIndex = 389
		Me._txtAuthCode_4.Tag = "txtAuthCode"
		Me.ToolTip1.SetToolTip(Me._txtAuthCode_4, "For carts requiring an authorization code (Pageville)")
	End Sub
#End Region
End Class
