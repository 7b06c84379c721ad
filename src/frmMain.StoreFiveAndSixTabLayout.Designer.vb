Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart10()
        Me._txtTrnsNoPrefix_4.AcceptsReturn = True
        Me._txtTrnsNoPrefix_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsNoPrefix_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsNoPrefix_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsNoPrefix_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsNoPrefix_4.Location = New System.Drawing.Point(312, 32)
        Me._txtTrnsNoPrefix_4.MaxLength = 0
        Me._txtTrnsNoPrefix_4.Name = "_txtTrnsNoPrefix_4"
        Me._txtTrnsNoPrefix_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsNoPrefix_4.Size = New System.Drawing.Size(73, 20)
        Me._txtTrnsNoPrefix_4.TabIndex = 388
        Me._txtTrnsNoPrefix_4.Tag = "txtTrnsNoPrefix"
        Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_4, "This will be appended to the beginning of the QBPOS transaction #.")
        Me._cboCart_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboCart_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCart_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCart_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCart_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCart_4.Location = New System.Drawing.Point(432, 32)
        Me._cboCart_4.Name = "_cboCart_4"
        Me._cboCart_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCart_4.Size = New System.Drawing.Size(257, 22)
        Me._cboCart_4.TabIndex = 387
        Me._cboCart_4.Tag = "cboCart"
        Me.ToolTip1.SetToolTip(Me._cboCart_4, "Select the cart for this store")
        Me._txtBaseURL_4.AcceptsReturn = True
        Me._txtBaseURL_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtBaseURL_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBaseURL_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBaseURL_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtBaseURL_4.Location = New System.Drawing.Point(8, 32)
        Me._txtBaseURL_4.MaxLength = 0
        Me._txtBaseURL_4.Name = "_txtBaseURL_4"
        Me._txtBaseURL_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBaseURL_4.Size = New System.Drawing.Size(289, 20)
        Me._txtBaseURL_4.TabIndex = 386
        Me._txtBaseURL_4.Tag = "txtBaseURL"
        Me.ToolTip1.SetToolTip(Me._txtBaseURL_4, "Use for Carts that support direct downloading")
        Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_4.Controls.Add(Me._optCustLastAndFirst_4)
        Me._Frame2_4.Controls.Add(Me._optCustLName_4)
        Me._Frame2_4.Controls.Add(Me.Label54)
        Me._Frame2_4.Controls.Add(Me._chkDontUseNameAsShipAddress1_4)
        Me._Frame2_4.Controls.Add(Me._chkDontUseNameAsBilAddress1_4)
        Me._Frame2_4.Controls.Add(Me._optCustNotSetUp_4)
        Me._Frame2_4.Controls.Add(Me._optCust1Name_4)
        Me._Frame2_4.Controls.Add(Me._optCustNamePhone_4)
        Me._Frame2_4.Controls.Add(Me._optCustNameOnly_4)
        Me._Frame2_4.Controls.Add(Me._optNameEmail_4)
        Me._Frame2_4.Controls.Add(Me._optCustFLNamePhone_4)
        Me._Frame2_4.Controls.Add(Me._optCustLFName_4)
        Me._Frame2_4.Controls.Add(Me._optCustFLName_4)
        Me._Frame2_4.Controls.Add(Me._optCustLFNamePhone_4)
        Me._Frame2_4.Controls.Add(Me._txtNamePhoneDigits_4)
        Me._Frame2_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_4.Location = New System.Drawing.Point(400, 144)
        Me._Frame2_4.Name = "_Frame2_4"
        Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_4.Size = New System.Drawing.Size(392, 217)
        Me._Frame2_4.TabIndex = 374
        Me._Frame2_4.TabStop = False
        Me._Frame2_4.Text = "QBPOS POS Customer Name Is:"
        Me.ToolTip1.SetToolTip(Me._Frame2_4, "The name in QBPOS may be different from the Cart. Please select what the QBPOS name will be.")
        Me._optCustLastAndFirst_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLastAndFirst_4.Checked = True
        Me._optCustLastAndFirst_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLastAndFirst_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLastAndFirst_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLastAndFirst_4.Location = New System.Drawing.Point(6, 12)
        Me._optCustLastAndFirst_4.Name = "_optCustLastAndFirst_4"
        Me._optCustLastAndFirst_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLastAndFirst_4.Size = New System.Drawing.Size(100, 20)
        Me._optCustLastAndFirst_4.TabIndex = 506
        Me._optCustLastAndFirst_4.TabStop = True
        Me._optCustLastAndFirst_4.Tag = "optCustLastAndFirst"
        Me._optCustLastAndFirst_4.Text = "Last And First"
        Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_4, "Requires both names from source")
        Me._optCustLastAndFirst_4.UseVisualStyleBackColor = False
        Me._optCustLName_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLName_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLName_4.Location = New System.Drawing.Point(169, 9)
        Me._optCustLName_4.Name = "_optCustLName_4"
        Me._optCustLName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLName_4.Size = New System.Drawing.Size(89, 20)
        Me._optCustLName_4.TabIndex = 502
        Me._optCustLName_4.Tag = "optCustLName"
        Me._optCustLName_4.Text = "Last Name"
        Me.ToolTip1.SetToolTip(Me._optCustLName_4, "Use the Last Name if not there the full name")
        Me._optCustLName_4.UseVisualStyleBackColor = False
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(315, 12)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(71, 14)
        Me.Label54.TabIndex = 501
        Me.Label54.Text = "Phone# digits"
        Me.ToolTip1.SetToolTip(Me.Label54, "No. of phone # digits from the right")
        Me._chkDontUseNameAsShipAddress1_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkDontUseNameAsShipAddress1_4.Checked = True
        Me._chkDontUseNameAsShipAddress1_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDontUseNameAsShipAddress1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDontUseNameAsShipAddress1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDontUseNameAsShipAddress1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDontUseNameAsShipAddress1_4.Location = New System.Drawing.Point(32, 181)
        Me._chkDontUseNameAsShipAddress1_4.Name = "_chkDontUseNameAsShipAddress1_4"
        Me._chkDontUseNameAsShipAddress1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDontUseNameAsShipAddress1_4.Size = New System.Drawing.Size(193, 13)
        Me._chkDontUseNameAsShipAddress1_4.TabIndex = 498
        Me._chkDontUseNameAsShipAddress1_4.Tag = "chkDontUseNameAsShipAddress1"
        Me._chkDontUseNameAsShipAddress1_4.Text = "Don't Use Name as Ship Address 1"
        Me._chkDontUseNameAsShipAddress1_4.UseVisualStyleBackColor = False
        Me._chkDontUseNameAsBilAddress1_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkDontUseNameAsBilAddress1_4.Checked = True
        Me._chkDontUseNameAsBilAddress1_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDontUseNameAsBilAddress1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDontUseNameAsBilAddress1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDontUseNameAsBilAddress1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDontUseNameAsBilAddress1_4.Location = New System.Drawing.Point(6, 162)
        Me._chkDontUseNameAsBilAddress1_4.Name = "_chkDontUseNameAsBilAddress1_4"
        Me._chkDontUseNameAsBilAddress1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDontUseNameAsBilAddress1_4.Size = New System.Drawing.Size(193, 13)
        Me._chkDontUseNameAsBilAddress1_4.TabIndex = 385
        Me._chkDontUseNameAsBilAddress1_4.Tag = "chkDontUseNameAsBilAddress1"
        Me._chkDontUseNameAsBilAddress1_4.Text = "Don't Use Name as Bill Address 1"
        Me._chkDontUseNameAsBilAddress1_4.UseVisualStyleBackColor = False
        Me._optCustNotSetUp_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNotSetUp_4.Checked = True
        Me._optCustNotSetUp_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNotSetUp_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNotSetUp_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNotSetUp_4.Location = New System.Drawing.Point(8, 200)
        Me._optCustNotSetUp_4.Name = "_optCustNotSetUp_4"
        Me._optCustNotSetUp_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNotSetUp_4.Size = New System.Drawing.Size(89, 13)
        Me._optCustNotSetUp_4.TabIndex = 384
        Me._optCustNotSetUp_4.TabStop = True
        Me._optCustNotSetUp_4.Tag = "optCustNotSetUp"
        Me._optCustNotSetUp_4.Text = "Not Setup"
        Me._optCustNotSetUp_4.UseVisualStyleBackColor = False
        Me._optCustNotSetUp_4.Visible = False
        Me._optCust1Name_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCust1Name_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCust1Name_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCust1Name_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCust1Name_4.Location = New System.Drawing.Point(6, 141)
        Me._optCust1Name_4.Name = "_optCust1Name_4"
        Me._optCust1Name_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCust1Name_4.Size = New System.Drawing.Size(185, 19)
        Me._optCust1Name_4.TabIndex = 383
        Me._optCust1Name_4.Tag = "optCust1Name"
        Me._optCust1Name_4.Text = "Use 1 Name Below"
        Me.ToolTip1.SetToolTip(Me._optCust1Name_4, "Force all transactions to use the 1 name below.")
        Me._optCust1Name_4.UseVisualStyleBackColor = False
        Me._optCustNamePhone_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNamePhone_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNamePhone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNamePhone_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNamePhone_4.Location = New System.Drawing.Point(6, 118)
        Me._optCustNamePhone_4.Name = "_optCustNamePhone_4"
        Me._optCustNamePhone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNamePhone_4.Size = New System.Drawing.Size(193, 19)
        Me._optCustNamePhone_4.TabIndex = 382
        Me._optCustNamePhone_4.Tag = "optCustNamePhone"
        Me._optCustNamePhone_4.Text = "Name Phone (only alphanumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustNamePhone_4, "Name field from the cart plus the number of phone digits as specified above")
        Me._optCustNamePhone_4.UseVisualStyleBackColor = False
        Me._optCustNameOnly_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNameOnly_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNameOnly_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNameOnly_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNameOnly_4.Location = New System.Drawing.Point(6, 33)
        Me._optCustNameOnly_4.Name = "_optCustNameOnly_4"
        Me._optCustNameOnly_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNameOnly_4.Size = New System.Drawing.Size(113, 19)
        Me._optCustNameOnly_4.TabIndex = 381
        Me._optCustNameOnly_4.Tag = "optCustNameOnly"
        Me._optCustNameOnly_4.Text = "Name Field"
        Me.ToolTip1.SetToolTip(Me._optCustNameOnly_4, "As from the stores name field")
        Me._optCustNameOnly_4.UseVisualStyleBackColor = False
        Me._optNameEmail_4.BackColor = System.Drawing.SystemColors.Control
        Me._optNameEmail_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNameEmail_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNameEmail_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNameEmail_4.Location = New System.Drawing.Point(275, 82)
        Me._optNameEmail_4.Name = "_optNameEmail_4"
        Me._optNameEmail_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNameEmail_4.Size = New System.Drawing.Size(98, 19)
        Me._optNameEmail_4.TabIndex = 380
        Me._optNameEmail_4.Tag = "optNameEmail"
        Me._optNameEmail_4.Text = "Email Address"
        Me._optNameEmail_4.UseVisualStyleBackColor = False
        Me._optCustFLNamePhone_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLNamePhone_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLNamePhone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLNamePhone_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLNamePhone_4.Location = New System.Drawing.Point(6, 58)
        Me._optCustFLNamePhone_4.Name = "_optCustFLNamePhone_4"
        Me._optCustFLNamePhone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLNamePhone_4.Size = New System.Drawing.Size(217, 19)
        Me._optCustFLNamePhone_4.TabIndex = 379
        Me._optCustFLNamePhone_4.Tag = "optCustFLNamePhone"
        Me._optCustFLNamePhone_4.Text = "First Last Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_4, "First space last and phone digits")
        Me._optCustFLNamePhone_4.UseVisualStyleBackColor = False
        Me._optCustLFName_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFName_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFName_4.Location = New System.Drawing.Point(275, 64)
        Me._optCustLFName_4.Name = "_optCustLFName_4"
        Me._optCustLFName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFName_4.Size = New System.Drawing.Size(109, 19)
        Me._optCustLFName_4.TabIndex = 378
        Me._optCustLFName_4.Tag = "optCustLFName"
        Me._optCustLFName_4.Text = "Last, First Name"
        Me.ToolTip1.SetToolTip(Me._optCustLFName_4, "Last comma space first")
        Me._optCustLFName_4.UseVisualStyleBackColor = False
        Me._optCustFLName_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLName_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLName_4.Location = New System.Drawing.Point(6, 94)
        Me._optCustFLName_4.Name = "_optCustFLName_4"
        Me._optCustFLName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLName_4.Size = New System.Drawing.Size(177, 19)
        Me._optCustFLName_4.TabIndex = 377
        Me._optCustFLName_4.Tag = "optCustFLName"
        Me._optCustFLName_4.Text = "First space Last Name"
        Me._optCustFLName_4.UseVisualStyleBackColor = False
        Me._optCustLFNamePhone_4.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFNamePhone_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFNamePhone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFNamePhone_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFNamePhone_4.Location = New System.Drawing.Point(6, 75)
        Me._optCustLFNamePhone_4.Name = "_optCustLFNamePhone_4"
        Me._optCustLFNamePhone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFNamePhone_4.Size = New System.Drawing.Size(217, 19)
        Me._optCustLFNamePhone_4.TabIndex = 376
        Me._optCustLFNamePhone_4.Tag = "optCustLFNamePhone"
        Me._optCustLFNamePhone_4.Text = "Last, First Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustLFNamePhone_4, "Last comma space first and phone digits")
        Me._optCustLFNamePhone_4.UseVisualStyleBackColor = False
        Me._txtNamePhoneDigits_4.AcceptsReturn = True
        Me._txtNamePhoneDigits_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtNamePhoneDigits_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNamePhoneDigits_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNamePhoneDigits_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNamePhoneDigits_4.Location = New System.Drawing.Point(361, 29)
        Me._txtNamePhoneDigits_4.MaxLength = 0
        Me._txtNamePhoneDigits_4.Name = "_txtNamePhoneDigits_4"
        Me._txtNamePhoneDigits_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNamePhoneDigits_4.Size = New System.Drawing.Size(25, 20)
        Me._txtNamePhoneDigits_4.TabIndex = 375
        Me._txtNamePhoneDigits_4.Tag = "txtNamePhoneDigits"
        Me._txtNamePhoneDigits_4.Text = "4"
        Me.ToolTip1.SetToolTip(Me._txtNamePhoneDigits_4, "The number of phone digits from the right")
        Me._cboCustNoName_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboCustNoName_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCustNoName_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCustNoName_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCustNoName_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCustNoName_4.Location = New System.Drawing.Point(400, 368)
        Me._cboCustNoName_4.Name = "_cboCustNoName_4"
        Me._cboCustNoName_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCustNoName_4.Size = New System.Drawing.Size(265, 22)
        Me._cboCustNoName_4.TabIndex = 373
        Me._cboCustNoName_4.Tag = "cboCustNoName"
        Me.ToolTip1.SetToolTip(Me._cboCustNoName_4, "You can force all transactions to use this one customer name by selecting 'Use 1 Name Below'  (above).")
        Me._cboClass_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboClass_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboClass_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboClass_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboClass_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboClass_4.Location = New System.Drawing.Point(208, 440)
        Me._cboClass_4.Name = "_cboClass_4"
        Me._cboClass_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboClass_4.Size = New System.Drawing.Size(193, 22)
        Me._cboClass_4.TabIndex = 372
        Me._cboClass_4.Tag = "cboClass"
        Me.ToolTip1.SetToolTip(Me._cboClass_4, "This Class will be used on the sales transactions that are created")
        Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_25.Location = New System.Drawing.Point(8, 64)
        Me._lbl_25.Name = "_lbl_25"
        Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_25.Size = New System.Drawing.Size(265, 17)
        Me._lbl_25.TabIndex = 415
        Me._lbl_25.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
        Me._Label19_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label19_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label19_4.Location = New System.Drawing.Point(8, 104)
        Me._Label19_4.Name = "_Label19_4"
        Me._Label19_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_4.Size = New System.Drawing.Size(385, 17)
        Me._Label19_4.TabIndex = 414
        Me._Label19_4.Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
        Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_24.Location = New System.Drawing.Point(8, 16)
        Me._lbl_24.Name = "_lbl_24"
        Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_24.Size = New System.Drawing.Size(617, 17)
        Me._lbl_24.TabIndex = 413
        Me._lbl_24.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix         Shopping Cart or Source   Currency="
        Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_23.Location = New System.Drawing.Point(8, 424)
        Me._lbl_23.Name = "_lbl_23"
        Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_23.Size = New System.Drawing.Size(657, 17)
        Me._lbl_23.TabIndex = 412
        Me._lbl_23.Text = "Last Order Processed                                    Class               "
        Me._lblLastOrder_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_4.Location = New System.Drawing.Point(8, 440)
        Me._lblLastOrder_4.Name = "_lblLastOrder_4"
        Me._lblLastOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_4.Size = New System.Drawing.Size(193, 17)
        Me._lblLastOrder_4.TabIndex = 411
        Me._lblLastOrder_4.Tag = "lblLastOrder"
        Me._lblPickACart_4.AutoSize = True
        Me._lblPickACart_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblPickACart_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPickACart_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPickACart_4.ForeColor = System.Drawing.Color.Red
        Me._lblPickACart_4.Location = New System.Drawing.Point(488, 56)
        Me._lblPickACart_4.Name = "_lblPickACart_4"
        Me._lblPickACart_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPickACart_4.Size = New System.Drawing.Size(242, 19)
        Me._lblPickACart_4.TabIndex = 410
        Me._lblPickACart_4.Text = "Please Pick an Interface Above"
        Me._lblPickACart_4.Visible = False
        Me._lblLastOrderDate_4.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrderDate_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrderDate_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrderDate_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrderDate_4.Location = New System.Drawing.Point(248, 376)
        Me._lblLastOrderDate_4.Name = "_lblLastOrderDate_4"
        Me._lblLastOrderDate_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrderDate_4.Size = New System.Drawing.Size(121, 17)
        Me._lblLastOrderDate_4.TabIndex = 409
        Me._fraBase_9.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_9.Controls.Add(Me._cboQBPOSStoreNo_5)
        Me._fraBase_9.Controls.Add(Me._lblQBPOSStoreNo_5)
        Me._fraBase_9.Controls.Add(Me.Label71)
        Me._fraBase_9.Controls.Add(Me._txtCurrencyXRate_5)
        Me._fraBase_9.Controls.Add(Me._cboCurrency_5)
        Me._fraBase_9.Controls.Add(Me.Label34)
        Me._fraBase_9.Controls.Add(Me.Label35)
        Me._fraBase_9.Controls.Add(Me.Label36)
        Me._fraBase_9.Controls.Add(Me._txtPromoCode_5)
        Me._fraBase_9.Controls.Add(Me._cboCashier_5)
        Me._fraBase_9.Controls.Add(Me._fraOrderStatus_5)
        Me._fraBase_9.Controls.Add(Me._chkUseShipIfNoBill_5)
        Me._fraBase_9.Controls.Add(Me._chkUseShipAddrIfNoBill_5)
        Me._fraBase_9.Controls.Add(Me._cboRep_5)
        Me._fraBase_9.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_5)
        Me._fraBase_9.Controls.Add(Me._txtStoreName_5)
        Me._fraBase_9.Controls.Add(Me._Frame8_5)
        Me._fraBase_9.Controls.Add(Me._txtCartID_5)
        Me._fraBase_9.Controls.Add(Me._txtPW_5)
        Me._fraBase_9.Controls.Add(Me._txtCartPath_5)
        Me._fraBase_9.Controls.Add(Me._txtAuthCode_5)
        Me._fraBase_9.Controls.Add(Me._txtTrnsNoPrefix_5)
        Me._fraBase_9.Controls.Add(Me._cboCart_5)
        Me._fraBase_9.Controls.Add(Me._txtBaseURL_5)
        Me._fraBase_9.Controls.Add(Me._Frame2_5)
        Me._fraBase_9.Controls.Add(Me._cboCustNoName_5)
        Me._fraBase_9.Controls.Add(Me._cboClass_5)
        Me._fraBase_9.Controls.Add(Me._lbl_33)
        Me._fraBase_9.Controls.Add(Me._Label19_5)
        Me._fraBase_9.Controls.Add(Me._lbl_32)
        Me._fraBase_9.Controls.Add(Me._lbl_31)
        Me._fraBase_9.Controls.Add(Me._lblLastOrder_5)
        Me._fraBase_9.Controls.Add(Me._lblPickACart_5)
        Me._fraBase_9.Controls.Add(Me._lblLastOrderDate_5)
        Me._fraBase_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_9.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_9.Name = "_fraBase_9"
        Me._fraBase_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_9.Size = New System.Drawing.Size(820, 545)
        Me._fraBase_9.TabIndex = 416
        Me._fraBase_9.TabStop = False
        Me.ToolTip1.SetToolTip(Me._fraBase_9, "Set of this store (Cart)")
        Me._cboQBPOSStoreNo_5.FormattingEnabled = True
        Me._cboQBPOSStoreNo_5.Location = New System.Drawing.Point(744, 80)
        Me._cboQBPOSStoreNo_5.Name = "_cboQBPOSStoreNo_5"
        Me._cboQBPOSStoreNo_5.Size = New System.Drawing.Size(66, 22)
        Me._cboQBPOSStoreNo_5.TabIndex = 523
        Me._cboQBPOSStoreNo_5.Tag = "cboQBPOSStoreNo"
        Me.ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_5, "The QBPOS Store Number (Platinum or Better)")
        Me._lblQBPOSStoreNo_5.AutoSize = True
        Me._lblQBPOSStoreNo_5.Location = New System.Drawing.Point(620, 87)
        Me._lblQBPOSStoreNo_5.Name = "_lblQBPOSStoreNo_5"
        Me._lblQBPOSStoreNo_5.Size = New System.Drawing.Size(118, 14)
        Me._lblQBPOSStoreNo_5.TabIndex = 522
        Me._lblQBPOSStoreNo_5.Text = "QBPOS Store Number="
        Me.ToolTip1.SetToolTip(Me._lblQBPOSStoreNo_5, "The QBPOS Store Number (Platinum or Better)")
        Me._lblQBPOSStoreNo_5.Visible = False
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(768, 14)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(36, 14)
        Me.Label71.TabIndex = 516
        Me.Label71.Text = "XRate"
        Me.ToolTip1.SetToolTip(Me.Label71, "Foreign to Base")
        Me._txtCurrencyXRate_5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me._txtCurrencyXRate_5.Location = New System.Drawing.Point(746, 29)
        Me._txtCurrencyXRate_5.Name = "_txtCurrencyXRate_5"
        Me._txtCurrencyXRate_5.Size = New System.Drawing.Size(64, 20)
        Me._txtCurrencyXRate_5.TabIndex = 515
        Me._txtCurrencyXRate_5.Tag = "txtCurrencyXRate"
        Me.ToolTip1.SetToolTip(Me._txtCurrencyXRate_5, "Exchange Rate (foreign to base)")
        Me._cboCurrency_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboCurrency_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCurrency_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCurrency_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCurrency_5.Location = New System.Drawing.Point(616, 11)
        Me._cboCurrency_5.Name = "_cboCurrency_5"
        Me._cboCurrency_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCurrency_5.Size = New System.Drawing.Size(131, 22)
        Me._cboCurrency_5.TabIndex = 492
        Me._cboCurrency_5.Tag = "cboCurrency"
        Me.ToolTip1.SetToolTip(Me._cboCurrency_5, "Force the currency for all transactions and customers from this store (Gold Edition or Better)")
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(660, 451)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(37, 14)
        Me.Label34.TabIndex = 491
        Me.Label34.Text = "Promo"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(656, 427)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(44, 14)
        Me.Label35.TabIndex = 490
        Me.Label35.Text = "Cashier"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(658, 403)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 14)
        Me.Label36.TabIndex = 489
        Me.Label36.Text = "Assoc"
        Me._fraOrderStatus_5.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_5.Controls.Add(Me._txtOrderStatusCodesPending_5)
        Me._fraOrderStatus_5.Controls.Add(Me._chkStatusIgnoreIfBlank_5)
        Me._fraOrderStatus_5.Controls.Add(Me._txtOrderStatusCodesAccept_5)
        Me._fraOrderStatus_5.Controls.Add(Me._txtOrderStatusCodesIgnore_5)
        Me._fraOrderStatus_5.Controls.Add(Me._lbl_29)
        Me._fraOrderStatus_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_5.Location = New System.Drawing.Point(8, 144)
        Me._fraOrderStatus_5.Name = "_fraOrderStatus_5"
        Me._fraOrderStatus_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_5.Size = New System.Drawing.Size(393, 137)
        Me._fraOrderStatus_5.TabIndex = 488
        Me._fraOrderStatus_5.TabStop = False
        Me._fraOrderStatus_5.Text = "Order Status Values / Codes Ignore - Accept"
        Me._txtOrderStatusCodesPending_5.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_5.Location = New System.Drawing.Point(96, 88)
        Me._txtOrderStatusCodesPending_5.MaxLength = 0
        Me._txtOrderStatusCodesPending_5.Name = "_txtOrderStatusCodesPending_5"
        Me._txtOrderStatusCodesPending_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_5.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesPending_5.TabIndex = 492
        Me._txtOrderStatusCodesPending_5.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_5, "Separate values by commas if found in the status code will mark the transaction as pending")
        Me._chkStatusIgnoreIfBlank_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_5.Location = New System.Drawing.Point(96, 72)
        Me._chkStatusIgnoreIfBlank_5.Name = "_chkStatusIgnoreIfBlank_5"
        Me._chkStatusIgnoreIfBlank_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_5.Size = New System.Drawing.Size(193, 17)
        Me._chkStatusIgnoreIfBlank_5.TabIndex = 491
        Me._chkStatusIgnoreIfBlank_5.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_5.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_5.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAccept_5.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_5.Location = New System.Drawing.Point(96, 56)
        Me._txtOrderStatusCodesAccept_5.MaxLength = 0
        Me._txtOrderStatusCodesAccept_5.Name = "_txtOrderStatusCodesAccept_5"
        Me._txtOrderStatusCodesAccept_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_5.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesAccept_5.TabIndex = 490
        Me._txtOrderStatusCodesAccept_5.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_5, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_5.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_5.Location = New System.Drawing.Point(96, 24)
        Me._txtOrderStatusCodesIgnore_5.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_5.Name = "_txtOrderStatusCodesIgnore_5"
        Me._txtOrderStatusCodesIgnore_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_5.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesIgnore_5.TabIndex = 489
        Me._txtOrderStatusCodesIgnore_5.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_5, "Separate each value by a comma")
        Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_29.Location = New System.Drawing.Point(8, 24)
        Me._lbl_29.Name = "_lbl_29"
        Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_29.Size = New System.Drawing.Size(73, 89)
        Me._lbl_29.TabIndex = 493
        Me._lbl_29.Text = "Ignore Codes                         OR                    Accept                                     Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_29, "This is the status code in the order (i.e. for canceled) that is part of the order.")
        Me._chkUseShipIfNoBill_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseShipIfNoBill_5.Checked = True
        Me._chkUseShipIfNoBill_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUseShipIfNoBill_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseShipIfNoBill_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseShipIfNoBill_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseShipIfNoBill_5.Location = New System.Drawing.Point(416, 440)
        Me._chkUseShipIfNoBill_5.Name = "_chkUseShipIfNoBill_5"
        Me._chkUseShipIfNoBill_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseShipIfNoBill_5.Size = New System.Drawing.Size(193, 13)
        Me._chkUseShipIfNoBill_5.TabIndex = 453
        Me._chkUseShipIfNoBill_5.Tag = "chkUseShipIfNoBill"
        Me._chkUseShipIfNoBill_5.Text = "Use Shipping Name if no Billing "
        Me.ToolTip1.SetToolTip(Me._chkUseShipIfNoBill_5, "Uses all parts of Adreess (Silver Edition or Better)")
        Me._chkUseShipIfNoBill_5.UseVisualStyleBackColor = False
        Me._chkUseShipAddrIfNoBill_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseShipAddrIfNoBill_5.Checked = True
        Me._chkUseShipAddrIfNoBill_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUseShipAddrIfNoBill_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseShipAddrIfNoBill_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseShipAddrIfNoBill_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseShipAddrIfNoBill_5.Location = New System.Drawing.Point(416, 456)
        Me._chkUseShipAddrIfNoBill_5.Name = "_chkUseShipAddrIfNoBill_5"
        Me._chkUseShipAddrIfNoBill_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseShipAddrIfNoBill_5.Size = New System.Drawing.Size(193, 13)
        Me._chkUseShipAddrIfNoBill_5.TabIndex = 452
        Me._chkUseShipAddrIfNoBill_5.Tag = "chkUseShipAddrIfNoBill"
        Me._chkUseShipAddrIfNoBill_5.Text = "Use Shipping Address is no Billing"
        Me.ToolTip1.SetToolTip(Me._chkUseShipAddrIfNoBill_5, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
        Me._chkUseShipAddrIfNoBill_5.UseVisualStyleBackColor = False
        Me._cboRep_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboRep_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboRep_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboRep_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboRep_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboRep_5.Location = New System.Drawing.Point(703, 400)
        Me._cboRep_5.Name = "_cboRep_5"
        Me._cboRep_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboRep_5.Size = New System.Drawing.Size(89, 22)
        Me._cboRep_5.TabIndex = 451
        Me._cboRep_5.Tag = "cboRep"
        Me.ToolTip1.SetToolTip(Me._cboRep_5, "This rep will be used as a default if not from Store (Silver Edition or Better)")
        Me._chkUseItemCodeInCart4ShipItem_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseItemCodeInCart4ShipItem_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseItemCodeInCart4ShipItem_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseItemCodeInCart4ShipItem_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseItemCodeInCart4ShipItem_5.Location = New System.Drawing.Point(8, 400)
        Me._chkUseItemCodeInCart4ShipItem_5.Name = "_chkUseItemCodeInCart4ShipItem_5"
        Me._chkUseItemCodeInCart4ShipItem_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseItemCodeInCart4ShipItem_5.Size = New System.Drawing.Size(245, 17)
        Me._chkUseItemCodeInCart4ShipItem_5.TabIndex = 450
        Me._chkUseItemCodeInCart4ShipItem_5.Tag = "chkUseItemCodeInCart4ShipItem"
        Me._chkUseItemCodeInCart4ShipItem_5.Text = "Use Item Code In Cart for ShipMethod Item"
        Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart4ShipItem_5, "The Full Item Name is in the cart for the coupon/discount")
        Me._chkUseItemCodeInCart4ShipItem_5.UseVisualStyleBackColor = False
        Me._txtStoreName_5.AcceptsReturn = True
        Me._txtStoreName_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreName_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreName_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreName_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreName_5.Location = New System.Drawing.Point(272, 56)
        Me._txtStoreName_5.MaxLength = 0
        Me._txtStoreName_5.Name = "_txtStoreName_5"
        Me._txtStoreName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreName_5.Size = New System.Drawing.Size(209, 20)
        Me._txtStoreName_5.TabIndex = 449
        Me._txtStoreName_5.Tag = "txtStoreName"
        Me._Frame8_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame8_5.Controls.Add(Me._chkUseItemCodeInCart_5)
        Me._Frame8_5.Controls.Add(Me._optCartDiscInField_5)
        Me._Frame8_5.Controls.Add(Me._chkCartDiscountPutItemInDesc_5)
        Me._Frame8_5.Controls.Add(Me._optCartDiscInItemDesc_5)
        Me._Frame8_5.Controls.Add(Me._chkCartDiscountIDMatchCase_5)
        Me._Frame8_5.Controls.Add(Me._chkCartDiscountIDEntire_5)
        Me._Frame8_5.Controls.Add(Me._optCartDiscInItemName_5)
        Me._Frame8_5.Controls.Add(Me._optCartDiscInItemType_5)
        Me._Frame8_5.Controls.Add(Me._txtCartDiscountID_5)
        Me._Frame8_5.Controls.Add(Me._lbl_30)
        Me._Frame8_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame8_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame8_5.Location = New System.Drawing.Point(8, 280)
        Me._Frame8_5.Name = "_Frame8_5"
        Me._Frame8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame8_5.Size = New System.Drawing.Size(393, 113)
        Me._Frame8_5.TabIndex = 438
        Me._Frame8_5.TabStop = False
        Me._Frame8_5.Text = "Discount / Coupon / Gift Certificates Identifiers"
        Me._Frame8_5.Visible = False
        Me._chkUseItemCodeInCart_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkUseItemCodeInCart_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUseItemCodeInCart_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUseItemCodeInCart_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUseItemCodeInCart_5.Location = New System.Drawing.Point(8, 88)
        Me._chkUseItemCodeInCart_5.Name = "_chkUseItemCodeInCart_5"
        Me._chkUseItemCodeInCart_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUseItemCodeInCart_5.Size = New System.Drawing.Size(169, 17)
        Me._chkUseItemCodeInCart_5.TabIndex = 447
        Me._chkUseItemCodeInCart_5.Tag = "chkUseItemCodeInCart"
        Me._chkUseItemCodeInCart_5.Text = "Use Item Code In Cart"
        Me.ToolTip1.SetToolTip(Me._chkUseItemCodeInCart_5, "The Full Item Name is in the cart for the coupon/discount")
        Me._chkUseItemCodeInCart_5.UseVisualStyleBackColor = False
        Me._optCartDiscInField_5.AutoSize = True
        Me._optCartDiscInField_5.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInField_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInField_5.Enabled = False
        Me._optCartDiscInField_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInField_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInField_5.Location = New System.Drawing.Point(144, 64)
        Me._optCartDiscInField_5.Name = "_optCartDiscInField_5"
        Me._optCartDiscInField_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInField_5.Size = New System.Drawing.Size(113, 18)
        Me._optCartDiscInField_5.TabIndex = 446
        Me._optCartDiscInField_5.TabStop = True
        Me._optCartDiscInField_5.Tag = "optCartDiscInField"
        Me._optCartDiscInField_5.Text = "In Field not an Item"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInField_5, "In the cart has a separate field for Coupons or Certificates and they not not Items (for testing only)")
        Me._optCartDiscInField_5.UseVisualStyleBackColor = False
        Me._chkCartDiscountPutItemInDesc_5.AutoSize = True
        Me._chkCartDiscountPutItemInDesc_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountPutItemInDesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountPutItemInDesc_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountPutItemInDesc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountPutItemInDesc_5.Location = New System.Drawing.Point(264, 48)
        Me._chkCartDiscountPutItemInDesc_5.Name = "_chkCartDiscountPutItemInDesc_5"
        Me._chkCartDiscountPutItemInDesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountPutItemInDesc_5.Size = New System.Drawing.Size(102, 18)
        Me._chkCartDiscountPutItemInDesc_5.TabIndex = 445
        Me._chkCartDiscountPutItemInDesc_5.Tag = "chkCartDiscountPutItemInDesc"
        Me._chkCartDiscountPutItemInDesc_5.Text = "Put Item In Desc"
        Me._chkCartDiscountPutItemInDesc_5.UseVisualStyleBackColor = False
        Me._optCartDiscInItemDesc_5.AutoSize = True
        Me._optCartDiscInItemDesc_5.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemDesc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemDesc_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemDesc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemDesc_5.Location = New System.Drawing.Point(144, 48)
        Me._optCartDiscInItemDesc_5.Name = "_optCartDiscInItemDesc_5"
        Me._optCartDiscInItemDesc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemDesc_5.Size = New System.Drawing.Size(112, 18)
        Me._optCartDiscInItemDesc_5.TabIndex = 444
        Me._optCartDiscInItemDesc_5.TabStop = True
        Me._optCartDiscInItemDesc_5.Tag = "optCartDiscInItemDesc"
        Me._optCartDiscInItemDesc_5.Text = "In Item Description"
        Me._optCartDiscInItemDesc_5.UseVisualStyleBackColor = False
        Me._chkCartDiscountIDMatchCase_5.AutoSize = True
        Me._chkCartDiscountIDMatchCase_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDMatchCase_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDMatchCase_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDMatchCase_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDMatchCase_5.Location = New System.Drawing.Point(264, 32)
        Me._chkCartDiscountIDMatchCase_5.Name = "_chkCartDiscountIDMatchCase_5"
        Me._chkCartDiscountIDMatchCase_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDMatchCase_5.Size = New System.Drawing.Size(83, 18)
        Me._chkCartDiscountIDMatchCase_5.TabIndex = 443
        Me._chkCartDiscountIDMatchCase_5.Tag = "chkCartDiscountIDMatchCase"
        Me._chkCartDiscountIDMatchCase_5.Text = "Match Case"
        Me._chkCartDiscountIDMatchCase_5.UseVisualStyleBackColor = False
        Me._chkCartDiscountIDEntire_5.AutoSize = True
        Me._chkCartDiscountIDEntire_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDEntire_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDEntire_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDEntire_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDEntire_5.Location = New System.Drawing.Point(264, 16)
        Me._chkCartDiscountIDEntire_5.Name = "_chkCartDiscountIDEntire_5"
        Me._chkCartDiscountIDEntire_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDEntire_5.Size = New System.Drawing.Size(109, 18)
        Me._chkCartDiscountIDEntire_5.TabIndex = 442
        Me._chkCartDiscountIDEntire_5.Tag = "chkCartDiscountIDEntire"
        Me._chkCartDiscountIDEntire_5.Text = "Check Entire field"
        Me.ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_5, "Check this if the entire field must match otherwise is the string is there is it a disount.")
        Me._chkCartDiscountIDEntire_5.UseVisualStyleBackColor = False
        Me._optCartDiscInItemName_5.AutoSize = True
        Me._optCartDiscInItemName_5.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemName_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemName_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemName_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemName_5.Location = New System.Drawing.Point(144, 32)
        Me._optCartDiscInItemName_5.Name = "_optCartDiscInItemName_5"
        Me._optCartDiscInItemName_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemName_5.Size = New System.Drawing.Size(85, 18)
        Me._optCartDiscInItemName_5.TabIndex = 441
        Me._optCartDiscInItemName_5.TabStop = True
        Me._optCartDiscInItemName_5.Tag = "optCartDiscInItemName"
        Me._optCartDiscInItemName_5.Text = "In Item Name"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_5, "In the Item Type (if present)")
        Me._optCartDiscInItemName_5.UseVisualStyleBackColor = False
        Me._optCartDiscInItemType_5.AutoSize = True
        Me._optCartDiscInItemType_5.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemType_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemType_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemType_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemType_5.Location = New System.Drawing.Point(144, 16)
        Me._optCartDiscInItemType_5.Name = "_optCartDiscInItemType_5"
        Me._optCartDiscInItemType_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemType_5.Size = New System.Drawing.Size(81, 18)
        Me._optCartDiscInItemType_5.TabIndex = 440
        Me._optCartDiscInItemType_5.TabStop = True
        Me._optCartDiscInItemType_5.Tag = "optCartDiscInItemType"
        Me._optCartDiscInItemType_5.Text = "In Item Type"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_5, "In the Item Type (if present)")
        Me._optCartDiscInItemType_5.UseVisualStyleBackColor = False
        Me._txtCartDiscountID_5.AcceptsReturn = True
        Me._txtCartDiscountID_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountID_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountID_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountID_5.Location = New System.Drawing.Point(8, 48)
        Me._txtCartDiscountID_5.MaxLength = 0
        Me._txtCartDiscountID_5.Name = "_txtCartDiscountID_5"
        Me._txtCartDiscountID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountID_5.Size = New System.Drawing.Size(105, 20)
        Me._txtCartDiscountID_5.TabIndex = 439
        Me._txtCartDiscountID_5.Tag = "txtCartDiscountID"
        Me._txtCartDiscountID_5.Text = "Coupon"
        Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_30.Location = New System.Drawing.Point(8, 16)
        Me._lbl_30.Name = "_lbl_30"
        Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_30.Size = New System.Drawing.Size(129, 25)
        Me._lbl_30.TabIndex = 448
    End Sub
#End Region 
End Class
