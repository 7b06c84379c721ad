Partial Friend Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me._cboTemplateSalesReceipt_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_6.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_6.Name = "_cboTemplateSalesReceipt_6"
        Me._cboTemplateSalesReceipt_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_6.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_6.TabIndex = 223
        Me._cboTemplateSalesReceipt_6.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_6, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_6.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_6.Name = "_cboTemplateSalesOrder_6"
        Me._cboTemplateSalesOrder_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_6.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_6.TabIndex = 222
        Me._cboTemplateSalesOrder_6.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_6, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_6.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_6.Name = "_cboTemplateEstimate_6"
        Me._cboTemplateEstimate_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_6.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_6.TabIndex = 221
        Me._cboTemplateEstimate_6.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_6, "This Template will be used on the sales transactions that are created")
        Me._lbl_70.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_70.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_70.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_70.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_70.Location = New System.Drawing.Point(16, 24)
        Me._lbl_70.Name = "_lbl_70"
        Me._lbl_70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_70.Size = New System.Drawing.Size(49, 17)
        Me._lbl_70.TabIndex = 228
        Me._lbl_70.Text = "Invoice"
        Me._lbl_69.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_69.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_69.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_69.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_69.Location = New System.Drawing.Point(16, 48)
        Me._lbl_69.Name = "_lbl_69"
        Me._lbl_69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_69.Size = New System.Drawing.Size(49, 17)
        Me._lbl_69.TabIndex = 227
        Me._lbl_69.Text = "Sales Rpt"
        Me._lbl_68.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_68.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_68.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_68.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_68.Location = New System.Drawing.Point(16, 72)
        Me._lbl_68.Name = "_lbl_68"
        Me._lbl_68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_68.Size = New System.Drawing.Size(49, 17)
        Me._lbl_68.TabIndex = 226
        Me._lbl_68.Text = "Sales Ord"
        Me._lbl_67.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_67.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_67.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_67.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_67.Location = New System.Drawing.Point(16, 96)
        Me._lbl_67.Name = "_lbl_67"
        Me._lbl_67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_67.Size = New System.Drawing.Size(49, 17)
        Me._lbl_67.TabIndex = 225
        Me._lbl_67.Text = "Estimate"
        Me._Frame3_6.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_6.Controls.Add(_optStoreSpNumNone_6)
        Me._Frame3_6.Controls.Add(_optStoreSpNumRefNo_6)
        Me._Frame3_6.Controls.Add(_txtStoreSpNumRefNo_6)
        Me._Frame3_6.Controls.Add(_optStoreSpNumCF_6)
        Me._Frame3_6.Controls.Add(_cboCFCustStoreSpNum_6)
        Me._Frame3_6.Controls.Add(_chkCFCustStoreSpNumUpdCust_6)
        Me._Frame3_6.Controls.Add(_lblStoreSpNumMinDigits_6)
        Me._Frame3_6.Controls.Add(_lbl_66)
        Me._Frame3_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_6.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_6.Name = "_Frame3_6"
        Me._Frame3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_6.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_6.TabIndex = 210
        Me._Frame3_6.TabStop = False
        Me._Frame3_6.Text = "Special Reference Numbering"
        Me.ToolTip1.SetToolTip(Me._Frame3_6, "(Gold Edition or Better)")
        Me._optStoreSpNumNone_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_6.Checked = True
        Me._optStoreSpNumNone_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_6.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_6.Name = "_optStoreSpNumNone_6"
        Me._optStoreSpNumNone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_6.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_6.TabIndex = 217
        Me._optStoreSpNumNone_6.TabStop = True
        Me._optStoreSpNumNone_6.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_6.Text = "None"
        Me._optStoreSpNumNone_6.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_6.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_6.Name = "_optStoreSpNumRefNo_6"
        Me._optStoreSpNumRefNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_6.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_6.TabIndex = 216
        Me._optStoreSpNumRefNo_6.TabStop = True
        Me._optStoreSpNumRefNo_6.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_6.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_6.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_6.Visible = False
        Me._txtStoreSpNumRefNo_6.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_6.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_6.MaxLength = 0
        Me._txtStoreSpNumRefNo_6.Name = "_txtStoreSpNumRefNo_6"
        Me._txtStoreSpNumRefNo_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_6.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_6.TabIndex = 215
        Me._txtStoreSpNumRefNo_6.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_6.Visible = False
        Me._optStoreSpNumCF_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_6.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_6.Name = "_optStoreSpNumCF_6"
        Me._optStoreSpNumCF_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_6.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_6.TabIndex = 214
        Me._optStoreSpNumCF_6.TabStop = True
        Me._optStoreSpNumCF_6.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_6.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_6.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_6.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_6.Name = "_cboCFCustStoreSpNum_6"
        Me._cboCFCustStoreSpNum_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_6.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_6.TabIndex = 213
        Me._cboCFCustStoreSpNum_6.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_6.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_6.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_6.Name = "_chkCFCustStoreSpNumUpdCust_6"
        Me._chkCFCustStoreSpNumUpdCust_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_6.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_6.TabIndex = 211
        Me._chkCFCustStoreSpNumUpdCust_6.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_6.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_6.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_6.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_6.Name = "_lblStoreSpNumMinDigits_6"
        Me._lblStoreSpNumMinDigits_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_6.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_6.TabIndex = 219
        Me._lblStoreSpNumMinDigits_6.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_6.Text = "5"
        Me._lblStoreSpNumMinDigits_6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_66.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_66.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_66.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_66.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_66.Location = New System.Drawing.Point(264, 16)
        Me._lbl_66.Name = "_lbl_66"
        Me._lbl_66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_66.Size = New System.Drawing.Size(57, 17)
        Me._lbl_66.TabIndex = 218
        Me._lbl_66.Text = "Min Digits"
        Me._SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage7.Controls.Add(_fraBase_7)
        Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
        Me._SSTab1_TabPage7.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage7.TabIndex = 7
        Me._SSTab1_TabPage7.Text = "Interface  8"
        Me._fraBase_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_7.Controls.Add(_fraOrderStatus_7)
        Me._fraBase_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_7.Location = New System.Drawing.Point(3, 13)
        Me._fraBase_7.Name = "_fraBase_7"
        Me._fraBase_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_7.Size = New System.Drawing.Size(769, 377)
        Me._fraBase_7.TabIndex = 258
        Me._fraBase_7.TabStop = False
        Me._fraOrderStatus_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_7.Controls.Add(_Frame10_7)
        Me._fraOrderStatus_7.Controls.Add(_fraImportAs_7)
        Me._fraOrderStatus_7.Controls.Add(_Frame1_7)
        Me._fraOrderStatus_7.Controls.Add(_Frame2_7)
        Me._fraOrderStatus_7.Controls.Add(_Frame3_7)
        Me._fraOrderStatus_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_7.Location = New System.Drawing.Point(8, 16)
        Me._fraOrderStatus_7.Name = "_fraOrderStatus_7"
        Me._fraOrderStatus_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_7.Size = New System.Drawing.Size(729, 353)
        Me._fraOrderStatus_7.TabIndex = 259
        Me._fraOrderStatus_7.TabStop = False
        Me._fraOrderStatus_7.Text = "Order Status Values"
        Me._Frame10_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame10_7.Controls.Add(_chkStatusIgnoreIfBlank_7)
        Me._Frame10_7.Controls.Add(_optUseStatus_15)
        Me._Frame10_7.Controls.Add(_optUseStatus_14)
        Me._Frame10_7.Controls.Add(_txtOrderStatusCodesAccept_7)
        Me._Frame10_7.Controls.Add(_txtOrderStatusCodesIgnore_7)
        Me._Frame10_7.Controls.Add(_txtOrderStatusCodesPending_7)
        Me._Frame10_7.Controls.Add(_Label60_7)
        Me._Frame10_7.Controls.Add(_lbl_87)
        Me._Frame10_7.Controls.Add(_lbl_86)
        Me._Frame10_7.Controls.Add(_lbl_85)
        Me._Frame10_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame10_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_7.Location = New System.Drawing.Point(384, 184)
        Me._Frame10_7.Name = "_Frame10_7"
        Me._Frame10_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_7.Size = New System.Drawing.Size(337, 145)
        Me._Frame10_7.TabIndex = 297
        Me._Frame10_7.TabStop = False
        Me._Frame10_7.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_7, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" & " Better)")
        Me._Frame10_7.Visible = False
        Me._chkStatusIgnoreIfBlank_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_7.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_7.Name = "_chkStatusIgnoreIfBlank_7"
        Me._chkStatusIgnoreIfBlank_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_7.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_7.TabIndex = 303
        Me._chkStatusIgnoreIfBlank_7.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_7.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_7.UseVisualStyleBackColor = False
        Me._optUseStatus_15.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_15.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_15.Name = "_optUseStatus_15"
        Me._optUseStatus_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_15.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_15.TabIndex = 302
        Me._optUseStatus_15.TabStop = True
        Me._optUseStatus_15.Tag = "optUseStatus"
        Me._optUseStatus_15.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_15, "Use the ORDER Code")
        Me._optUseStatus_15.UseVisualStyleBackColor = False
        Me._optUseStatus_15.Visible = False
        Me._optUseStatus_14.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_14.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_14.Name = "_optUseStatus_14"
        Me._optUseStatus_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_14.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_14.TabIndex = 301
        Me._optUseStatus_14.TabStop = True
        Me._optUseStatus_14.Tag = "optUseStatus"
        Me._optUseStatus_14.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_14, "Use the STATUS code")
        Me._optUseStatus_14.UseVisualStyleBackColor = False
        Me._optUseStatus_14.Visible = False
        Me._txtOrderStatusCodesAccept_7.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_7.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_7.MaxLength = 0
        Me._txtOrderStatusCodesAccept_7.Name = "_txtOrderStatusCodesAccept_7"
        Me._txtOrderStatusCodesAccept_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_7.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_7.TabIndex = 300
        Me._txtOrderStatusCodesAccept_7.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_7, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_7.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_7.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_7.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_7.Name = "_txtOrderStatusCodesIgnore_7"
        Me._txtOrderStatusCodesIgnore_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_7.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_7.TabIndex = 299
        Me._txtOrderStatusCodesIgnore_7.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_7, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_7.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_7.Location = New System.Drawing.Point(176, 120)
        Me._txtOrderStatusCodesPending_7.MaxLength = 0
        Me._txtOrderStatusCodesPending_7.Name = "_txtOrderStatusCodesPending_7"
        Me._txtOrderStatusCodesPending_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_7.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesPending_7.TabIndex = 298
        Me._txtOrderStatusCodesPending_7.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_7, "Separate values by commas if found in the status code will mark the transaction a" & "s pending")
        Me._Label60_7.BackColor = System.Drawing.SystemColors.Control
        Me._Label60_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label60_7.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label60_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label60_7.Location = New System.Drawing.Point(16, 48)
        Me._Label60_7.Name = "_Label60_7"
        Me._Label60_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label60_7.Size = New System.Drawing.Size(25, 25)
        Me._Label60_7.TabIndex = 307
        Me._Label60_7.Text = "OR"
        Me._lbl_87.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_87.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_87.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_87.Location = New System.Drawing.Point(56, 56)
        Me._lbl_87.Name = "_lbl_87"
        Me._lbl_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_87.Size = New System.Drawing.Size(81, 17)
        Me._lbl_87.TabIndex = 306
        Me._lbl_87.Text = "Accept Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_87, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
        Me._lbl_86.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_86.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_86.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_86.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_86.Location = New System.Drawing.Point(56, 16)
        Me._lbl_86.Name = "_lbl_86"
        Me._lbl_86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_86.Size = New System.Drawing.Size(81, 17)
        Me._lbl_86.TabIndex = 305
        Me._lbl_86.Text = "Ignore Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_86, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
        Me._lbl_85.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_85.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_85.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_85.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_85.Location = New System.Drawing.Point(24, 120)
        Me._lbl_85.Name = "_lbl_85"
        Me._lbl_85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_85.Size = New System.Drawing.Size(137, 17)
        Me._lbl_85.TabIndex = 304
        Me._lbl_85.Text = "Status Values for Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_85, "These status will override the Pending checkbox and set the transaction Pending (" & "if supported)")
        Me._fraImportAs_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraImportAs_7.Controls.Add(_txtOrderStatusCodesAs1_7)
        Me._fraImportAs_7.Controls.Add(_cboStatusAsType1_7)
        Me._fraImportAs_7.Controls.Add(_txtOrderStatusCodesAs2_7)
        Me._fraImportAs_7.Controls.Add(_cboStatusAsType2_7)
        Me._fraImportAs_7.Controls.Add(_chksStatusDelType1_7)
        Me._fraImportAs_7.Controls.Add(_txtOrderStatusCodesAs3_7)
        Me._fraImportAs_7.Controls.Add(_cboStatusAsType3_7)
        Me._fraImportAs_7.Controls.Add(_txtOrderStatusCodesAs4_7)
        Me._fraImportAs_7.Controls.Add(_cboStatusAsType4_7)
        Me._fraImportAs_7.Controls.Add(_chksStatusDelType2_7)
        Me._fraImportAs_7.Controls.Add(_chksStatusDelType3_7)
        Me._fraImportAs_7.Controls.Add(_chksStatusDelType4_7)
        Me._fraImportAs_7.Controls.Add(_lbl_84)
        Me._fraImportAs_7.Controls.Add(_lbl_83)
        Me._fraImportAs_7.Controls.Add(_lbl_82)
        Me._fraImportAs_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraImportAs_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraImportAs_7.Location = New System.Drawing.Point(8, 16)
        Me._fraImportAs_7.Name = "_fraImportAs_7"
        Me._fraImportAs_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraImportAs_7.Size = New System.Drawing.Size(377, 169)
        Me._fraImportAs_7.TabIndex = 281
        Me._fraImportAs_7.TabStop = False
        Me._fraImportAs_7.Text = "Import into QBPOS As:"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_7, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        Me._txtOrderStatusCodesAs1_7.AcceptsReturn = True
        Me._txtOrderStatusCodesAs1_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_7.Location = New System.Drawing.Point(104, 48)
        Me._txtOrderStatusCodesAs1_7.MaxLength = 0
        Me._txtOrderStatusCodesAs1_7.Name = "_txtOrderStatusCodesAs1_7"
        Me._txtOrderStatusCodesAs1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_7.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_7.TabIndex = 293
        Me._txtOrderStatusCodesAs1_7.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_7, "Separate each value by a comma")
        Me._cboStatusAsType1_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_7.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType1_7.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_7.Name = "_cboStatusAsType1_7"
        Me._cboStatusAsType1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_7.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType1_7.TabIndex = 292
        Me._cboStatusAsType1_7.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_7.AcceptsReturn = True
        Me._txtOrderStatusCodesAs2_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs2_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_7.Location = New System.Drawing.Point(104, 72)
        Me._txtOrderStatusCodesAs2_7.MaxLength = 0
        Me._txtOrderStatusCodesAs2_7.Name = "_txtOrderStatusCodesAs2_7"
        Me._txtOrderStatusCodesAs2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_7.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_7.TabIndex = 291
        Me._txtOrderStatusCodesAs2_7.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_7, "Separate each value by a comma")
        Me._cboStatusAsType2_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType2_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_7.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType2_7.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_7.Name = "_cboStatusAsType2_7"
        Me._cboStatusAsType2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_7.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType2_7.TabIndex = 290
        Me._cboStatusAsType2_7.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_7.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_7.Location = New System.Drawing.Point(304, 48)
        Me._chksStatusDelType1_7.Name = "_chksStatusDelType1_7"
        Me._chksStatusDelType1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_7.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_7.TabIndex = 289
        Me._chksStatusDelType1_7.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_7.Text = "Check1"
        Me._chksStatusDelType1_7.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAs3_7.AcceptsReturn = True
        Me._txtOrderStatusCodesAs3_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs3_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_7.Location = New System.Drawing.Point(104, 96)
        Me._txtOrderStatusCodesAs3_7.MaxLength = 0
        Me._txtOrderStatusCodesAs3_7.Name = "_txtOrderStatusCodesAs3_7"
        Me._txtOrderStatusCodesAs3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs3_7.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs3_7.TabIndex = 288
        Me._txtOrderStatusCodesAs3_7.Tag = "txtOrderStatusCodesAs3"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_7, "Separate each value by a comma")
        Me._cboStatusAsType3_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType3_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType3_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType3_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType3_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType3_7.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType3_7.Location = New System.Drawing.Point(8, 96)
        Me._cboStatusAsType3_7.Name = "_cboStatusAsType3_7"
        Me._cboStatusAsType3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType3_7.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType3_7.TabIndex = 287
        Me._cboStatusAsType3_7.Tag = "cboStatusAsType3"
        Me._txtOrderStatusCodesAs4_7.AcceptsReturn = True
        Me._txtOrderStatusCodesAs4_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs4_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs4_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs4_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs4_7.Location = New System.Drawing.Point(104, 120)
        Me._txtOrderStatusCodesAs4_7.MaxLength = 0
        Me._txtOrderStatusCodesAs4_7.Name = "_txtOrderStatusCodesAs4_7"
        Me._txtOrderStatusCodesAs4_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs4_7.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs4_7.TabIndex = 286
        Me._txtOrderStatusCodesAs4_7.Tag = "txtOrderStatusCodesAs4"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_7, "Separate each value by a comma")
        Me._cboStatusAsType4_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType4_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType4_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType4_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType4_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType4_7.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType4_7.Location = New System.Drawing.Point(8, 120)
        Me._cboStatusAsType4_7.Name = "_cboStatusAsType4_7"
        Me._cboStatusAsType4_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType4_7.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType4_7.TabIndex = 285
        Me._cboStatusAsType4_7.Tag = "cboStatusAsType4"
        Me._chksStatusDelType2_7.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType2_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType2_7.Location = New System.Drawing.Point(304, 72)
        Me._chksStatusDelType2_7.Name = "_chksStatusDelType2_7"
        Me._chksStatusDelType2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType2_7.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType2_7.TabIndex = 284
        Me._chksStatusDelType2_7.Tag = "chksStatusDelType2"
        Me._chksStatusDelType2_7.Text = "Check1"
        Me._chksStatusDelType2_7.UseVisualStyleBackColor = False
        Me._chksStatusDelType3_7.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType3_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType3_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType3_7.Location = New System.Drawing.Point(304, 96)
        Me._chksStatusDelType3_7.Name = "_chksStatusDelType3_7"
        Me._chksStatusDelType3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType3_7.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType3_7.TabIndex = 283
        Me._chksStatusDelType3_7.Tag = "chksStatusDelType3"
        Me._chksStatusDelType3_7.Text = "Check1"
        Me._chksStatusDelType3_7.UseVisualStyleBackColor = False
        Me._chksStatusDelType4_7.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType4_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType4_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType4_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType4_7.Location = New System.Drawing.Point(304, 120)
        Me._chksStatusDelType4_7.Name = "_chksStatusDelType4_7"
        Me._chksStatusDelType4_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType4_7.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType4_7.TabIndex = 282
        Me._chksStatusDelType4_7.Tag = "chksStatusDelType4"
        Me._chksStatusDelType4_7.Text = "Check1"
        Me._chksStatusDelType4_7.UseVisualStyleBackColor = False
        Me._lbl_84.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_84.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_84.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_84.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_84.Location = New System.Drawing.Point(104, 16)
        Me._lbl_84.Name = "_lbl_84"
        Me._lbl_84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_84.Size = New System.Drawing.Size(185, 17)
        Me._lbl_84.TabIndex = 296
        Me._lbl_84.Text = "Status Codes (separated by commas)"
        Me._lbl_83.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_83.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_83.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_83.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_83.Location = New System.Drawing.Point(8, 16)
        Me._lbl_83.Name = "_lbl_83"
        Me._lbl_83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_83.Size = New System.Drawing.Size(81, 17)
        Me._lbl_83.TabIndex = 295
        Me._lbl_83.Text = "Transtype"
        Me._lbl_82.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_82.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_82.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_82.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_82.Location = New System.Drawing.Point(296, 16)
        Me._lbl_82.Name = "_lbl_82"
        Me._lbl_82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_82.Size = New System.Drawing.Size(41, 25)
        Me._lbl_82.TabIndex = 294
        Me._lbl_82.Text = "Delete Previous"
        Me._Frame1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_7.Controls.Add(_cboCFCustOrderID_7)
        Me._Frame1_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_7.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_7.Name = "_Frame1_7"
        Me._Frame1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_7.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_7.TabIndex = 279
        Me._Frame1_7.TabStop = False
        Me._Frame1_7.Text = "OrderID Custom Field"
        Me._cboCFCustOrderID_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustOrderID_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_7.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_7.Name = "_cboCFCustOrderID_7"
        Me._cboCFCustOrderID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_7.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_7.TabIndex = 280
        Me._cboCFCustOrderID_7.Tag = "cboCFCustOrderID"
        Me._Frame2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_7.Controls.Add(_cboTemplateInvoice_7)
        Me._Frame2_7.Controls.Add(_cboTemplateSalesReceipt_7)
        Me._Frame2_7.Controls.Add(_cboTemplateSalesOrder_7)
        Me._Frame2_7.Controls.Add(_cboTemplateEstimate_7)
        Me._Frame2_7.Controls.Add(_lbl_81)
        Me._Frame2_7.Controls.Add(_lbl_80)
        Me._Frame2_7.Controls.Add(_lbl_79)
        Me._Frame2_7.Controls.Add(_lbl_78)
        Me._Frame2_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_7.Location = New System.Drawing.Point(8, 184)
        Me._Frame2_7.Name = "_Frame2_7"
        Me._Frame2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_7.Size = New System.Drawing.Size(377, 145)
        Me._Frame2_7.TabIndex = 270
        Me._Frame2_7.TabStop = False
        Me._Frame2_7.Text = "Templates"
        Me._Frame2_7.Visible = False
        Me._cboTemplateInvoice_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateInvoice_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_7.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_7.Name = "_cboTemplateInvoice_7"
        Me._cboTemplateInvoice_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_7.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_7.TabIndex = 274
        Me._cboTemplateInvoice_7.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_7, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_7.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_7.Name = "_cboTemplateSalesReceipt_7"
        Me._cboTemplateSalesReceipt_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_7.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_7.TabIndex = 273
        Me._cboTemplateSalesReceipt_7.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_7, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_7.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_7.Name = "_cboTemplateSalesOrder_7"
        Me._cboTemplateSalesOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_7.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_7.TabIndex = 272
        Me._cboTemplateSalesOrder_7.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_7, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_7.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_7.Name = "_cboTemplateEstimate_7"
        Me._cboTemplateEstimate_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_7.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_7.TabIndex = 271
        Me._cboTemplateEstimate_7.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_7, "This Template will be used on the sales transactions that are created")
        Me._lbl_81.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_81.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_81.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_81.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_81.Location = New System.Drawing.Point(16, 24)
        Me._lbl_81.Name = "_lbl_81"
        Me._lbl_81.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_81.Size = New System.Drawing.Size(49, 17)
        Me._lbl_81.TabIndex = 278
        Me._lbl_81.Text = "Invoice"
        Me._lbl_80.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_80.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_80.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_80.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_80.Location = New System.Drawing.Point(16, 48)
        Me._lbl_80.Name = "_lbl_80"
        Me._lbl_80.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_80.Size = New System.Drawing.Size(49, 17)
        Me._lbl_80.TabIndex = 277
        Me._lbl_80.Text = "Sales Rpt"
        Me._lbl_79.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_79.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_79.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_79.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_79.Location = New System.Drawing.Point(16, 72)
        Me._lbl_79.Name = "_lbl_79"
        Me._lbl_79.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_79.Size = New System.Drawing.Size(49, 17)
        Me._lbl_79.TabIndex = 276
        Me._lbl_79.Text = "Sales Ord"
        Me._lbl_78.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_78.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_78.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_78.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_78.Location = New System.Drawing.Point(16, 96)
        Me._lbl_78.Name = "_lbl_78"
        Me._lbl_78.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_78.Size = New System.Drawing.Size(49, 17)
        Me._lbl_78.TabIndex = 275
        Me._lbl_78.Text = "Estimate"
        Me._Frame3_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_7.Controls.Add(_optStoreSpNumNone_7)
        Me._Frame3_7.Controls.Add(_optStoreSpNumRefNo_7)
        Me._Frame3_7.Controls.Add(_txtStoreSpNumRefNo_7)
        Me._Frame3_7.Controls.Add(_optStoreSpNumCF_7)
        Me._Frame3_7.Controls.Add(_cboCFCustStoreSpNum_7)
        Me._Frame3_7.Controls.Add(_chkCFCustStoreSpNumUpdCust_7)
        Me._Frame3_7.Controls.Add(_lblStoreSpNumMinDigits_7)
        Me._Frame3_7.Controls.Add(_lbl_77)
        Me._Frame3_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_7.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_7.Name = "_Frame3_7"
        Me._Frame3_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_7.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_7.TabIndex = 260
        Me._Frame3_7.TabStop = False
        Me._Frame3_7.Text = "Special Reference Numbering"
        Me.ToolTip1.SetToolTip(Me._Frame3_7, "(Gold Edition or Better)")
        Me._optStoreSpNumNone_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_7.Checked = True
        Me._optStoreSpNumNone_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_7.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_7.Name = "_optStoreSpNumNone_7"
        Me._optStoreSpNumNone_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_7.Size = New System.Drawing.Size(89, 17)
    End Sub
#End Region
End Class
