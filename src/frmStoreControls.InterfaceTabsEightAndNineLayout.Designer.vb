Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart9()
        Me._optStoreSpNumNone_7.TabIndex = 267
        Me._optStoreSpNumNone_7.TabStop = True
        Me._optStoreSpNumNone_7.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_7.Text = "None"
        Me._optStoreSpNumNone_7.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_7.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_7.Name = "_optStoreSpNumRefNo_7"
        Me._optStoreSpNumRefNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_7.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_7.TabIndex = 266
        Me._optStoreSpNumRefNo_7.TabStop = True
        Me._optStoreSpNumRefNo_7.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_7.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_7.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_7.Visible = False
        Me._txtStoreSpNumRefNo_7.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_7.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_7.MaxLength = 0
        Me._txtStoreSpNumRefNo_7.Name = "_txtStoreSpNumRefNo_7"
        Me._txtStoreSpNumRefNo_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_7.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_7.TabIndex = 265
        Me._txtStoreSpNumRefNo_7.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_7.Visible = False
        Me._optStoreSpNumCF_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_7.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_7.Name = "_optStoreSpNumCF_7"
        Me._optStoreSpNumCF_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_7.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_7.TabIndex = 264
        Me._optStoreSpNumCF_7.TabStop = True
        Me._optStoreSpNumCF_7.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_7.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_7.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_7.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_7.Name = "_cboCFCustStoreSpNum_7"
        Me._cboCFCustStoreSpNum_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_7.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_7.TabIndex = 263
        Me._cboCFCustStoreSpNum_7.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_7.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_7.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_7.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_7.Name = "_chkCFCustStoreSpNumUpdCust_7"
        Me._chkCFCustStoreSpNumUpdCust_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_7.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_7.TabIndex = 261
        Me._chkCFCustStoreSpNumUpdCust_7.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_7.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_7.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_7.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_7.Name = "_lblStoreSpNumMinDigits_7"
        Me._lblStoreSpNumMinDigits_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_7.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_7.TabIndex = 269
        Me._lblStoreSpNumMinDigits_7.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_7.Text = "5"
        Me._lblStoreSpNumMinDigits_7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_77.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_77.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_77.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_77.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_77.Location = New System.Drawing.Point(264, 16)
        Me._lbl_77.Name = "_lbl_77"
        Me._lbl_77.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_77.Size = New System.Drawing.Size(57, 17)
        Me._lbl_77.TabIndex = 268
        Me._lbl_77.Text = "Min Digits"
        Me._SSTab1_TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage8.Controls.Add(Me._fraBase_8)
        Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
        Me._SSTab1_TabPage8.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage8.TabIndex = 8
        Me._SSTab1_TabPage8.Text = "Interface  9"
        Me._fraBase_8.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_8.Controls.Add(Me._fraOrderStatus_8)
        Me._fraBase_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_8.Location = New System.Drawing.Point(12, 16)
        Me._fraBase_8.Name = "_fraBase_8"
        Me._fraBase_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_8.Size = New System.Drawing.Size(769, 377)
        Me._fraBase_8.TabIndex = 308
        Me._fraBase_8.TabStop = False
        Me._fraOrderStatus_8.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_8.Controls.Add(Me._Frame10_8)
        Me._fraOrderStatus_8.Controls.Add(Me._fraImportAs_8)
        Me._fraOrderStatus_8.Controls.Add(Me._Frame1_8)
        Me._fraOrderStatus_8.Controls.Add(Me._Frame2_8)
        Me._fraOrderStatus_8.Controls.Add(Me._Frame3_8)
        Me._fraOrderStatus_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_8.Location = New System.Drawing.Point(8, 16)
        Me._fraOrderStatus_8.Name = "_fraOrderStatus_8"
        Me._fraOrderStatus_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_8.Size = New System.Drawing.Size(729, 353)
        Me._fraOrderStatus_8.TabIndex = 309
        Me._fraOrderStatus_8.TabStop = False
        Me._fraOrderStatus_8.Text = "Order Status Values"
        Me._Frame10_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame10_8.Controls.Add(Me._chkStatusIgnoreIfBlank_8)
        Me._Frame10_8.Controls.Add(Me._optUseStatus_17)
        Me._Frame10_8.Controls.Add(Me._optUseStatus_16)
        Me._Frame10_8.Controls.Add(Me._txtOrderStatusCodesAccept_8)
        Me._Frame10_8.Controls.Add(Me._txtOrderStatusCodesIgnore_8)
        Me._Frame10_8.Controls.Add(Me._txtOrderStatusCodesPending_8)
        Me._Frame10_8.Controls.Add(Me._Label60_8)
        Me._Frame10_8.Controls.Add(Me._lbl_98)
        Me._Frame10_8.Controls.Add(Me._lbl_97)
        Me._Frame10_8.Controls.Add(Me._lbl_96)
        Me._Frame10_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame10_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_8.Location = New System.Drawing.Point(384, 184)
        Me._Frame10_8.Name = "_Frame10_8"
        Me._Frame10_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_8.Size = New System.Drawing.Size(337, 145)
        Me._Frame10_8.TabIndex = 347
        Me._Frame10_8.TabStop = False
        Me._Frame10_8.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_8, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
        " Better)")
        Me._Frame10_8.Visible = False
        Me._chkStatusIgnoreIfBlank_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_8.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_8.Name = "_chkStatusIgnoreIfBlank_8"
        Me._chkStatusIgnoreIfBlank_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_8.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_8.TabIndex = 353
        Me._chkStatusIgnoreIfBlank_8.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_8.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_8.UseVisualStyleBackColor = False
        Me._optUseStatus_17.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_17.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_17.Name = "_optUseStatus_17"
        Me._optUseStatus_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_17.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_17.TabIndex = 352
        Me._optUseStatus_17.TabStop = True
        Me._optUseStatus_17.Tag = "optUseStatus"
        Me._optUseStatus_17.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_17, "Use the ORDER Code")
        Me._optUseStatus_17.UseVisualStyleBackColor = False
        Me._optUseStatus_17.Visible = False
        Me._optUseStatus_16.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_16.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_16.Name = "_optUseStatus_16"
        Me._optUseStatus_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_16.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_16.TabIndex = 351
        Me._optUseStatus_16.TabStop = True
        Me._optUseStatus_16.Tag = "optUseStatus"
        Me._optUseStatus_16.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_16, "Use the STATUS code")
        Me._optUseStatus_16.UseVisualStyleBackColor = False
        Me._optUseStatus_16.Visible = False
        Me._txtOrderStatusCodesAccept_8.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_8.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_8.MaxLength = 0
        Me._txtOrderStatusCodesAccept_8.Name = "_txtOrderStatusCodesAccept_8"
        Me._txtOrderStatusCodesAccept_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_8.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_8.TabIndex = 350
        Me._txtOrderStatusCodesAccept_8.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_8, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_8.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_8.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_8.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_8.Name = "_txtOrderStatusCodesIgnore_8"
        Me._txtOrderStatusCodesIgnore_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_8.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_8.TabIndex = 349
        Me._txtOrderStatusCodesIgnore_8.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_8, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_8.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_8.Location = New System.Drawing.Point(176, 120)
        Me._txtOrderStatusCodesPending_8.MaxLength = 0
        Me._txtOrderStatusCodesPending_8.Name = "_txtOrderStatusCodesPending_8"
        Me._txtOrderStatusCodesPending_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_8.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesPending_8.TabIndex = 348
        Me._txtOrderStatusCodesPending_8.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_8, "Separate values by commas if found in the status code will mark the transaction a" &
        "s pending")
        Me._Label60_8.BackColor = System.Drawing.SystemColors.Control
        Me._Label60_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label60_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label60_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label60_8.Location = New System.Drawing.Point(16, 48)
        Me._Label60_8.Name = "_Label60_8"
        Me._Label60_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label60_8.Size = New System.Drawing.Size(25, 25)
        Me._Label60_8.TabIndex = 357
        Me._Label60_8.Text = "OR"
        Me._lbl_98.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_98.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_98.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_98.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_98.Location = New System.Drawing.Point(56, 56)
        Me._lbl_98.Name = "_lbl_98"
        Me._lbl_98.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_98.Size = New System.Drawing.Size(81, 17)
        Me._lbl_98.TabIndex = 356
        Me._lbl_98.Text = "Accept Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_98, "This is the status code in the order (i.e. for canceled) that is part of the ord" &
        "er.")
        Me._lbl_97.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_97.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_97.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_97.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_97.Location = New System.Drawing.Point(56, 16)
        Me._lbl_97.Name = "_lbl_97"
        Me._lbl_97.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_97.Size = New System.Drawing.Size(81, 17)
        Me._lbl_97.TabIndex = 355
        Me._lbl_97.Text = "Ignore Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_97, "This is the status code in the order (i.e. for canceled) that is part of the ord" &
        "er.")
        Me._lbl_96.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_96.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_96.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_96.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_96.Location = New System.Drawing.Point(24, 120)
        Me._lbl_96.Name = "_lbl_96"
        Me._lbl_96.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_96.Size = New System.Drawing.Size(137, 17)
        Me._lbl_96.TabIndex = 354
        Me._lbl_96.Text = "Status Values for Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_96, "These status will override the Pending checkbox and set the transaction Pending (" &
        "if supported)")
        Me._fraImportAs_8.BackColor = System.Drawing.SystemColors.Control
        Me._fraImportAs_8.Controls.Add(Me._txtOrderStatusCodesAs1_8)
        Me._fraImportAs_8.Controls.Add(Me._cboStatusAsType1_8)
        Me._fraImportAs_8.Controls.Add(Me._txtOrderStatusCodesAs2_8)
        Me._fraImportAs_8.Controls.Add(Me._cboStatusAsType2_8)
        Me._fraImportAs_8.Controls.Add(Me._chksStatusDelType1_8)
        Me._fraImportAs_8.Controls.Add(Me._txtOrderStatusCodesAs3_8)
        Me._fraImportAs_8.Controls.Add(Me._cboStatusAsType3_8)
        Me._fraImportAs_8.Controls.Add(Me._txtOrderStatusCodesAs4_8)
        Me._fraImportAs_8.Controls.Add(Me._cboStatusAsType4_8)
        Me._fraImportAs_8.Controls.Add(Me._chksStatusDelType2_8)
        Me._fraImportAs_8.Controls.Add(Me._chksStatusDelType3_8)
        Me._fraImportAs_8.Controls.Add(Me._chksStatusDelType4_8)
        Me._fraImportAs_8.Controls.Add(Me._lbl_95)
        Me._fraImportAs_8.Controls.Add(Me._lbl_94)
        Me._fraImportAs_8.Controls.Add(Me._lbl_93)
        Me._fraImportAs_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraImportAs_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraImportAs_8.Location = New System.Drawing.Point(8, 16)
        Me._fraImportAs_8.Name = "_fraImportAs_8"
        Me._fraImportAs_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraImportAs_8.Size = New System.Drawing.Size(377, 169)
        Me._fraImportAs_8.TabIndex = 331
        Me._fraImportAs_8.TabStop = False
        Me._fraImportAs_8.Text = "Import into QBPOS As:"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_8, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        Me._txtOrderStatusCodesAs1_8.AcceptsReturn = True
        Me._txtOrderStatusCodesAs1_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_8.Location = New System.Drawing.Point(104, 48)
        Me._txtOrderStatusCodesAs1_8.MaxLength = 0
        Me._txtOrderStatusCodesAs1_8.Name = "_txtOrderStatusCodesAs1_8"
        Me._txtOrderStatusCodesAs1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_8.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_8.TabIndex = 343
        Me._txtOrderStatusCodesAs1_8.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_8, "Separate each value by a comma")
        Me._cboStatusAsType1_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_8.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType1_8.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_8.Name = "_cboStatusAsType1_8"
        Me._cboStatusAsType1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_8.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType1_8.TabIndex = 342
        Me._cboStatusAsType1_8.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_8.AcceptsReturn = True
        Me._txtOrderStatusCodesAs2_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs2_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_8.Location = New System.Drawing.Point(104, 72)
        Me._txtOrderStatusCodesAs2_8.MaxLength = 0
        Me._txtOrderStatusCodesAs2_8.Name = "_txtOrderStatusCodesAs2_8"
        Me._txtOrderStatusCodesAs2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_8.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_8.TabIndex = 341
        Me._txtOrderStatusCodesAs2_8.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_8, "Separate each value by a comma")
        Me._cboStatusAsType2_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType2_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_8.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType2_8.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_8.Name = "_cboStatusAsType2_8"
        Me._cboStatusAsType2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_8.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType2_8.TabIndex = 340
        Me._cboStatusAsType2_8.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_8.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_8.Location = New System.Drawing.Point(304, 48)
        Me._chksStatusDelType1_8.Name = "_chksStatusDelType1_8"
        Me._chksStatusDelType1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_8.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_8.TabIndex = 339
        Me._chksStatusDelType1_8.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_8.Text = "Check1"
        Me._chksStatusDelType1_8.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAs3_8.AcceptsReturn = True
        Me._txtOrderStatusCodesAs3_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs3_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_8.Location = New System.Drawing.Point(104, 96)
        Me._txtOrderStatusCodesAs3_8.MaxLength = 0
        Me._txtOrderStatusCodesAs3_8.Name = "_txtOrderStatusCodesAs3_8"
        Me._txtOrderStatusCodesAs3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs3_8.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs3_8.TabIndex = 338
        Me._txtOrderStatusCodesAs3_8.Tag = "txtOrderStatusCodesAs3"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_8, "Separate each value by a comma")
        Me._cboStatusAsType3_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType3_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType3_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType3_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType3_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType3_8.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType3_8.Location = New System.Drawing.Point(8, 96)
        Me._cboStatusAsType3_8.Name = "_cboStatusAsType3_8"
        Me._cboStatusAsType3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType3_8.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType3_8.TabIndex = 337
        Me._cboStatusAsType3_8.Tag = "cboStatusAsType3"
        Me._txtOrderStatusCodesAs4_8.AcceptsReturn = True
        Me._txtOrderStatusCodesAs4_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs4_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs4_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs4_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs4_8.Location = New System.Drawing.Point(104, 120)
        Me._txtOrderStatusCodesAs4_8.MaxLength = 0
        Me._txtOrderStatusCodesAs4_8.Name = "_txtOrderStatusCodesAs4_8"
        Me._txtOrderStatusCodesAs4_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs4_8.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs4_8.TabIndex = 336
        Me._txtOrderStatusCodesAs4_8.Tag = "txtOrderStatusCodesAs4"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_8, "Separate each value by a comma")
        Me._cboStatusAsType4_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType4_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType4_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType4_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType4_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType4_8.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType4_8.Location = New System.Drawing.Point(8, 120)
        Me._cboStatusAsType4_8.Name = "_cboStatusAsType4_8"
        Me._cboStatusAsType4_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType4_8.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType4_8.TabIndex = 335
        Me._cboStatusAsType4_8.Tag = "cboStatusAsType4"
        Me._chksStatusDelType2_8.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType2_8.Location = New System.Drawing.Point(304, 72)
        Me._chksStatusDelType2_8.Name = "_chksStatusDelType2_8"
        Me._chksStatusDelType2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType2_8.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType2_8.TabIndex = 334
        Me._chksStatusDelType2_8.Tag = "chksStatusDelType2"
        Me._chksStatusDelType2_8.Text = "Check1"
        Me._chksStatusDelType2_8.UseVisualStyleBackColor = False
        Me._chksStatusDelType3_8.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType3_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType3_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType3_8.Location = New System.Drawing.Point(304, 96)
        Me._chksStatusDelType3_8.Name = "_chksStatusDelType3_8"
        Me._chksStatusDelType3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType3_8.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType3_8.TabIndex = 333
        Me._chksStatusDelType3_8.Tag = "chksStatusDelType3"
        Me._chksStatusDelType3_8.Text = "Check1"
        Me._chksStatusDelType3_8.UseVisualStyleBackColor = False
        Me._chksStatusDelType4_8.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType4_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType4_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType4_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType4_8.Location = New System.Drawing.Point(304, 120)
        Me._chksStatusDelType4_8.Name = "_chksStatusDelType4_8"
        Me._chksStatusDelType4_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType4_8.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType4_8.TabIndex = 332
        Me._chksStatusDelType4_8.Tag = "chksStatusDelType4"
        Me._chksStatusDelType4_8.Text = "Check1"
        Me._chksStatusDelType4_8.UseVisualStyleBackColor = False
        Me._lbl_95.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_95.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_95.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_95.Location = New System.Drawing.Point(104, 16)
        Me._lbl_95.Name = "_lbl_95"
        Me._lbl_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_95.Size = New System.Drawing.Size(185, 17)
        Me._lbl_95.TabIndex = 346
        Me._lbl_95.Text = "Status Codes (separated by commas)"
        Me._lbl_94.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_94.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_94.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_94.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_94.Location = New System.Drawing.Point(8, 16)
        Me._lbl_94.Name = "_lbl_94"
        Me._lbl_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_94.Size = New System.Drawing.Size(81, 17)
        Me._lbl_94.TabIndex = 345
        Me._lbl_94.Text = "Transtype"
        Me._lbl_93.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_93.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_93.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_93.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_93.Location = New System.Drawing.Point(296, 16)
        Me._lbl_93.Name = "_lbl_93"
        Me._lbl_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_93.Size = New System.Drawing.Size(41, 25)
        Me._lbl_93.TabIndex = 344
        Me._lbl_93.Text = "Delete Previous"
        Me._Frame1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_8.Controls.Add(Me._cboCFCustOrderID_8)
        Me._Frame1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_8.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_8.Name = "_Frame1_8"
        Me._Frame1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_8.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_8.TabIndex = 329
        Me._Frame1_8.TabStop = False
        Me._Frame1_8.Text = "OrderID Custom Field"
        Me._cboCFCustOrderID_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustOrderID_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_8.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_8.Name = "_cboCFCustOrderID_8"
        Me._cboCFCustOrderID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_8.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_8.TabIndex = 330
        Me._cboCFCustOrderID_8.Tag = "cboCFCustOrderID"
        Me._Frame2_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_8.Controls.Add(Me._cboTemplateInvoice_8)
        Me._Frame2_8.Controls.Add(Me._cboTemplateSalesReceipt_8)
        Me._Frame2_8.Controls.Add(Me._cboTemplateSalesOrder_8)
        Me._Frame2_8.Controls.Add(Me._cboTemplateEstimate_8)
        Me._Frame2_8.Controls.Add(Me._lbl_92)
        Me._Frame2_8.Controls.Add(Me._lbl_91)
        Me._Frame2_8.Controls.Add(Me._lbl_90)
        Me._Frame2_8.Controls.Add(Me._lbl_89)
        Me._Frame2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_8.Location = New System.Drawing.Point(8, 184)
        Me._Frame2_8.Name = "_Frame2_8"
        Me._Frame2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_8.Size = New System.Drawing.Size(377, 145)
        Me._Frame2_8.TabIndex = 320
        Me._Frame2_8.TabStop = False
        Me._Frame2_8.Text = "Templates"
        Me._Frame2_8.Visible = False
        Me._cboTemplateInvoice_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateInvoice_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_8.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_8.Name = "_cboTemplateInvoice_8"
        Me._cboTemplateInvoice_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_8.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_8.TabIndex = 324
        Me._cboTemplateInvoice_8.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_8, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_8.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_8.Name = "_cboTemplateSalesReceipt_8"
        Me._cboTemplateSalesReceipt_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_8.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_8.TabIndex = 323
        Me._cboTemplateSalesReceipt_8.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_8, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_8.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_8.Name = "_cboTemplateSalesOrder_8"
        Me._cboTemplateSalesOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_8.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_8.TabIndex = 322
        Me._cboTemplateSalesOrder_8.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_8, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_8.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_8.Name = "_cboTemplateEstimate_8"
        Me._cboTemplateEstimate_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_8.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_8.TabIndex = 321
        Me._cboTemplateEstimate_8.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_8, "This Template will be used on the sales transactions that are created")
        Me._lbl_92.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_92.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_92.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_92.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_92.Location = New System.Drawing.Point(16, 24)
        Me._lbl_92.Name = "_lbl_92"
        Me._lbl_92.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_92.Size = New System.Drawing.Size(49, 17)
        Me._lbl_92.TabIndex = 328
        Me._lbl_92.Text = "Invoice"
        Me._lbl_91.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_91.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_91.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_91.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_91.Location = New System.Drawing.Point(16, 48)
        Me._lbl_91.Name = "_lbl_91"
        Me._lbl_91.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_91.Size = New System.Drawing.Size(49, 17)
        Me._lbl_91.TabIndex = 327
        Me._lbl_91.Text = "Sales Rpt"
        Me._lbl_90.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_90.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_90.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_90.Location = New System.Drawing.Point(16, 72)
        Me._lbl_90.Name = "_lbl_90"
        Me._lbl_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_90.Size = New System.Drawing.Size(49, 17)
        Me._lbl_90.TabIndex = 326
        Me._lbl_90.Text = "Sales Ord"
        Me._lbl_89.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_89.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_89.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_89.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_89.Location = New System.Drawing.Point(16, 96)
        Me._lbl_89.Name = "_lbl_89"
        Me._lbl_89.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_89.Size = New System.Drawing.Size(49, 17)
        Me._lbl_89.TabIndex = 325
        Me._lbl_89.Text = "Estimate"
        Me._Frame3_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_8.Controls.Add(Me._optStoreSpNumNone_8)
        Me._Frame3_8.Controls.Add(Me._optStoreSpNumRefNo_8)
        Me._Frame3_8.Controls.Add(Me._txtStoreSpNumRefNo_8)
        Me._Frame3_8.Controls.Add(Me._optStoreSpNumCF_8)
        Me._Frame3_8.Controls.Add(Me._cboCFCustStoreSpNum_8)
        Me._Frame3_8.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_8)
        Me._Frame3_8.Controls.Add(Me._lblStoreSpNumMinDigits_8)
        Me._Frame3_8.Controls.Add(Me._lbl_88)
        Me._Frame3_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_8.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_8.Name = "_Frame3_8"
        Me._Frame3_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_8.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_8.TabIndex = 310
        Me._Frame3_8.TabStop = False
        Me._Frame3_8.Text = "Special Reference Numbering"
        Me.ToolTip1.SetToolTip(Me._Frame3_8, "(Gold Edition or Better)")
        Me._optStoreSpNumNone_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_8.Checked = True
        Me._optStoreSpNumNone_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_8.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_8.Name = "_optStoreSpNumNone_8"
        Me._optStoreSpNumNone_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_8.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_8.TabIndex = 317
        Me._optStoreSpNumNone_8.TabStop = True
        Me._optStoreSpNumNone_8.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_8.Text = "None"
        Me._optStoreSpNumNone_8.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_8.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_8.Name = "_optStoreSpNumRefNo_8"
        Me._optStoreSpNumRefNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_8.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_8.TabIndex = 316
        Me._optStoreSpNumRefNo_8.TabStop = True
        Me._optStoreSpNumRefNo_8.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_8.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_8.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_8.Visible = False
        Me._txtStoreSpNumRefNo_8.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_8.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_8.MaxLength = 0
        Me._txtStoreSpNumRefNo_8.Name = "_txtStoreSpNumRefNo_8"
        Me._txtStoreSpNumRefNo_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_8.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_8.TabIndex = 315
        Me._txtStoreSpNumRefNo_8.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_8.Visible = False
        Me._optStoreSpNumCF_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_8.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_8.Name = "_optStoreSpNumCF_8"
        Me._optStoreSpNumCF_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_8.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_8.TabIndex = 314
        Me._optStoreSpNumCF_8.TabStop = True
        Me._optStoreSpNumCF_8.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_8.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_8.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_8.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_8.Name = "_cboCFCustStoreSpNum_8"
        Me._cboCFCustStoreSpNum_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_8.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_8.TabIndex = 313
        Me._cboCFCustStoreSpNum_8.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_8.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_8.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_8.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_8.Name = "_chkCFCustStoreSpNumUpdCust_8"
        Me._chkCFCustStoreSpNumUpdCust_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_8.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_8.TabIndex = 311
        Me._chkCFCustStoreSpNumUpdCust_8.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_8.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_8.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_8.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_8.Name = "_lblStoreSpNumMinDigits_8"
        Me._lblStoreSpNumMinDigits_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_8.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_8.TabIndex = 319
        Me._lblStoreSpNumMinDigits_8.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_8.Text = "5"
        Me._lblStoreSpNumMinDigits_8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_88.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_88.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_88.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_88.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_88.Location = New System.Drawing.Point(264, 16)
        Me._lbl_88.Name = "_lbl_88"
        Me._lbl_88.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_88.Size = New System.Drawing.Size(57, 17)
        Me._lbl_88.TabIndex = 318
        Me._lbl_88.Text = "Min Digits"
        Me._SSTab1_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage9.Controls.Add(Me._fraBase_9)
        Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
        Me._SSTab1_TabPage9.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage9.TabIndex = 9
        Me._SSTab1_TabPage9.Text = "Interface 10"
        Me._fraBase_9.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_9.Controls.Add(Me._fraOrderStatus_9)
        Me._fraBase_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_9.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
#End Region
End Class
