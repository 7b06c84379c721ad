Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart14()
        Me._lbl_148.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_148.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_148.Location = New System.Drawing.Point(296, 16)
        Me._lbl_148.Name = "_lbl_148"
        Me._lbl_148.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_148.Size = New System.Drawing.Size(41, 25)
        Me._lbl_148.TabIndex = 594
        Me._lbl_148.Text = "Delete Previous"
        Me._Frame1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_13.Controls.Add(_cboCFCustOrderID_13)
        Me._Frame1_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_13.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_13.Name = "_Frame1_13"
        Me._Frame1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_13.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_13.TabIndex = 579
        Me._Frame1_13.TabStop = False
        Me._Frame1_13.Text = "OrderID Custom Field"
        Me._cboCFCustOrderID_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustOrderID_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_13.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_13.Name = "_cboCFCustOrderID_13"
        Me._cboCFCustOrderID_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_13.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_13.TabIndex = 580
        Me._cboCFCustOrderID_13.Tag = "cboCFCustOrderID"
        Me._Frame2_13.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_13.Controls.Add(_cboTemplateInvoice_13)
        Me._Frame2_13.Controls.Add(_cboTemplateSalesReceipt_13)
        Me._Frame2_13.Controls.Add(_cboTemplateSalesOrder_13)
        Me._Frame2_13.Controls.Add(_cboTemplateEstimate_13)
        Me._Frame2_13.Controls.Add(_lbl_147)
        Me._Frame2_13.Controls.Add(_lbl_146)
        Me._Frame2_13.Controls.Add(_lbl_145)
        Me._Frame2_13.Controls.Add(_lbl_144)
        Me._Frame2_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_13.Location = New System.Drawing.Point(8, 184)
        Me._Frame2_13.Name = "_Frame2_13"
        Me._Frame2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_13.Size = New System.Drawing.Size(377, 145)
        Me._Frame2_13.TabIndex = 570
        Me._Frame2_13.TabStop = False
        Me._Frame2_13.Text = "Templates"
        Me._Frame2_13.Visible = False
        Me._cboTemplateInvoice_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateInvoice_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_13.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_13.Name = "_cboTemplateInvoice_13"
        Me._cboTemplateInvoice_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_13.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_13.TabIndex = 574
        Me._cboTemplateInvoice_13.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_13, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_13.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_13.Name = "_cboTemplateSalesReceipt_13"
        Me._cboTemplateSalesReceipt_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_13.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_13.TabIndex = 573
        Me._cboTemplateSalesReceipt_13.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_13, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_13.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_13.Name = "_cboTemplateSalesOrder_13"
        Me._cboTemplateSalesOrder_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_13.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_13.TabIndex = 572
        Me._cboTemplateSalesOrder_13.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_13, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_13.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_13.Name = "_cboTemplateEstimate_13"
        Me._cboTemplateEstimate_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_13.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_13.TabIndex = 571
        Me._cboTemplateEstimate_13.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_13, "This Template will be used on the sales transactions that are created")
        Me._lbl_147.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_147.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_147.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_147.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_147.Location = New System.Drawing.Point(16, 24)
        Me._lbl_147.Name = "_lbl_147"
        Me._lbl_147.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_147.Size = New System.Drawing.Size(49, 17)
        Me._lbl_147.TabIndex = 578
        Me._lbl_147.Text = "Invoice"
        Me._lbl_146.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_146.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_146.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_146.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_146.Location = New System.Drawing.Point(16, 48)
        Me._lbl_146.Name = "_lbl_146"
        Me._lbl_146.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_146.Size = New System.Drawing.Size(49, 17)
        Me._lbl_146.TabIndex = 577
        Me._lbl_146.Text = "Sales Rpt"
        Me._lbl_145.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_145.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_145.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_145.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_145.Location = New System.Drawing.Point(16, 72)
        Me._lbl_145.Name = "_lbl_145"
        Me._lbl_145.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_145.Size = New System.Drawing.Size(49, 17)
        Me._lbl_145.TabIndex = 576
        Me._lbl_145.Text = "Sales Ord"
        Me._lbl_144.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_144.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_144.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_144.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_144.Location = New System.Drawing.Point(16, 96)
        Me._lbl_144.Name = "_lbl_144"
        Me._lbl_144.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_144.Size = New System.Drawing.Size(49, 17)
        Me._lbl_144.TabIndex = 575
        Me._lbl_144.Text = "Estimate"
        Me._Frame3_13.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_13.Controls.Add(_optStoreSpNumNone_13)
        Me._Frame3_13.Controls.Add(_optStoreSpNumRefNo_13)
        Me._Frame3_13.Controls.Add(_txtStoreSpNumRefNo_13)
        Me._Frame3_13.Controls.Add(_optStoreSpNumCF_13)
        Me._Frame3_13.Controls.Add(_cboCFCustStoreSpNum_13)
        Me._Frame3_13.Controls.Add(_chkCFCustStoreSpNumUpdCust_13)
        Me._Frame3_13.Controls.Add(_lblStoreSpNumMinDigits_13)
        Me._Frame3_13.Controls.Add(_lbl_143)
        Me._Frame3_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_13.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_13.Name = "_Frame3_13"
        Me._Frame3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_13.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_13.TabIndex = 560
        Me._Frame3_13.TabStop = False
        Me._Frame3_13.Text = "Special Reference Numbering"
        Me._optStoreSpNumNone_13.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_13.Checked = True
        Me._optStoreSpNumNone_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_13.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_13.Name = "_optStoreSpNumNone_13"
        Me._optStoreSpNumNone_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_13.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_13.TabIndex = 567
        Me._optStoreSpNumNone_13.TabStop = True
        Me._optStoreSpNumNone_13.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_13.Text = "None"
        Me._optStoreSpNumNone_13.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_13.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_13.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_13.Name = "_optStoreSpNumRefNo_13"
        Me._optStoreSpNumRefNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_13.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_13.TabIndex = 566
        Me._optStoreSpNumRefNo_13.TabStop = True
        Me._optStoreSpNumRefNo_13.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_13.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_13.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_13.Visible = False
        Me._txtStoreSpNumRefNo_13.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_13.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_13.MaxLength = 0
        Me._txtStoreSpNumRefNo_13.Name = "_txtStoreSpNumRefNo_13"
        Me._txtStoreSpNumRefNo_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_13.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_13.TabIndex = 565
        Me._txtStoreSpNumRefNo_13.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_13.Visible = False
        Me._optStoreSpNumCF_13.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_13.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_13.Name = "_optStoreSpNumCF_13"
        Me._optStoreSpNumCF_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_13.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_13.TabIndex = 564
        Me._optStoreSpNumCF_13.TabStop = True
        Me._optStoreSpNumCF_13.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_13.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_13.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_13.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_13.Name = "_cboCFCustStoreSpNum_13"
        Me._cboCFCustStoreSpNum_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_13.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_13.TabIndex = 563
        Me._cboCFCustStoreSpNum_13.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_13.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_13.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_13.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_13.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_13.Name = "_chkCFCustStoreSpNumUpdCust_13"
        Me._chkCFCustStoreSpNumUpdCust_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_13.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_13.TabIndex = 561
        Me._chkCFCustStoreSpNumUpdCust_13.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_13.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_13.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_13.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_13.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_13.Name = "_lblStoreSpNumMinDigits_13"
        Me._lblStoreSpNumMinDigits_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_13.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_13.TabIndex = 569
        Me._lblStoreSpNumMinDigits_13.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_13.Text = "5"
        Me._lblStoreSpNumMinDigits_13.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_143.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_143.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_143.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_143.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_143.Location = New System.Drawing.Point(264, 16)
        Me._lbl_143.Name = "_lbl_143"
        Me._lbl_143.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_143.Size = New System.Drawing.Size(57, 17)
        Me._lbl_143.TabIndex = 568
        Me._lbl_143.Text = "Min Digits"
        Me._SSTab1_TabPage14.Controls.Add(_fraBase_14)
        Me._SSTab1_TabPage14.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage14.Name = "_SSTab1_TabPage14"
        Me._SSTab1_TabPage14.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage14.TabIndex = 14
        Me._SSTab1_TabPage14.Text = "Tab 14"
        Me._SSTab1_TabPage14.UseVisualStyleBackColor = True
        Me._fraBase_14.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_14.Controls.Add(_fraOrderStatus_14)
        Me._fraBase_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_14.Location = New System.Drawing.Point(15, 16)
        Me._fraBase_14.Name = "_fraBase_14"
        Me._fraBase_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_14.Size = New System.Drawing.Size(769, 377)
        Me._fraBase_14.TabIndex = 608
        Me._fraBase_14.TabStop = False
        Me._fraOrderStatus_14.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_14.Controls.Add(_Frame10_14)
        Me._fraOrderStatus_14.Controls.Add(_fraImportAs_14)
        Me._fraOrderStatus_14.Controls.Add(_Frame1_14)
        Me._fraOrderStatus_14.Controls.Add(_Frame2_14)
        Me._fraOrderStatus_14.Controls.Add(_Frame3_14)
        Me._fraOrderStatus_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_14.Location = New System.Drawing.Point(8, 16)
        Me._fraOrderStatus_14.Name = "_fraOrderStatus_14"
        Me._fraOrderStatus_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_14.Size = New System.Drawing.Size(729, 353)
        Me._fraOrderStatus_14.TabIndex = 609
        Me._fraOrderStatus_14.TabStop = False
        Me._fraOrderStatus_14.Text = "Order Status Values"
        Me._Frame10_14.BackColor = System.Drawing.SystemColors.Control
        Me._Frame10_14.Controls.Add(_chkStatusIgnoreIfBlank_14)
        Me._Frame10_14.Controls.Add(_optUseStatus_29)
        Me._Frame10_14.Controls.Add(_optUseStatus_28)
        Me._Frame10_14.Controls.Add(_txtOrderStatusCodesAccept_14)
        Me._Frame10_14.Controls.Add(_txtOrderStatusCodesIgnore_14)
        Me._Frame10_14.Controls.Add(_txtOrderStatusCodesPending_14)
        Me._Frame10_14.Controls.Add(_Label60_14)
        Me._Frame10_14.Controls.Add(_lbl_164)
        Me._Frame10_14.Controls.Add(_lbl_163)
        Me._Frame10_14.Controls.Add(_lbl_162)
        Me._Frame10_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame10_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_14.Location = New System.Drawing.Point(384, 184)
        Me._Frame10_14.Name = "_Frame10_14"
        Me._Frame10_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_14.Size = New System.Drawing.Size(337, 145)
        Me._Frame10_14.TabIndex = 647
        Me._Frame10_14.TabStop = False
        Me._Frame10_14.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_14, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
        " Better)")
        Me._Frame10_14.Visible = False
        Me._chkStatusIgnoreIfBlank_14.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_14.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_14.Name = "_chkStatusIgnoreIfBlank_14"
        Me._chkStatusIgnoreIfBlank_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_14.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_14.TabIndex = 653
        Me._chkStatusIgnoreIfBlank_14.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_14.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_14.UseVisualStyleBackColor = False
        Me._optUseStatus_29.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_29.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_29.Name = "_optUseStatus_29"
        Me._optUseStatus_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_29.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_29.TabIndex = 652
        Me._optUseStatus_29.TabStop = True
        Me._optUseStatus_29.Tag = "optUseStatus"
        Me._optUseStatus_29.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_29, "Use the ORDER Code")
        Me._optUseStatus_29.UseVisualStyleBackColor = False
        Me._optUseStatus_29.Visible = False
        Me._optUseStatus_28.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_28.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_28.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_28.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_28.Name = "_optUseStatus_28"
        Me._optUseStatus_28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_28.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_28.TabIndex = 651
        Me._optUseStatus_28.TabStop = True
        Me._optUseStatus_28.Tag = "optUseStatus"
        Me._optUseStatus_28.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_28, "Use the STATUS code")
        Me._optUseStatus_28.UseVisualStyleBackColor = False
        Me._optUseStatus_28.Visible = False
        Me._txtOrderStatusCodesAccept_14.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_14.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_14.MaxLength = 0
        Me._txtOrderStatusCodesAccept_14.Name = "_txtOrderStatusCodesAccept_14"
        Me._txtOrderStatusCodesAccept_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_14.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_14.TabIndex = 650
        Me._txtOrderStatusCodesAccept_14.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_14, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_14.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_14.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_14.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_14.Name = "_txtOrderStatusCodesIgnore_14"
        Me._txtOrderStatusCodesIgnore_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_14.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_14.TabIndex = 649
        Me._txtOrderStatusCodesIgnore_14.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_14, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_14.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_14.Location = New System.Drawing.Point(176, 120)
        Me._txtOrderStatusCodesPending_14.MaxLength = 0
        Me._txtOrderStatusCodesPending_14.Name = "_txtOrderStatusCodesPending_14"
        Me._txtOrderStatusCodesPending_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_14.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesPending_14.TabIndex = 648
        Me._txtOrderStatusCodesPending_14.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_14, "Separate values by commas if found in the status code will mark the transaction a" &
        "s pending")
        Me._Label60_14.BackColor = System.Drawing.SystemColors.Control
        Me._Label60_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label60_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label60_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label60_14.Location = New System.Drawing.Point(16, 48)
        Me._Label60_14.Name = "_Label60_14"
        Me._Label60_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label60_14.Size = New System.Drawing.Size(25, 25)
        Me._Label60_14.TabIndex = 657
        Me._Label60_14.Text = "OR"
        Me._lbl_164.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_164.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_164.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_164.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_164.Location = New System.Drawing.Point(56, 56)
        Me._lbl_164.Name = "_lbl_164"
        Me._lbl_164.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_164.Size = New System.Drawing.Size(81, 17)
        Me._lbl_164.TabIndex = 656
        Me._lbl_164.Text = "Accept Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_164, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
        "r.")
        Me._lbl_163.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_163.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_163.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_163.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_163.Location = New System.Drawing.Point(56, 16)
        Me._lbl_163.Name = "_lbl_163"
        Me._lbl_163.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_163.Size = New System.Drawing.Size(81, 17)
        Me._lbl_163.TabIndex = 655
        Me._lbl_163.Text = "Ignore Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_163, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
        "r.")
        Me._lbl_162.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_162.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_162.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_162.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_162.Location = New System.Drawing.Point(24, 120)
        Me._lbl_162.Name = "_lbl_162"
        Me._lbl_162.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_162.Size = New System.Drawing.Size(137, 17)
        Me._lbl_162.TabIndex = 654
        Me._lbl_162.Text = "Status Values for Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_162, "These status will override the Pending checkbox and set the transaction Pending (" &
        "if supported)")
        Me._fraImportAs_14.BackColor = System.Drawing.SystemColors.Control
        Me._fraImportAs_14.Controls.Add(_txtOrderStatusCodesAs1_14)
        Me._fraImportAs_14.Controls.Add(_cboStatusAsType1_14)
        Me._fraImportAs_14.Controls.Add(_txtOrderStatusCodesAs2_14)
        Me._fraImportAs_14.Controls.Add(_cboStatusAsType2_14)
        Me._fraImportAs_14.Controls.Add(_chksStatusDelType1_14)
        Me._fraImportAs_14.Controls.Add(_txtOrderStatusCodesAs3_14)
        Me._fraImportAs_14.Controls.Add(_cboStatusAsType3_14)
        Me._fraImportAs_14.Controls.Add(_txtOrderStatusCodesAs4_14)
        Me._fraImportAs_14.Controls.Add(_cboStatusAsType4_14)
        Me._fraImportAs_14.Controls.Add(_chksStatusDelType2_14)
        Me._fraImportAs_14.Controls.Add(_chksStatusDelType3_14)
        Me._fraImportAs_14.Controls.Add(_chksStatusDelType4_14)
        Me._fraImportAs_14.Controls.Add(_lbl_161)
        Me._fraImportAs_14.Controls.Add(_lbl_160)
        Me._fraImportAs_14.Controls.Add(_lbl_159)
        Me._fraImportAs_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraImportAs_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraImportAs_14.Location = New System.Drawing.Point(8, 16)
        Me._fraImportAs_14.Name = "_fraImportAs_14"
        Me._fraImportAs_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraImportAs_14.Size = New System.Drawing.Size(377, 169)
        Me._fraImportAs_14.TabIndex = 631
        Me._fraImportAs_14.TabStop = False
        Me._fraImportAs_14.Text = "Import into QBPOS As:"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_14, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        Me._txtOrderStatusCodesAs1_14.AcceptsReturn = True
        Me._txtOrderStatusCodesAs1_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_14.Location = New System.Drawing.Point(104, 48)
        Me._txtOrderStatusCodesAs1_14.MaxLength = 0
        Me._txtOrderStatusCodesAs1_14.Name = "_txtOrderStatusCodesAs1_14"
        Me._txtOrderStatusCodesAs1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_14.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_14.TabIndex = 643
        Me._txtOrderStatusCodesAs1_14.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_14, "Separate each value by a comma")
        Me._cboStatusAsType1_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType1_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_14.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType1_14.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_14.Name = "_cboStatusAsType1_14"
        Me._cboStatusAsType1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_14.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType1_14.TabIndex = 642
        Me._cboStatusAsType1_14.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_14.AcceptsReturn = True
        Me._txtOrderStatusCodesAs2_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs2_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_14.Location = New System.Drawing.Point(104, 72)
        Me._txtOrderStatusCodesAs2_14.MaxLength = 0
        Me._txtOrderStatusCodesAs2_14.Name = "_txtOrderStatusCodesAs2_14"
        Me._txtOrderStatusCodesAs2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_14.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_14.TabIndex = 641
        Me._txtOrderStatusCodesAs2_14.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_14, "Separate each value by a comma")
        Me._cboStatusAsType2_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType2_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_14.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType2_14.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_14.Name = "_cboStatusAsType2_14"
        Me._cboStatusAsType2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_14.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType2_14.TabIndex = 640
        Me._cboStatusAsType2_14.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_14.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_14.Location = New System.Drawing.Point(304, 48)
        Me._chksStatusDelType1_14.Name = "_chksStatusDelType1_14"
        Me._chksStatusDelType1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_14.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_14.TabIndex = 639
        Me._chksStatusDelType1_14.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_14.Text = "Check1"
        Me._chksStatusDelType1_14.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAs3_14.AcceptsReturn = True
        Me._txtOrderStatusCodesAs3_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs3_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_14.Location = New System.Drawing.Point(104, 96)
        Me._txtOrderStatusCodesAs3_14.MaxLength = 0
        Me._txtOrderStatusCodesAs3_14.Name = "_txtOrderStatusCodesAs3_14"
        Me._txtOrderStatusCodesAs3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs3_14.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs3_14.TabIndex = 638
        Me._txtOrderStatusCodesAs3_14.Tag = "txtOrderStatusCodesAs3"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_14, "Separate each value by a comma")
        Me._cboStatusAsType3_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType3_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType3_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType3_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType3_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType3_14.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType3_14.Location = New System.Drawing.Point(8, 96)
        Me._cboStatusAsType3_14.Name = "_cboStatusAsType3_14"
        Me._cboStatusAsType3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType3_14.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType3_14.TabIndex = 637
        Me._cboStatusAsType3_14.Tag = "cboStatusAsType3"
        Me._txtOrderStatusCodesAs4_14.AcceptsReturn = True
        Me._txtOrderStatusCodesAs4_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs4_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs4_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs4_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs4_14.Location = New System.Drawing.Point(104, 120)
        Me._txtOrderStatusCodesAs4_14.MaxLength = 0
        Me._txtOrderStatusCodesAs4_14.Name = "_txtOrderStatusCodesAs4_14"
        Me._txtOrderStatusCodesAs4_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs4_14.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs4_14.TabIndex = 636
        Me._txtOrderStatusCodesAs4_14.Tag = "txtOrderStatusCodesAs4"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_14, "Separate each value by a comma")
        Me._cboStatusAsType4_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType4_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType4_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType4_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType4_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType4_14.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType4_14.Location = New System.Drawing.Point(8, 120)
        Me._cboStatusAsType4_14.Name = "_cboStatusAsType4_14"
        Me._cboStatusAsType4_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType4_14.Size = New System.Drawing.Size(89, 22)
        Me._cboStatusAsType4_14.TabIndex = 635
        Me._cboStatusAsType4_14.Tag = "cboStatusAsType4"
        Me._chksStatusDelType2_14.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType2_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType2_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType2_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType2_14.Location = New System.Drawing.Point(304, 72)
        Me._chksStatusDelType2_14.Name = "_chksStatusDelType2_14"
        Me._chksStatusDelType2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType2_14.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType2_14.TabIndex = 634
        Me._chksStatusDelType2_14.Tag = "chksStatusDelType2"
        Me._chksStatusDelType2_14.Text = "Check1"
        Me._chksStatusDelType2_14.UseVisualStyleBackColor = False
        Me._chksStatusDelType3_14.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType3_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType3_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType3_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType3_14.Location = New System.Drawing.Point(304, 96)
        Me._chksStatusDelType3_14.Name = "_chksStatusDelType3_14"
        Me._chksStatusDelType3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType3_14.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType3_14.TabIndex = 633
        Me._chksStatusDelType3_14.Tag = "chksStatusDelType3"
        Me._chksStatusDelType3_14.Text = "Check1"
        Me._chksStatusDelType3_14.UseVisualStyleBackColor = False
        Me._chksStatusDelType4_14.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType4_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType4_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType4_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType4_14.Location = New System.Drawing.Point(304, 120)
        Me._chksStatusDelType4_14.Name = "_chksStatusDelType4_14"
        Me._chksStatusDelType4_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType4_14.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType4_14.TabIndex = 632
        Me._chksStatusDelType4_14.Tag = "chksStatusDelType4"
        Me._chksStatusDelType4_14.Text = "Check1"
        Me._chksStatusDelType4_14.UseVisualStyleBackColor = False
        Me._lbl_161.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_161.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_161.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_161.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_161.Location = New System.Drawing.Point(104, 16)
        Me._lbl_161.Name = "_lbl_161"
        Me._lbl_161.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_161.Size = New System.Drawing.Size(185, 17)
        Me._lbl_161.TabIndex = 646
        Me._lbl_161.Text = "Status Codes (separated by commas)"
        Me._lbl_160.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_160.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_160.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_160.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_160.Location = New System.Drawing.Point(8, 16)
        Me._lbl_160.Name = "_lbl_160"
        Me._lbl_160.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_160.Size = New System.Drawing.Size(81, 17)
        Me._lbl_160.TabIndex = 645
        Me._lbl_160.Text = "Transtype"
        Me._lbl_159.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_159.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_159.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_159.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_159.Location = New System.Drawing.Point(296, 16)
        Me._lbl_159.Name = "_lbl_159"
        Me._lbl_159.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_159.Size = New System.Drawing.Size(41, 25)
        Me._lbl_159.TabIndex = 644
        Me._lbl_159.Text = "Delete Previous"
        Me._Frame1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_14.Controls.Add(_cboCFCustOrderID_14)
        Me._Frame1_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_14.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_14.Name = "_Frame1_14"
        Me._Frame1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_14.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_14.TabIndex = 629
        Me._Frame1_14.TabStop = False
        Me._Frame1_14.Text = "OrderID Custom Field"
        Me._cboCFCustOrderID_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustOrderID_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_14.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_14.Name = "_cboCFCustOrderID_14"
        Me._cboCFCustOrderID_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_14.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_14.TabIndex = 630
        Me._cboCFCustOrderID_14.Tag = "cboCFCustOrderID"
        Me._Frame2_14.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_14.Controls.Add(_cboTemplateInvoice_14)
        Me._Frame2_14.Controls.Add(_cboTemplateSalesReceipt_14)
        Me._Frame2_14.Controls.Add(_cboTemplateSalesOrder_14)
        Me._Frame2_14.Controls.Add(_cboTemplateEstimate_14)
        Me._Frame2_14.Controls.Add(_lbl_158)
        Me._Frame2_14.Controls.Add(_lbl_157)
        Me._Frame2_14.Controls.Add(_lbl_156)
        Me._Frame2_14.Controls.Add(_lbl_155)
        Me._Frame2_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_14.Location = New System.Drawing.Point(8, 184)
        Me._Frame2_14.Name = "_Frame2_14"
        Me._Frame2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_14.Size = New System.Drawing.Size(377, 145)
        Me._Frame2_14.TabIndex = 620
        Me._Frame2_14.TabStop = False
        Me._Frame2_14.Text = "Templates"
        Me._Frame2_14.Visible = False
        Me._cboTemplateInvoice_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateInvoice_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_14.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_14.Name = "_cboTemplateInvoice_14"
        Me._cboTemplateInvoice_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_14.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_14.TabIndex = 624
        Me._cboTemplateInvoice_14.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_14, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_14.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_14.Name = "_cboTemplateSalesReceipt_14"
        Me._cboTemplateSalesReceipt_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_14.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_14.TabIndex = 623
        Me._cboTemplateSalesReceipt_14.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_14, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_14.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_14.Name = "_cboTemplateSalesOrder_14"
        Me._cboTemplateSalesOrder_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_14.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_14.TabIndex = 622
        Me._cboTemplateSalesOrder_14.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_14, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    End Sub
#End Region
End Class
