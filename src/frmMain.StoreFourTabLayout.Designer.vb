Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me._optCustNameOnly_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNameOnly_2.Location = New System.Drawing.Point(8, 31)
        Me._optCustNameOnly_2.Name = "_optCustNameOnly_2"
        Me._optCustNameOnly_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNameOnly_2.Size = New System.Drawing.Size(113, 16)
        Me._optCustNameOnly_2.TabIndex = 291
        Me._optCustNameOnly_2.Tag = "optCustNameOnly"
        Me._optCustNameOnly_2.Text = "Name Field"
        Me.ToolTip1.SetToolTip(Me._optCustNameOnly_2, "As from the stores name field")
        Me._optCustNameOnly_2.UseVisualStyleBackColor = False
        '
        '_optNameEmail_2
        '
        Me._optNameEmail_2.BackColor = System.Drawing.SystemColors.Control
        Me._optNameEmail_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNameEmail_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNameEmail_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNameEmail_2.Location = New System.Drawing.Point(264, 94)
        Me._optNameEmail_2.Name = "_optNameEmail_2"
        Me._optNameEmail_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNameEmail_2.Size = New System.Drawing.Size(112, 19)
        Me._optNameEmail_2.TabIndex = 290
        Me._optNameEmail_2.Tag = "optNameEmail"
        Me._optNameEmail_2.Text = "Email Address"
        Me._optNameEmail_2.UseVisualStyleBackColor = False
        '
        '_optCustFLNamePhone_2
        '
        Me._optCustFLNamePhone_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLNamePhone_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLNamePhone_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLNamePhone_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLNamePhone_2.Location = New System.Drawing.Point(8, 55)
        Me._optCustFLNamePhone_2.Name = "_optCustFLNamePhone_2"
        Me._optCustFLNamePhone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLNamePhone_2.Size = New System.Drawing.Size(201, 16)
        Me._optCustFLNamePhone_2.TabIndex = 289
        Me._optCustFLNamePhone_2.Tag = "optCustFLNamePhone"
        Me._optCustFLNamePhone_2.Text = "First Last Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_2, "First space last and phone digits")
        Me._optCustFLNamePhone_2.UseVisualStyleBackColor = False
        '
        '_optCustLFName_2
        '
        Me._optCustLFName_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFName_2.Location = New System.Drawing.Point(264, 72)
        Me._optCustLFName_2.Name = "_optCustLFName_2"
        Me._optCustLFName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFName_2.Size = New System.Drawing.Size(113, 19)
        Me._optCustLFName_2.TabIndex = 288
        Me._optCustLFName_2.Tag = "optCustLFName"
        Me._optCustLFName_2.Text = "Last, First Name"
        Me.ToolTip1.SetToolTip(Me._optCustLFName_2, "Last comma space first")
        Me._optCustLFName_2.UseVisualStyleBackColor = False
        '
        '_optCustFLName_2
        '
        Me._optCustFLName_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLName_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLName_2.Location = New System.Drawing.Point(8, 97)
        Me._optCustFLName_2.Name = "_optCustFLName_2"
        Me._optCustFLName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLName_2.Size = New System.Drawing.Size(177, 16)
        Me._optCustFLName_2.TabIndex = 287
        Me._optCustFLName_2.Tag = "optCustFLName"
        Me._optCustFLName_2.Text = "First space Last Name"
        Me._optCustFLName_2.UseVisualStyleBackColor = False
        '
        '_optCustLFNamePhone_2
        '
        Me._optCustLFNamePhone_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFNamePhone_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFNamePhone_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFNamePhone_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFNamePhone_2.Location = New System.Drawing.Point(8, 78)
        Me._optCustLFNamePhone_2.Name = "_optCustLFNamePhone_2"
        Me._optCustLFNamePhone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFNamePhone_2.Size = New System.Drawing.Size(217, 16)
        Me._optCustLFNamePhone_2.TabIndex = 286
        Me._optCustLFNamePhone_2.Tag = "optCustLFNamePhone"
        Me._optCustLFNamePhone_2.Text = "Last, First Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustLFNamePhone_2, "Last comma space first and phone digits")
        Me._optCustLFNamePhone_2.UseVisualStyleBackColor = False
        '
        '_txtNamePhoneDigits_2
        '
        Me._txtNamePhoneDigits_2.AcceptsReturn = True
        Me._txtNamePhoneDigits_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtNamePhoneDigits_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNamePhoneDigits_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNamePhoneDigits_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNamePhoneDigits_2.Location = New System.Drawing.Point(337, 29)
        Me._txtNamePhoneDigits_2.MaxLength = 0
        Me._txtNamePhoneDigits_2.Name = "_txtNamePhoneDigits_2"
        Me._txtNamePhoneDigits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNamePhoneDigits_2.Size = New System.Drawing.Size(25, 20)
        Me._txtNamePhoneDigits_2.TabIndex = 285
        Me._txtNamePhoneDigits_2.Tag = "txtNamePhoneDigits"
        Me._txtNamePhoneDigits_2.Text = "4"
        Me.ToolTip1.SetToolTip(Me._txtNamePhoneDigits_2, "The number of phone digits from the right")
        '
        '_cboCustNoName_2
        '
        Me._cboCustNoName_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboCustNoName_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCustNoName_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCustNoName_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCustNoName_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCustNoName_2.Location = New System.Drawing.Point(400, 371)
        Me._cboCustNoName_2.Name = "_cboCustNoName_2"
        Me._cboCustNoName_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCustNoName_2.Size = New System.Drawing.Size(265, 22)
        Me._cboCustNoName_2.TabIndex = 283
        Me._cboCustNoName_2.Tag = "cboCustNoName"
        Me.ToolTip1.SetToolTip(Me._cboCustNoName_2, "You can force all transactions to use this one customer name by selecting 'Use 1 " & _
        "Name Below'  (above).")
        '
        '_cboClass_2
        '
        Me._cboClass_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboClass_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboClass_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboClass_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboClass_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboClass_2.Location = New System.Drawing.Point(208, 440)
        Me._cboClass_2.Name = "_cboClass_2"
        Me._cboClass_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboClass_2.Size = New System.Drawing.Size(193, 22)
        Me._cboClass_2.TabIndex = 282
        Me._cboClass_2.Tag = "cboClass"
        Me.ToolTip1.SetToolTip(Me._cboClass_2, "This Class will be used on the sales transactions that are created")
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_12.Location = New System.Drawing.Point(8, 65)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(281, 16)
        Me._lbl_12.TabIndex = 325
        Me._lbl_12.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
        '
        '_Label19_2
        '
        Me._Label19_2.AutoSize = True
        Me._Label19_2.BackColor = System.Drawing.SystemColors.Control
        Me._Label19_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label19_2.Location = New System.Drawing.Point(8, 104)
        Me._Label19_2.Name = "_Label19_2"
        Me._Label19_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_2.Size = New System.Drawing.Size(389, 14)
        Me._Label19_2.TabIndex = 324
        Me._Label19_2.Text = "Cart ID/User ID                                                    Password " & _
        " /  Authorization Code"
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_11.Location = New System.Drawing.Point(8, 16)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(617, 17)
        Me._lbl_11.TabIndex = 323
        Me._lbl_11.Text = "Base URL or Connection String  for the Web Site                      Transaction" & _
        " No Prefix         Shopping Cart or Source   Currency="
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_10.Location = New System.Drawing.Point(8, 424)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(657, 17)
        Me._lbl_10.TabIndex = 322
        Me._lbl_10.Text = "Last Order Processed                                    Class               "
        '
        '_lblLastOrder_2
        '
        Me._lblLastOrder_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_2.Location = New System.Drawing.Point(8, 440)
        Me._lblLastOrder_2.Name = "_lblLastOrder_2"
        Me._lblLastOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_2.Size = New System.Drawing.Size(193, 17)
        Me._lblLastOrder_2.TabIndex = 321
        Me._lblLastOrder_2.Tag = "lblLastOrder"
        '
        '_lblPickACart_2
        '
        Me._lblPickACart_2.AutoSize = True
        Me._lblPickACart_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblPickACart_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPickACart_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPickACart_2.ForeColor = System.Drawing.Color.Red
        Me._lblPickACart_2.Location = New System.Drawing.Point(488, 56)
        Me._lblPickACart_2.Name = "_lblPickACart_2"
        Me._lblPickACart_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPickACart_2.Size = New System.Drawing.Size(242, 19)
        Me._lblPickACart_2.TabIndex = 320
        Me._lblPickACart_2.Text = "Please Pick an Interface Above"
        Me._lblPickACart_2.Visible = False
        '
        '_lblLastOrderDate_2
        '
        Me._lblLastOrderDate_2.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrderDate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrderDate_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrderDate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrderDate_2.Location = New System.Drawing.Point(248, 376)
        Me._lblLastOrderDate_2.Name = "_lblLastOrderDate_2"
        Me._lblLastOrderDate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrderDate_2.Size = New System.Drawing.Size(121, 17)
        Me._lblLastOrderDate_2.TabIndex = 319
        '
        '_fraBase_7
        '
        Me._fraBase_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_7.Controls.Add(Me._cboQBPOSStoreNo_3)
        Me._fraBase_7.Controls.Add(Me._lblQBPOSStoreNo_3)
        Me._fraBase_7.Controls.Add(Me.Label75)
        Me._fraBase_7.Controls.Add(Me.Label69)
        Me._fraBase_7.Controls.Add(Me._txtCurrencyXRate_3)
        Me._fraBase_7.Controls.Add(Me._cboCurrency_3)
        Me._fraBase_7.Controls.Add(Me.Label60)
        Me._fraBase_7.Controls.Add(Me._cboCustomerType_3)
        Me._fraBase_7.Controls.Add(Me._cboCustomerTerms_3)
        Me._fraBase_7.Controls.Add(Me.Label40)
        Me._fraBase_7.Controls.Add(Me.Label41)
        Me._fraBase_7.Controls.Add(Me.Label42)
        Me._fraBase_7.Controls.Add(Me._cboCashier_3)
        Me._fraBase_7.Controls.Add(Me._txtPromoCode_3)
        Me._fraBase_7.Controls.Add(Me._fraOrderStatus_3)
        Me._fraBase_7.Controls.Add(Me._chkUseShipIfNoBill_3)
        Me._fraBase_7.Controls.Add(Me._chkUseShipAddrIfNoBill_3)
        Me._fraBase_7.Controls.Add(Me._cboRep_3)
        Me._fraBase_7.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_3)
        Me._fraBase_7.Controls.Add(Me._txtStoreName_3)
        Me._fraBase_7.Controls.Add(Me._Frame8_3)
        Me._fraBase_7.Controls.Add(Me._txtCartID_3)
        Me._fraBase_7.Controls.Add(Me._txtPW_3)
        Me._fraBase_7.Controls.Add(Me._txtCartPath_3)
        Me._fraBase_7.Controls.Add(Me._txtAuthCode_3)
        Me._fraBase_7.Controls.Add(Me._txtTrnsNoPrefix_3)
        Me._fraBase_7.Controls.Add(Me._cboCart_3)
        Me._fraBase_7.Controls.Add(Me._txtBaseURL_3)
        Me._fraBase_7.Controls.Add(Me._Frame2_3)
        Me._fraBase_7.Controls.Add(Me._cboCustNoName_3)
        Me._fraBase_7.Controls.Add(Me._cboClass_3)
        Me._fraBase_7.Controls.Add(Me._lbl_20)
        Me._fraBase_7.Controls.Add(Me._Label19_3)
        Me._fraBase_7.Controls.Add(Me._lbl_19)
        Me._fraBase_7.Controls.Add(Me._lbl_18)
        Me._fraBase_7.Controls.Add(Me._lblLastOrder_3)
        Me._fraBase_7.Controls.Add(Me._lblPickACart_3)
        Me._fraBase_7.Controls.Add(Me._lblLastOrderDate_3)
        Me._fraBase_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_7.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_7.Name = "_fraBase_7"
        Me._fraBase_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_7.Size = New System.Drawing.Size(827, 548)
        Me._fraBase_7.TabIndex = 326
        Me._fraBase_7.TabStop = False
        Me.ToolTip1.SetToolTip(Me._fraBase_7, "Set of this store (Cart)")
        '
        '_cboQBPOSStoreNo_3
        '
        Me._cboQBPOSStoreNo_3.FormattingEnabled = True
        Me._cboQBPOSStoreNo_3.Location = New System.Drawing.Point(738, 80)
        Me._cboQBPOSStoreNo_3.Name = "_cboQBPOSStoreNo_3"
        Me._cboQBPOSStoreNo_3.Size = New System.Drawing.Size(66, 22)
        Me._cboQBPOSStoreNo_3.TabIndex = 523
        Me._cboQBPOSStoreNo_3.Tag = "cboQBPOSStoreNo"
        Me.ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_3, "The QBPOS Store Number (Platinum or Better)")
        '
        '_lblQBPOSStoreNo_3
        '
        Me._lblQBPOSStoreNo_3.AutoSize = True
        Me._lblQBPOSStoreNo_3.Location = New System.Drawing.Point(614, 87)
        Me._lblQBPOSStoreNo_3.Name = "_lblQBPOSStoreNo_3"
        Me._lblQBPOSStoreNo_3.Size = New System.Drawing.Size(118, 14)
        Me._lblQBPOSStoreNo_3.TabIndex = 522
        Me._lblQBPOSStoreNo_3.Text = "QBPOS Store Number="
        Me.ToolTip1.SetToolTip(Me._lblQBPOSStoreNo_3, "The QBPOS Store Number (Platinum or Better)")
        Me._lblQBPOSStoreNo_3.Visible = False
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(671, 376)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(105, 14)
        Me.Label75.TabIndex = 521
        Me.Label75.Text = "Default / 1 Customer"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(768, 18)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(36, 14)
        Me.Label69.TabIndex = 520
        Me.Label69.Text = "XRate"
        Me.ToolTip1.SetToolTip(Me.Label69, "Foreign to Base")
        '
        '_txtCurrencyXRate_3
        '
        Me._txtCurrencyXRate_3.AcceptsTab = True
        Me._txtCurrencyXRate_3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtCurrencyXRate_3.Location = New System.Drawing.Point(741, 32)
        Me._txtCurrencyXRate_3.Name = "_txtCurrencyXRate_3"
        Me._txtCurrencyXRate_3.Size = New System.Drawing.Size(64, 20)
        Me._txtCurrencyXRate_3.TabIndex = 519
        Me._txtCurrencyXRate_3.Tag = "txtCurrencyXRate"
        Me.ToolTip1.SetToolTip(Me._txtCurrencyXRate_3, "Exchange Rate (foreign to base)")
        '
        '_cboCurrency_3
        '
        Me._cboCurrency_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCurrency_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCurrency_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCurrency_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCurrency_3.Location = New System.Drawing.Point(616, 11)
        Me._cboCurrency_3.Name = "_cboCurrency_3"
        Me._cboCurrency_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCurrency_3.Size = New System.Drawing.Size(128, 22)
        Me._cboCurrency_3.TabIndex = 518
        Me._cboCurrency_3.Tag = "cboCurrency"
        Me.ToolTip1.SetToolTip(Me._cboCurrency_3, "Force the currency for all transactions and customers from this store (Gold Editio" & _
        "n or Better)")
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(354, 395)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(305, 17)
        Me.Label60.TabIndex = 517
        Me.Label60.Text = "New Customer    Type"
        '
        '_cboCustomerType_3
        '
        Me._cboCustomerType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCustomerType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCustomerType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCustomerType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCustomerType_3.Location = New System.Drawing.Point(422, 409)
        Me._cboCustomerType_3.Name = "_cboCustomerType_3"
        Me._cboCustomerType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCustomerType_3.Size = New System.Drawing.Size(121, 22)
        Me._cboCustomerType_3.TabIndex = 515
        Me._cboCustomerType_3.Tag = "cboCustomerType"
        '
        '_cboCustomerTerms_3
        '
        Me._cboCustomerTerms_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCustomerTerms_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCustomerTerms_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCustomerTerms_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCustomerTerms_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCustomerTerms_3.Location = New System.Drawing.Point(549, 409)
        Me._cboCustomerTerms_3.Name = "_cboCustomerTerms_3"
        Me._cboCustomerTerms_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCustomerTerms_3.Size = New System.Drawing.Size(92, 22)
        Me._cboCustomerTerms_3.TabIndex = 516
        Me._cboCustomerTerms_3.Tag = "cboCustomerTerms"
        Me._cboCustomerTerms_3.Visible = False
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(665, 443)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(37, 14)
        Me.Label40.TabIndex = 479
        Me.Label40.Text = "Promo"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(661, 419)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(44, 14)
        Me.Label41.TabIndex = 478
        Me.Label41.Text = "Cashier"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(663, 395)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(39, 14)
        Me.Label42.TabIndex = 477
        Me.Label42.Text = "Assoc"
        '
        '_fraOrderStatus_3
        '
        Me._fraOrderStatus_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_3.Controls.Add(Me._txtOrderStatusCodesPending_3)
        Me._fraOrderStatus_3.Controls.Add(Me._chkStatusIgnoreIfBlank_3)
        Me._fraOrderStatus_3.Controls.Add(Me._txtOrderStatusCodesAccept_3)
        Me._fraOrderStatus_3.Controls.Add(Me._txtOrderStatusCodesIgnore_3)
        Me._fraOrderStatus_3.Controls.Add(Me._lbl_15)
        Me._fraOrderStatus_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_3.Location = New System.Drawing.Point(8, 144)
        Me._fraOrderStatus_3.Name = "_fraOrderStatus_3"
        Me._fraOrderStatus_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_3.Size = New System.Drawing.Size(393, 137)
        Me._fraOrderStatus_3.TabIndex = 476
        Me._fraOrderStatus_3.TabStop = False
        Me._fraOrderStatus_3.Text = "Order Status Values / Codes Ignore - Accept"
        '
        '_txtOrderStatusCodesPending_3
        '
        Me._txtOrderStatusCodesPending_3.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_3.Location = New System.Drawing.Point(96, 88)
        Me._txtOrderStatusCodesPending_3.MaxLength = 0
        Me._txtOrderStatusCodesPending_3.Name = "_txtOrderStatusCodesPending_3"
        Me._txtOrderStatusCodesPending_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_3.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesPending_3.TabIndex = 480
        Me._txtOrderStatusCodesPending_3.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_3, "Separate values by commas if found in the status code will mark the transaction a" & _
        "s pending")
        '
        '_chkStatusIgnoreIfBlank_3
        '
        Me._chkStatusIgnoreIfBlank_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_3.Location = New System.Drawing.Point(96, 72)
        Me._chkStatusIgnoreIfBlank_3.Name = "_chkStatusIgnoreIfBlank_3"
        Me._chkStatusIgnoreIfBlank_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_3.Size = New System.Drawing.Size(193, 17)
        Me._chkStatusIgnoreIfBlank_3.TabIndex = 479
        Me._chkStatusIgnoreIfBlank_3.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_3.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_3.UseVisualStyleBackColor = False
        '
        '_txtOrderStatusCodesAccept_3
        '
        Me._txtOrderStatusCodesAccept_3.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_3.Location = New System.Drawing.Point(96, 56)
        Me._txtOrderStatusCodesAccept_3.MaxLength = 0
        Me._txtOrderStatusCodesAccept_3.Name = "_txtOrderStatusCodesAccept_3"
        Me._txtOrderStatusCodesAccept_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_3.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesAccept_3.TabIndex = 478
        Me._txtOrderStatusCodesAccept_3.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_3, "Separate each value by a comma")
        '
        '_txtOrderStatusCodesIgnore_3
        '
        Me._txtOrderStatusCodesIgnore_3.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_3.Location = New System.Drawing.Point(96, 24)
        Me._txtOrderStatusCodesIgnore_3.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_3.Name = "_txtOrderStatusCodesIgnore_3"
        Me._txtOrderStatusCodesIgnore_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_3.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesIgnore_3.TabIndex = 477
        Me._txtOrderStatusCodesIgnore_3.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_3, "Separate each value by a comma")
        '
        '_lbl_15
        '
        Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_15.Location = New System.Drawing.Point(8, 24)
        Me._lbl_15.Name = "_lbl_15"
        Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_15.Size = New System.Drawing.Size(73, 89)
        Me._lbl_15.TabIndex = 481
        Me._lbl_15.Text = "Ignore Codes                         OR                    Accept      " & _
        "                               Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_15, "This is the status code in the order (i.e. for canceled) that is part of the ord" & _
        "er.")
        '
        '_chkUseShipIfNoBill_3
        '
        Me._chkUseShipIfNoBill_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseShipIfNoBill_3.Checked = True
        Me._chkUseShipIfNoBill_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUseShipIfNoBill_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseShipIfNoBill_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseShipIfNoBill_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseShipIfNoBill_3.Location = New System.Drawing.Point(416, 440)
        Me._chkUseShipIfNoBill_3.Name = "_chkUseShipIfNoBill_3"
        Me._chkUseShipIfNoBill_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseShipIfNoBill_3.Size = New System.Drawing.Size(193, 22)
        Me._chkUseShipIfNoBill_3.TabIndex = 363
        Me._chkUseShipIfNoBill_3.Tag = "chkUseShipIfNoBill"
        Me._chkUseShipIfNoBill_3.Text = "Use Shipping Name if no Billing "
        Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_3, "Uses all parts of Adreess (Silver Edition or Better)")
        Me._chkUseShipIfNoBill_3.UseVisualStyleBackColor = False
        '
        '_chkUseShipAddrIfNoBill_3
        '
        Me._chkUseShipAddrIfNoBill_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseShipAddrIfNoBill_3.Checked = True
        Me._chkUseShipAddrIfNoBill_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUseShipAddrIfNoBill_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseShipAddrIfNoBill_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseShipAddrIfNoBill_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseShipAddrIfNoBill_3.Location = New System.Drawing.Point(416, 461)
        Me._chkUseShipAddrIfNoBill_3.Name = "_chkUseShipAddrIfNoBill_3"
        Me._chkUseShipAddrIfNoBill_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseShipAddrIfNoBill_3.Size = New System.Drawing.Size(193, 22)
        Me._chkUseShipAddrIfNoBill_3.TabIndex = 362
        Me._chkUseShipAddrIfNoBill_3.Tag = "chkUseShipAddrIfNoBill"
        Me._chkUseShipAddrIfNoBill_3.Text = "Use Shipping Address is no Billing"
        Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_3, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
        Me._chkUseShipAddrIfNoBill_3.UseVisualStyleBackColor = False
        '
        '_cboRep_3
        '
        Me._cboRep_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboRep_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboRep_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboRep_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboRep_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboRep_3.Location = New System.Drawing.Point(708, 395)
        Me._cboRep_3.Name = "_cboRep_3"
        Me._cboRep_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboRep_3.Size = New System.Drawing.Size(89, 22)
        Me._cboRep_3.TabIndex = 361
        Me._cboRep_3.Tag = "cboRep"
        Me.ToolTip1.SetToolTip(Me._cboRep_3, "This rep will be used as a default if not from Store (Silver Edition or Better)")
        '
        '_chkUseItemCodeInCart4ShipItem_3
        '
        Me._chkUseItemCodeInCart4ShipItem_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseItemCodeInCart4ShipItem_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseItemCodeInCart4ShipItem_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseItemCodeInCart4ShipItem_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseItemCodeInCart4ShipItem_3.Location = New System.Drawing.Point(8, 398)
        Me._chkUseItemCodeInCart4ShipItem_3.Name = "_chkUseItemCodeInCart4ShipItem_3"
        Me._chkUseItemCodeInCart4ShipItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseItemCodeInCart4ShipItem_3.Size = New System.Drawing.Size(243, 19)
        Me._chkUseItemCodeInCart4ShipItem_3.TabIndex = 360
        Me._chkUseItemCodeInCart4ShipItem_3.Tag = "chkUseItemCodeInCart4ShipItem"
        Me._chkUseItemCodeInCart4ShipItem_3.Text = "Use Item Code In Cart for ShipMethod Item"
        Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_3, "The Full Item Name is in the cart for the coupon/discount")
        Me._chkUseItemCodeInCart4ShipItem_3.UseVisualStyleBackColor = False
        '
        '_txtStoreName_3
        '
        Me._txtStoreName_3.AcceptsReturn = True
        Me._txtStoreName_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreName_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreName_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreName_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreName_3.Location = New System.Drawing.Point(286, 58)
        Me._txtStoreName_3.MaxLength = 0
        Me._txtStoreName_3.Name = "_txtStoreName_3"
        Me._txtStoreName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreName_3.Size = New System.Drawing.Size(150, 20)
        Me._txtStoreName_3.TabIndex = 359
        Me._txtStoreName_3.Tag = "txtStoreName"
        '
        '_Frame8_3
        '
        Me._Frame8_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame8_3.Controls.Add(Me._chkUseItemCodeInCart_3)
        Me._Frame8_3.Controls.Add(Me._optCartDiscInField_3)
        Me._Frame8_3.Controls.Add(Me._chkCartDiscountPutItemInDesc_3)
        Me._Frame8_3.Controls.Add(Me._optCartDiscInItemDesc_3)
        Me._Frame8_3.Controls.Add(Me._chkCartDiscountIDMatchCase_3)
        Me._Frame8_3.Controls.Add(Me._chkCartDiscountIDEntire_3)
        Me._Frame8_3.Controls.Add(Me._optCartDiscInItemName_3)
        Me._Frame8_3.Controls.Add(Me._optCartDiscInItemType_3)
        Me._Frame8_3.Controls.Add(Me._txtCartDiscountID_3)
        Me._Frame8_3.Controls.Add(Me._lbl_17)
        Me._Frame8_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame8_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame8_3.Location = New System.Drawing.Point(8, 280)
        Me._Frame8_3.Name = "_Frame8_3"
        Me._Frame8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame8_3.Size = New System.Drawing.Size(393, 113)
        Me._Frame8_3.TabIndex = 348
        Me._Frame8_3.TabStop = False
        Me._Frame8_3.Text = "Discount / Coupon / Gift Certificates Identifiers"
        Me._Frame8_3.Visible = False
        '
        '_chkUseItemCodeInCart_3
        '
        Me._chkUseItemCodeInCart_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseItemCodeInCart_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseItemCodeInCart_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseItemCodeInCart_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseItemCodeInCart_3.Location = New System.Drawing.Point(8, 88)
        Me._chkUseItemCodeInCart_3.Name = "_chkUseItemCodeInCart_3"
        Me._chkUseItemCodeInCart_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseItemCodeInCart_3.Size = New System.Drawing.Size(169, 17)
        Me._chkUseItemCodeInCart_3.TabIndex = 357
        Me._chkUseItemCodeInCart_3.Tag = "chkUseItemCodeInCart"
        Me._chkUseItemCodeInCart_3.Text = "Use Item Code In Cart"
        Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_3, "The Full Item Name is in the cart for the coupon/discount")
        Me._chkUseItemCodeInCart_3.UseVisualStyleBackColor = False
        '
        '_optCartDiscInField_3
        '
        Me._optCartDiscInField_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInField_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInField_3.Enabled = False
        Me._optCartDiscInField_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInField_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInField_3.Location = New System.Drawing.Point(144, 64)
        Me._optCartDiscInField_3.Name = "_optCartDiscInField_3"
        Me._optCartDiscInField_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInField_3.Size = New System.Drawing.Size(113, 17)
        Me._optCartDiscInField_3.TabIndex = 356
        Me._optCartDiscInField_3.TabStop = True
        Me._optCartDiscInField_3.Tag = "optCartDiscInField"
        Me._optCartDiscInField_3.Text = "In Field not an Item"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInField_3, "In the cart has a separate field for Coupons or Certificates and they not not Ite" & _
        "ms (for testing only)")
        Me._optCartDiscInField_3.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountPutItemInDesc_3
        '
        Me._chkCartDiscountPutItemInDesc_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountPutItemInDesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountPutItemInDesc_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountPutItemInDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountPutItemInDesc_3.Location = New System.Drawing.Point(264, 48)
        Me._chkCartDiscountPutItemInDesc_3.Name = "_chkCartDiscountPutItemInDesc_3"
        Me._chkCartDiscountPutItemInDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountPutItemInDesc_3.Size = New System.Drawing.Size(113, 17)
        Me._chkCartDiscountPutItemInDesc_3.TabIndex = 355
        Me._chkCartDiscountPutItemInDesc_3.Tag = "chkCartDiscountPutItemInDesc"
        Me._chkCartDiscountPutItemInDesc_3.Text = "Put Item In Desc"
        Me._chkCartDiscountPutItemInDesc_3.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemDesc_3
        '
        Me._optCartDiscInItemDesc_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemDesc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemDesc_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemDesc_3.Location = New System.Drawing.Point(144, 48)
        Me._optCartDiscInItemDesc_3.Name = "_optCartDiscInItemDesc_3"
        Me._optCartDiscInItemDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemDesc_3.Size = New System.Drawing.Size(113, 17)
        Me._optCartDiscInItemDesc_3.TabIndex = 354
        Me._optCartDiscInItemDesc_3.TabStop = True
        Me._optCartDiscInItemDesc_3.Tag = "optCartDiscInItemDesc"
        Me._optCartDiscInItemDesc_3.Text = "In Item Description"
        Me._optCartDiscInItemDesc_3.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountIDMatchCase_3
        '
        Me._chkCartDiscountIDMatchCase_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDMatchCase_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDMatchCase_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDMatchCase_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDMatchCase_3.Location = New System.Drawing.Point(264, 32)
        Me._chkCartDiscountIDMatchCase_3.Name = "_chkCartDiscountIDMatchCase_3"
        Me._chkCartDiscountIDMatchCase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDMatchCase_3.Size = New System.Drawing.Size(113, 17)
        Me._chkCartDiscountIDMatchCase_3.TabIndex = 353
        Me._chkCartDiscountIDMatchCase_3.Tag = "chkCartDiscountIDMatchCase"
        Me._chkCartDiscountIDMatchCase_3.Text = "Match Case"
        Me._chkCartDiscountIDMatchCase_3.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountIDEntire_3
        '
        Me._chkCartDiscountIDEntire_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDEntire_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDEntire_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDEntire_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDEntire_3.Location = New System.Drawing.Point(264, 16)
        Me._chkCartDiscountIDEntire_3.Name = "_chkCartDiscountIDEntire_3"
        Me._chkCartDiscountIDEntire_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDEntire_3.Size = New System.Drawing.Size(105, 17)
        Me._chkCartDiscountIDEntire_3.TabIndex = 352
        Me._chkCartDiscountIDEntire_3.Tag = "chkCartDiscountIDEntire"
        Me._chkCartDiscountIDEntire_3.Text = "Check Entire field"
        Me.ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_3, "Check this if the entire field must match otherwise is the string is there is it " & _
        "a disount.")
        Me._chkCartDiscountIDEntire_3.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemName_3
        '
        Me._optCartDiscInItemName_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemName_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemName_3.Location = New System.Drawing.Point(144, 32)
        Me._optCartDiscInItemName_3.Name = "_optCartDiscInItemName_3"
        Me._optCartDiscInItemName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemName_3.Size = New System.Drawing.Size(89, 17)
        Me._optCartDiscInItemName_3.TabIndex = 351
        Me._optCartDiscInItemName_3.TabStop = True
        Me._optCartDiscInItemName_3.Tag = "optCartDiscInItemName"
        Me._optCartDiscInItemName_3.Text = "In Item Name"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_3, "In the Item Type (if present)")
        Me._optCartDiscInItemName_3.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemType_3
        '
        Me._optCartDiscInItemType_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemType_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemType_3.Location = New System.Drawing.Point(144, 16)
        Me._optCartDiscInItemType_3.Name = "_optCartDiscInItemType_3"
        Me._optCartDiscInItemType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemType_3.Size = New System.Drawing.Size(89, 17)
        Me._optCartDiscInItemType_3.TabIndex = 350
        Me._optCartDiscInItemType_3.TabStop = True
        Me._optCartDiscInItemType_3.Tag = "optCartDiscInItemType"
        Me._optCartDiscInItemType_3.Text = "In Item Type"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_3, "In the Item Type (if present)")
        Me._optCartDiscInItemType_3.UseVisualStyleBackColor = False
        '
        '_txtCartDiscountID_3
        '
        Me._txtCartDiscountID_3.AcceptsReturn = True
        Me._txtCartDiscountID_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountID_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountID_3.Location = New System.Drawing.Point(8, 48)
        Me._txtCartDiscountID_3.MaxLength = 0
        Me._txtCartDiscountID_3.Name = "_txtCartDiscountID_3"
        Me._txtCartDiscountID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountID_3.Size = New System.Drawing.Size(105, 20)
        Me._txtCartDiscountID_3.TabIndex = 349
        Me._txtCartDiscountID_3.Tag = "txtCartDiscountID"
        Me._txtCartDiscountID_3.Text = "Coupon"
        '
        '_lbl_17
        '
        Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_17.Location = New System.Drawing.Point(8, 16)
        Me._lbl_17.Name = "_lbl_17"
        Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_17.Size = New System.Drawing.Size(129, 25)
        Me._lbl_17.TabIndex = 358
        Me._lbl_17.Text = "Cart Discount (Coupon / Gift Cert)) ID"
        '
        '_txtCartID_3
        '
        Me._txtCartID_3.AcceptsReturn = True
        Me._txtCartID_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartID_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartID_3.Location = New System.Drawing.Point(8, 120)
        Me._txtCartID_3.MaxLength = 0
        Me._txtCartID_3.Name = "_txtCartID_3"
        Me._txtCartID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartID_3.Size = New System.Drawing.Size(193, 20)
        Me._txtCartID_3.TabIndex = 347
        Me._txtCartID_3.Tag = "txtCartID"
        Me.ToolTip1.SetToolTip(Me._txtCartID_3, "For ODBC and carts requiring a user id")
        '
        '_txtPW_3
        '
        Me._txtPW_3.AcceptsReturn = True
        Me._txtPW_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtPW_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPW_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPW_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPW_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtPW_3.Location = New System.Drawing.Point(200, 120)
        Me._txtPW_3.MaxLength = 0
        Me._txtPW_3.Name = "_txtPW_3"
        Me._txtPW_3.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me._txtPW_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPW_3.Size = New System.Drawing.Size(105, 20)
        Me._txtPW_3.TabIndex = 346
        Me._txtPW_3.Tag = "txtPW"
        Me.ToolTip1.SetToolTip(Me._txtPW_3, "For ODBC and some carts that require a user password. This is normally NOT used " & _
        "for carts.")
        '
        '_txtCartPath_3
        '
        Me._txtCartPath_3.AcceptsReturn = True
        Me._txtCartPath_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPath_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPath_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPath_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPath_3.Location = New System.Drawing.Point(8, 80)
        Me._txtCartPath_3.MaxLength = 0
        Me._txtCartPath_3.Name = "_txtCartPath_3"
        Me._txtCartPath_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPath_3.Size = New System.Drawing.Size(473, 20)
        Me._txtCartPath_3.TabIndex = 345
        Me._txtCartPath_3.Tag = "txtCartPath"
        Me.ToolTip1.SetToolTip(Me._txtCartPath_3, "Additional Path or string required by the cart or script.")
        '
        '_txtAuthCode_3
        '
        Me._txtAuthCode_3.AcceptsReturn = True
        Me._txtAuthCode_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtAuthCode_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAuthCode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAuthCode_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtAuthCode_3.Location = New System.Drawing.Point(304, 120)
        Me._txtAuthCode_3.MaxLength = 0
        Me._txtAuthCode_3.Name = "_txtAuthCode_3"
        Me._txtAuthCode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAuthCode_3.Size = New System.Drawing.Size(89, 20)
        Me._txtAuthCode_3.TabIndex = 344
        Me._txtAuthCode_3.Tag = "txtAuthCode"
        Me.ToolTip1.SetToolTip(Me._txtAuthCode_3, "For carts requiring an authorization code (Pageville)")
        '
        '_txtTrnsNoPrefix_3
        '
        Me._txtTrnsNoPrefix_3.AcceptsReturn = True
        Me._txtTrnsNoPrefix_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsNoPrefix_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsNoPrefix_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsNoPrefix_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsNoPrefix_3.Location = New System.Drawing.Point(312, 32)
        Me._txtTrnsNoPrefix_3.MaxLength = 0
        Me._txtTrnsNoPrefix_3.Name = "_txtTrnsNoPrefix_3"
        Me._txtTrnsNoPrefix_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsNoPrefix_3.Size = New System.Drawing.Size(73, 20)
        Me._txtTrnsNoPrefix_3.TabIndex = 343
        Me._txtTrnsNoPrefix_3.Tag = "txtTrnsNoPrefix"
        Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_3, "This will be appended to the beginning of the QBPOS transaction #.")
        '
        '_cboCart_3
        '
        Me._cboCart_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCart_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCart_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCart_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCart_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCart_3.Location = New System.Drawing.Point(432, 32)
        Me._cboCart_3.Name = "_cboCart_3"
        Me._cboCart_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCart_3.Size = New System.Drawing.Size(257, 22)
        Me._cboCart_3.TabIndex = 342
        Me._cboCart_3.Tag = "cboCart"
        Me.ToolTip1.SetToolTip(Me._cboCart_3, "Select the cart for this store")
        '
        '_txtBaseURL_3
        '
        Me._txtBaseURL_3.AcceptsReturn = True
        Me._txtBaseURL_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtBaseURL_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBaseURL_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBaseURL_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtBaseURL_3.Location = New System.Drawing.Point(8, 32)
        Me._txtBaseURL_3.MaxLength = 0
        Me._txtBaseURL_3.Name = "_txtBaseURL_3"
        Me._txtBaseURL_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBaseURL_3.Size = New System.Drawing.Size(289, 20)
        Me._txtBaseURL_3.TabIndex = 341
        Me._txtBaseURL_3.Tag = "txtBaseURL"
        Me.ToolTip1.SetToolTip(Me._txtBaseURL_3, "Use for Carts that support direct downloading")
        '
        '_Frame2_3
        '
        Me._Frame2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_3.Controls.Add(Me._optCustLastAndFirst_3)
        Me._Frame2_3.Controls.Add(Me._optCustLName_3)
        Me._Frame2_3.Controls.Add(Me.Label53)
        Me._Frame2_3.Controls.Add(Me._chkDontUseNameAsShipAddress1_3)
        Me._Frame2_3.Controls.Add(Me._chkDontUseNameAsBilAddress1_3)
        Me._Frame2_3.Controls.Add(Me._optCustNotSetUp_3)
        Me._Frame2_3.Controls.Add(Me._optCust1Name_3)
        Me._Frame2_3.Controls.Add(Me._optCustNamePhone_3)
        Me._Frame2_3.Controls.Add(Me._optCustNameOnly_3)
        Me._Frame2_3.Controls.Add(Me._optNameEmail_3)
        Me._Frame2_3.Controls.Add(Me._optCustFLNamePhone_3)
        Me._Frame2_3.Controls.Add(Me._optCustLFName_3)
        Me._Frame2_3.Controls.Add(Me._optCustFLName_3)
        Me._Frame2_3.Controls.Add(Me._optCustLFNamePhone_3)
        Me._Frame2_3.Controls.Add(Me._txtNamePhoneDigits_3)
        Me._Frame2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_3.Location = New System.Drawing.Point(400, 144)
        Me._Frame2_3.Name = "_Frame2_3"
        Me._Frame2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_3.Size = New System.Drawing.Size(405, 217)
        Me._Frame2_3.TabIndex = 329
        Me._Frame2_3.TabStop = False
        Me._Frame2_3.Text = "QBPOS POS Customer Name Is:"
        Me.ToolTip1.SetToolTip(Me._Frame2_3, "The name in QBPOS may be different from the Cart. Please select what the QBPOS na" & _
        "me will be.")
        '
        '_optCustLastAndFirst_3
        '
        Me._optCustLastAndFirst_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLastAndFirst_3.Checked = True
        Me._optCustLastAndFirst_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLastAndFirst_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLastAndFirst_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLastAndFirst_3.Location = New System.Drawing.Point(7, 15)
        Me._optCustLastAndFirst_3.Name = "_optCustLastAndFirst_3"
        Me._optCustLastAndFirst_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLastAndFirst_3.Size = New System.Drawing.Size(100, 20)
        Me._optCustLastAndFirst_3.TabIndex = 505
        Me._optCustLastAndFirst_3.TabStop = True
        Me._optCustLastAndFirst_3.Tag = "optCustLastAndFirst"
        Me._optCustLastAndFirst_3.Text = "Last And First"
        Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_3, "Requires both names from source")
        Me._optCustLastAndFirst_3.UseVisualStyleBackColor = False
        '
        '_optCustLName_3
        '
        Me._optCustLName_3.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLName_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLName_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLName_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLName_3.Location = New System.Drawing.Point(113, 15)
        Me._optCustLName_3.Name = "_optCustLName_3"
        Me._optCustLName_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLName_3.Size = New System.Drawing.Size(87, 20)
        Me._optCustLName_3.TabIndex = 502
    End Sub
#End Region
End Class
