Partial Friend Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart13()
        _cboStatusAsType3_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType3_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType3_12.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType3_12.Location = New System.Drawing.Point(8, 96)
        _cboStatusAsType3_12.Name = "_cboStatusAsType3_12"
        _cboStatusAsType3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType3_12.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType3_12.TabIndex = 537
        _cboStatusAsType3_12.Tag = "cboStatusAsType3"
        _txtOrderStatusCodesAs4_12.AcceptsReturn = True
        _txtOrderStatusCodesAs4_12.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs4_12.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs4_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs4_12.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs4_12.Location = New System.Drawing.Point(104, 120)
        _txtOrderStatusCodesAs4_12.MaxLength = 0
        _txtOrderStatusCodesAs4_12.Name = "_txtOrderStatusCodesAs4_12"
        _txtOrderStatusCodesAs4_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs4_12.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs4_12.TabIndex = 536
        _txtOrderStatusCodesAs4_12.Tag = "txtOrderStatusCodesAs4"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs4_12, "Separate each value by a comma")
        _cboStatusAsType4_12.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType4_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType4_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType4_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType4_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType4_12.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType4_12.Location = New System.Drawing.Point(8, 120)
        _cboStatusAsType4_12.Name = "_cboStatusAsType4_12"
        _cboStatusAsType4_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType4_12.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType4_12.TabIndex = 535
        _cboStatusAsType4_12.Tag = "cboStatusAsType4"
        _chksStatusDelType2_12.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType2_12.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType2_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType2_12.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType2_12.Location = New System.Drawing.Point(304, 72)
        _chksStatusDelType2_12.Name = "_chksStatusDelType2_12"
        _chksStatusDelType2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType2_12.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType2_12.TabIndex = 534
        _chksStatusDelType2_12.Tag = "chksStatusDelType2"
        _chksStatusDelType2_12.Text = "Check1"
        _chksStatusDelType2_12.UseVisualStyleBackColor = False
        _chksStatusDelType3_12.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType3_12.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType3_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType3_12.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType3_12.Location = New System.Drawing.Point(304, 96)
        _chksStatusDelType3_12.Name = "_chksStatusDelType3_12"
        _chksStatusDelType3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType3_12.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType3_12.TabIndex = 533
        _chksStatusDelType3_12.Tag = "chksStatusDelType3"
        _chksStatusDelType3_12.Text = "Check1"
        _chksStatusDelType3_12.UseVisualStyleBackColor = False
        _chksStatusDelType4_12.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType4_12.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType4_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType4_12.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType4_12.Location = New System.Drawing.Point(304, 120)
        _chksStatusDelType4_12.Name = "_chksStatusDelType4_12"
        _chksStatusDelType4_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType4_12.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType4_12.TabIndex = 532
        _chksStatusDelType4_12.Tag = "chksStatusDelType4"
        _chksStatusDelType4_12.Text = "Check1"
        _chksStatusDelType4_12.UseVisualStyleBackColor = False
        _lbl_139.BackColor = System.Drawing.SystemColors.Control
        _lbl_139.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_139.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_139.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_139.Location = New System.Drawing.Point(104, 16)
        _lbl_139.Name = "_lbl_139"
        _lbl_139.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_139.Size = New System.Drawing.Size(185, 17)
        _lbl_139.TabIndex = 546
        _lbl_139.Text = "Status Codes (separated by commas)"
        _lbl_138.BackColor = System.Drawing.SystemColors.Control
        _lbl_138.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_138.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_138.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_138.Location = New System.Drawing.Point(8, 16)
        _lbl_138.Name = "_lbl_138"
        _lbl_138.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_138.Size = New System.Drawing.Size(81, 17)
        _lbl_138.TabIndex = 545
        _lbl_138.Text = "Transtype"
        _lbl_137.BackColor = System.Drawing.SystemColors.Control
        _lbl_137.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_137.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_137.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_137.Location = New System.Drawing.Point(296, 16)
        _lbl_137.Name = "_lbl_137"
        _lbl_137.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_137.Size = New System.Drawing.Size(41, 25)
        _lbl_137.TabIndex = 544
        _lbl_137.Text = "Delete Previous"
        _Frame1_12.BackColor = System.Drawing.SystemColors.Control
        _Frame1_12.Controls.Add(_cboCFCustOrderID_12)
        _Frame1_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame1_12.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame1_12.Location = New System.Drawing.Point(384, 16)
        _Frame1_12.Name = "_Frame1_12"
        _Frame1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame1_12.Size = New System.Drawing.Size(337, 65)
        _Frame1_12.TabIndex = 529
        _Frame1_12.TabStop = False
        _Frame1_12.Text = "OrderID Custom Field"
        _cboCFCustOrderID_12.BackColor = System.Drawing.SystemColors.Window
        _cboCFCustOrderID_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboCFCustOrderID_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboCFCustOrderID_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboCFCustOrderID_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboCFCustOrderID_12.Location = New System.Drawing.Point(8, 24)
        _cboCFCustOrderID_12.Name = "_cboCFCustOrderID_12"
        _cboCFCustOrderID_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboCFCustOrderID_12.Size = New System.Drawing.Size(153, 22)
        _cboCFCustOrderID_12.TabIndex = 530
        _cboCFCustOrderID_12.Tag = "cboCFCustOrderID"
        _Frame2_12.BackColor = System.Drawing.SystemColors.Control
        _Frame2_12.Controls.Add(_cboTemplateInvoice_12)
        _Frame2_12.Controls.Add(_cboTemplateSalesReceipt_12)
        _Frame2_12.Controls.Add(_cboTemplateSalesOrder_12)
        _Frame2_12.Controls.Add(_cboTemplateEstimate_12)
        _Frame2_12.Controls.Add(_lbl_136)
        _Frame2_12.Controls.Add(_lbl_135)
        _Frame2_12.Controls.Add(_lbl_134)
        _Frame2_12.Controls.Add(_lbl_133)
        _Frame2_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame2_12.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame2_12.Location = New System.Drawing.Point(8, 184)
        _Frame2_12.Name = "_Frame2_12"
        _Frame2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame2_12.Size = New System.Drawing.Size(377, 145)
        _Frame2_12.TabIndex = 520
        _Frame2_12.TabStop = False
        _Frame2_12.Text = "Templates"
        _Frame2_12.Visible = False
        _cboTemplateInvoice_12.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateInvoice_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateInvoice_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateInvoice_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateInvoice_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateInvoice_12.Location = New System.Drawing.Point(88, 24)
        _cboTemplateInvoice_12.Name = "_cboTemplateInvoice_12"
        _cboTemplateInvoice_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateInvoice_12.Size = New System.Drawing.Size(265, 22)
        _cboTemplateInvoice_12.TabIndex = 524
        _cboTemplateInvoice_12.Tag = "cboTemplateInvoice"
        ToolTip1.SetToolTip(_cboTemplateInvoice_12, "This Template will be used on the sales transactions that are created")
        _cboTemplateSalesReceipt_12.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateSalesReceipt_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateSalesReceipt_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateSalesReceipt_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateSalesReceipt_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateSalesReceipt_12.Location = New System.Drawing.Point(88, 48)
        _cboTemplateSalesReceipt_12.Name = "_cboTemplateSalesReceipt_12"
        _cboTemplateSalesReceipt_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateSalesReceipt_12.Size = New System.Drawing.Size(265, 22)
        _cboTemplateSalesReceipt_12.TabIndex = 523
        _cboTemplateSalesReceipt_12.Tag = "cboTemplateSalesReceipt"
        ToolTip1.SetToolTip(_cboTemplateSalesReceipt_12, "This Template will be used on the sales transactions that are created")
        _cboTemplateSalesOrder_12.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateSalesOrder_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateSalesOrder_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateSalesOrder_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateSalesOrder_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateSalesOrder_12.Location = New System.Drawing.Point(88, 72)
        _cboTemplateSalesOrder_12.Name = "_cboTemplateSalesOrder_12"
        _cboTemplateSalesOrder_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateSalesOrder_12.Size = New System.Drawing.Size(265, 22)
        _cboTemplateSalesOrder_12.TabIndex = 522
        _cboTemplateSalesOrder_12.Tag = "cboTemplateSalesOrder"
        ToolTip1.SetToolTip(_cboTemplateSalesOrder_12, "This Template will be used on the sales transactions that are created")
        _cboTemplateEstimate_12.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateEstimate_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateEstimate_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateEstimate_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateEstimate_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateEstimate_12.Location = New System.Drawing.Point(88, 96)
        _cboTemplateEstimate_12.Name = "_cboTemplateEstimate_12"
        _cboTemplateEstimate_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateEstimate_12.Size = New System.Drawing.Size(265, 22)
        _cboTemplateEstimate_12.TabIndex = 521
        _cboTemplateEstimate_12.Tag = "cboTemplateEstimate"
        ToolTip1.SetToolTip(_cboTemplateEstimate_12, "This Template will be used on the sales transactions that are created")
        _lbl_136.BackColor = System.Drawing.SystemColors.Control
        _lbl_136.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_136.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_136.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_136.Location = New System.Drawing.Point(16, 24)
        _lbl_136.Name = "_lbl_136"
        _lbl_136.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_136.Size = New System.Drawing.Size(49, 17)
        _lbl_136.TabIndex = 528
        _lbl_136.Text = "Invoice"
        _lbl_135.BackColor = System.Drawing.SystemColors.Control
        _lbl_135.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_135.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_135.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_135.Location = New System.Drawing.Point(16, 48)
        _lbl_135.Name = "_lbl_135"
        _lbl_135.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_135.Size = New System.Drawing.Size(49, 17)
        _lbl_135.TabIndex = 527
        _lbl_135.Text = "Sales Rpt"
        _lbl_134.BackColor = System.Drawing.SystemColors.Control
        _lbl_134.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_134.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_134.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_134.Location = New System.Drawing.Point(16, 72)
        _lbl_134.Name = "_lbl_134"
        _lbl_134.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_134.Size = New System.Drawing.Size(49, 17)
        _lbl_134.TabIndex = 526
        _lbl_134.Text = "Sales Ord"
        _lbl_133.BackColor = System.Drawing.SystemColors.Control
        _lbl_133.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_133.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_133.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_133.Location = New System.Drawing.Point(16, 96)
        _lbl_133.Name = "_lbl_133"
        _lbl_133.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_133.Size = New System.Drawing.Size(49, 17)
        _lbl_133.TabIndex = 525
        _lbl_133.Text = "Estimate"
        _Frame3_12.BackColor = System.Drawing.SystemColors.Control
        _Frame3_12.Controls.Add(_optStoreSpNumNone_12)
        _Frame3_12.Controls.Add(_optStoreSpNumRefNo_12)
        _Frame3_12.Controls.Add(_txtStoreSpNumRefNo_12)
        _Frame3_12.Controls.Add(_optStoreSpNumCF_12)
        _Frame3_12.Controls.Add(_cboCFCustStoreSpNum_12)
        _Frame3_12.Controls.Add(_chkCFCustStoreSpNumUpdCust_12)
        _Frame3_12.Controls.Add(_lblStoreSpNumMinDigits_12)
        _Frame3_12.Controls.Add(_lbl_132)
        _Frame3_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame3_12.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame3_12.Location = New System.Drawing.Point(384, 80)
        _Frame3_12.Name = "_Frame3_12"
        _Frame3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame3_12.Size = New System.Drawing.Size(337, 105)
        _Frame3_12.TabIndex = 510
        _Frame3_12.TabStop = False
        _Frame3_12.Text = "Special Reference Numbering"
        ToolTip1.SetToolTip(_Frame3_12, "(Gold Edition or Better)")
        _optStoreSpNumNone_12.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumNone_12.Checked = True
        _optStoreSpNumNone_12.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumNone_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumNone_12.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumNone_12.Location = New System.Drawing.Point(8, 16)
        _optStoreSpNumNone_12.Name = "_optStoreSpNumNone_12"
        _optStoreSpNumNone_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumNone_12.Size = New System.Drawing.Size(89, 17)
        _optStoreSpNumNone_12.TabIndex = 517
        _optStoreSpNumNone_12.TabStop = True
        _optStoreSpNumNone_12.Tag = "optStoreSpNumNone"
        _optStoreSpNumNone_12.Text = "None"
        _optStoreSpNumNone_12.UseVisualStyleBackColor = False
        _optStoreSpNumRefNo_12.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumRefNo_12.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumRefNo_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumRefNo_12.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumRefNo_12.Location = New System.Drawing.Point(8, 32)
        _optStoreSpNumRefNo_12.Name = "_optStoreSpNumRefNo_12"
        _optStoreSpNumRefNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumRefNo_12.Size = New System.Drawing.Size(97, 25)
        _optStoreSpNumRefNo_12.TabIndex = 516
        _optStoreSpNumRefNo_12.TabStop = True
        _optStoreSpNumRefNo_12.Tag = "optStoreSpNumRefNo"
        _optStoreSpNumRefNo_12.Text = "Use Reference numbers below"
        _optStoreSpNumRefNo_12.UseVisualStyleBackColor = False
        _optStoreSpNumRefNo_12.Visible = False
        _txtStoreSpNumRefNo_12.AcceptsReturn = True
        _txtStoreSpNumRefNo_12.BackColor = System.Drawing.SystemColors.Window
        _txtStoreSpNumRefNo_12.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtStoreSpNumRefNo_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtStoreSpNumRefNo_12.ForeColor = System.Drawing.SystemColors.WindowText
        _txtStoreSpNumRefNo_12.Location = New System.Drawing.Point(128, 32)
        _txtStoreSpNumRefNo_12.MaxLength = 0
        _txtStoreSpNumRefNo_12.Name = "_txtStoreSpNumRefNo_12"
        _txtStoreSpNumRefNo_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtStoreSpNumRefNo_12.Size = New System.Drawing.Size(89, 20)
        _txtStoreSpNumRefNo_12.TabIndex = 515
        _txtStoreSpNumRefNo_12.Tag = "txtStoreSpNumRefNo"
        _txtStoreSpNumRefNo_12.Visible = False
        _optStoreSpNumCF_12.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumCF_12.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumCF_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumCF_12.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumCF_12.Location = New System.Drawing.Point(8, 56)
        _optStoreSpNumCF_12.Name = "_optStoreSpNumCF_12"
        _optStoreSpNumCF_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumCF_12.Size = New System.Drawing.Size(161, 17)
        _optStoreSpNumCF_12.TabIndex = 514
        _optStoreSpNumCF_12.TabStop = True
        _optStoreSpNumCF_12.Tag = "optStoreSpNumCF"
        _optStoreSpNumCF_12.Text = "Use Custom Field below "
        _optStoreSpNumCF_12.UseVisualStyleBackColor = False
        _cboCFCustStoreSpNum_12.BackColor = System.Drawing.SystemColors.Window
        _cboCFCustStoreSpNum_12.Cursor = System.Windows.Forms.Cursors.Default
        _cboCFCustStoreSpNum_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboCFCustStoreSpNum_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboCFCustStoreSpNum_12.ForeColor = System.Drawing.SystemColors.WindowText
        _cboCFCustStoreSpNum_12.Location = New System.Drawing.Point(8, 72)
        _cboCFCustStoreSpNum_12.Name = "_cboCFCustStoreSpNum_12"
        _cboCFCustStoreSpNum_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboCFCustStoreSpNum_12.Size = New System.Drawing.Size(169, 22)
        _cboCFCustStoreSpNum_12.TabIndex = 513
        _cboCFCustStoreSpNum_12.Tag = "cboCFCustStoreSpNum"
        _chkCFCustStoreSpNumUpdCust_12.BackColor = System.Drawing.SystemColors.Control
        _chkCFCustStoreSpNumUpdCust_12.Checked = True
        _chkCFCustStoreSpNumUpdCust_12.CheckState = System.Windows.Forms.CheckState.Checked
        _chkCFCustStoreSpNumUpdCust_12.Cursor = System.Windows.Forms.Cursors.Default
        _chkCFCustStoreSpNumUpdCust_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chkCFCustStoreSpNumUpdCust_12.ForeColor = System.Drawing.SystemColors.ControlText
        _chkCFCustStoreSpNumUpdCust_12.Location = New System.Drawing.Point(184, 72)
        _chkCFCustStoreSpNumUpdCust_12.Name = "_chkCFCustStoreSpNumUpdCust_12"
        _chkCFCustStoreSpNumUpdCust_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkCFCustStoreSpNumUpdCust_12.Size = New System.Drawing.Size(145, 35)
        _chkCFCustStoreSpNumUpdCust_12.TabIndex = 511
        _chkCFCustStoreSpNumUpdCust_12.Tag = "chkCFCustStoreSpNumUpdCust"
        _chkCFCustStoreSpNumUpdCust_12.Text = "Update Customer for Every Trans"
        _chkCFCustStoreSpNumUpdCust_12.UseVisualStyleBackColor = False
        _lblStoreSpNumMinDigits_12.BackColor = System.Drawing.SystemColors.Control
        _lblStoreSpNumMinDigits_12.Cursor = System.Windows.Forms.Cursors.Default
        _lblStoreSpNumMinDigits_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblStoreSpNumMinDigits_12.ForeColor = System.Drawing.SystemColors.ControlText
        _lblStoreSpNumMinDigits_12.Location = New System.Drawing.Point(256, 40)
        _lblStoreSpNumMinDigits_12.Name = "_lblStoreSpNumMinDigits_12"
        _lblStoreSpNumMinDigits_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblStoreSpNumMinDigits_12.Size = New System.Drawing.Size(31, 17)
        _lblStoreSpNumMinDigits_12.TabIndex = 519
        _lblStoreSpNumMinDigits_12.Tag = "lblStoreSpNumMinDigits"
        _lblStoreSpNumMinDigits_12.Text = "5"
        _lblStoreSpNumMinDigits_12.TextAlign = System.Drawing.ContentAlignment.TopRight
        _lbl_132.BackColor = System.Drawing.SystemColors.Control
        _lbl_132.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_132.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_132.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_132.Location = New System.Drawing.Point(264, 16)
        _lbl_132.Name = "_lbl_132"
        _lbl_132.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_132.Size = New System.Drawing.Size(57, 17)
        _lbl_132.TabIndex = 518
        _lbl_132.Text = "Min Digits"
        _SSTab1_TabPage13.Controls.Add(_fraBase_13)
        _SSTab1_TabPage13.Location = New System.Drawing.Point(4, 22)
        _SSTab1_TabPage13.Name = "_SSTab1_TabPage13"
        _SSTab1_TabPage13.Size = New System.Drawing.Size(809, 455)
        _SSTab1_TabPage13.TabIndex = 13
        _SSTab1_TabPage13.Text = "Tab 13"
        _SSTab1_TabPage13.UseVisualStyleBackColor = True
        _fraBase_13.BackColor = System.Drawing.SystemColors.Control
        _fraBase_13.Controls.Add(_fraOrderStatus_13)
        _fraBase_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraBase_13.ForeColor = System.Drawing.SystemColors.ControlText
        _fraBase_13.Location = New System.Drawing.Point(12, 16)
        _fraBase_13.Name = "_fraBase_13"
        _fraBase_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraBase_13.Size = New System.Drawing.Size(769, 377)
        _fraBase_13.TabIndex = 558
        _fraBase_13.TabStop = False
        _fraOrderStatus_13.BackColor = System.Drawing.SystemColors.Control
        _fraOrderStatus_13.Controls.Add(_Frame10_13)
        _fraOrderStatus_13.Controls.Add(_fraImportAs_13)
        _fraOrderStatus_13.Controls.Add(_Frame1_13)
        _fraOrderStatus_13.Controls.Add(_Frame2_13)
        _fraOrderStatus_13.Controls.Add(_Frame3_13)
        _fraOrderStatus_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraOrderStatus_13.ForeColor = System.Drawing.SystemColors.ControlText
        _fraOrderStatus_13.Location = New System.Drawing.Point(8, 16)
        _fraOrderStatus_13.Name = "_fraOrderStatus_13"
        _fraOrderStatus_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraOrderStatus_13.Size = New System.Drawing.Size(729, 353)
        _fraOrderStatus_13.TabIndex = 559
        _fraOrderStatus_13.TabStop = False
        _fraOrderStatus_13.Text = "Order Status Values"
        _Frame10_13.BackColor = System.Drawing.SystemColors.Control
        _Frame10_13.Controls.Add(_chkStatusIgnoreIfBlank_13)
        _Frame10_13.Controls.Add(_optUseStatus_27)
        _Frame10_13.Controls.Add(_optUseStatus_26)
        _Frame10_13.Controls.Add(_txtOrderStatusCodesAccept_13)
        _Frame10_13.Controls.Add(_txtOrderStatusCodesIgnore_13)
        _Frame10_13.Controls.Add(_txtOrderStatusCodesPending_13)
        _Frame10_13.Controls.Add(_Label60_13)
        _Frame10_13.Controls.Add(_lbl_153)
        _Frame10_13.Controls.Add(_lbl_152)
        _Frame10_13.Controls.Add(_lbl_151)
        _Frame10_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame10_13.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame10_13.Location = New System.Drawing.Point(384, 184)
        _Frame10_13.Name = "_Frame10_13"
        _Frame10_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame10_13.Size = New System.Drawing.Size(337, 145)
        _Frame10_13.TabIndex = 597
        _Frame10_13.TabStop = False
        _Frame10_13.Text = "Status code Ignore/Accept"
        ToolTip1.SetToolTip(_Frame10_13, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
        " Better)")
        _Frame10_13.Visible = False
        _chkStatusIgnoreIfBlank_13.BackColor = System.Drawing.SystemColors.Control
        _chkStatusIgnoreIfBlank_13.Cursor = System.Windows.Forms.Cursors.Default
        _chkStatusIgnoreIfBlank_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chkStatusIgnoreIfBlank_13.ForeColor = System.Drawing.SystemColors.ControlText
        _chkStatusIgnoreIfBlank_13.Location = New System.Drawing.Point(200, 48)
        _chkStatusIgnoreIfBlank_13.Name = "_chkStatusIgnoreIfBlank_13"
        _chkStatusIgnoreIfBlank_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkStatusIgnoreIfBlank_13.Size = New System.Drawing.Size(121, 33)
        _chkStatusIgnoreIfBlank_13.TabIndex = 603
        _chkStatusIgnoreIfBlank_13.Tag = "chkStatusIgnoreIfBlank"
        _chkStatusIgnoreIfBlank_13.Text = "Ignore Transaction if code is blank "
        _chkStatusIgnoreIfBlank_13.UseVisualStyleBackColor = False
        _optUseStatus_27.BackColor = System.Drawing.SystemColors.Control
        _optUseStatus_27.Cursor = System.Windows.Forms.Cursors.Default
        _optUseStatus_27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optUseStatus_27.ForeColor = System.Drawing.SystemColors.ControlText
        _optUseStatus_27.Location = New System.Drawing.Point(200, 32)
        _optUseStatus_27.Name = "_optUseStatus_27"
        _optUseStatus_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optUseStatus_27.Size = New System.Drawing.Size(105, 16)
        _optUseStatus_27.TabIndex = 602
        _optUseStatus_27.TabStop = True
        _optUseStatus_27.Tag = "optUseStatus"
        _optUseStatus_27.Text = "Approval code"
        ToolTip1.SetToolTip(_optUseStatus_27, "Use the ORDER Code")
        _optUseStatus_27.UseVisualStyleBackColor = False
        _optUseStatus_27.Visible = False
        _optUseStatus_26.BackColor = System.Drawing.SystemColors.Control
        _optUseStatus_26.Cursor = System.Windows.Forms.Cursors.Default
        _optUseStatus_26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optUseStatus_26.ForeColor = System.Drawing.SystemColors.ControlText
        _optUseStatus_26.Location = New System.Drawing.Point(200, 16)
        _optUseStatus_26.Name = "_optUseStatus_26"
        _optUseStatus_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optUseStatus_26.Size = New System.Drawing.Size(105, 16)
        _optUseStatus_26.TabIndex = 601
        _optUseStatus_26.TabStop = True
        _optUseStatus_26.Tag = "optUseStatus"
        _optUseStatus_26.Text = "Status Code"
        ToolTip1.SetToolTip(_optUseStatus_26, "Use the STATUS code")
        _optUseStatus_26.UseVisualStyleBackColor = False
        _optUseStatus_26.Visible = False
        _txtOrderStatusCodesAccept_13.AcceptsReturn = True
        _txtOrderStatusCodesAccept_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAccept_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAccept_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAccept_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAccept_13.Location = New System.Drawing.Point(40, 72)
        _txtOrderStatusCodesAccept_13.MaxLength = 0
        _txtOrderStatusCodesAccept_13.Name = "_txtOrderStatusCodesAccept_13"
        _txtOrderStatusCodesAccept_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAccept_13.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesAccept_13.TabIndex = 600
        _txtOrderStatusCodesAccept_13.Tag = "txtOrderStatusCodesAccept"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAccept_13, "Separate each value by a comma")
        _txtOrderStatusCodesIgnore_13.AcceptsReturn = True
        _txtOrderStatusCodesIgnore_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesIgnore_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesIgnore_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesIgnore_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesIgnore_13.Location = New System.Drawing.Point(40, 32)
        _txtOrderStatusCodesIgnore_13.MaxLength = 0
        _txtOrderStatusCodesIgnore_13.Name = "_txtOrderStatusCodesIgnore_13"
        _txtOrderStatusCodesIgnore_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesIgnore_13.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesIgnore_13.TabIndex = 599
        _txtOrderStatusCodesIgnore_13.Tag = "txtOrderStatusCodesIgnore"
        ToolTip1.SetToolTip(_txtOrderStatusCodesIgnore_13, "Separate each value by a comma")
        _txtOrderStatusCodesPending_13.AcceptsReturn = True
        _txtOrderStatusCodesPending_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesPending_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesPending_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesPending_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesPending_13.Location = New System.Drawing.Point(176, 120)
        _txtOrderStatusCodesPending_13.MaxLength = 0
        _txtOrderStatusCodesPending_13.Name = "_txtOrderStatusCodesPending_13"
        _txtOrderStatusCodesPending_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesPending_13.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesPending_13.TabIndex = 598
        _txtOrderStatusCodesPending_13.Tag = "txtOrderStatusCodesPending"
        ToolTip1.SetToolTip(_txtOrderStatusCodesPending_13, "Separate values by commas if found in the status code will mark the transaction as" &
        " pending")
        _Label60_13.BackColor = System.Drawing.SystemColors.Control
        _Label60_13.Cursor = System.Windows.Forms.Cursors.Default
        _Label60_13.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Label60_13.ForeColor = System.Drawing.SystemColors.ControlText
        _Label60_13.Location = New System.Drawing.Point(16, 48)
        _Label60_13.Name = "_Label60_13"
        _Label60_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Label60_13.Size = New System.Drawing.Size(25, 25)
        _Label60_13.TabIndex = 607
        _Label60_13.Text = "OR"
        _lbl_153.BackColor = System.Drawing.SystemColors.Control
        _lbl_153.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_153.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_153.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_153.Location = New System.Drawing.Point(56, 56)
        _lbl_153.Name = "_lbl_153"
        _lbl_153.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_153.Size = New System.Drawing.Size(81, 17)
        _lbl_153.TabIndex = 606
        _lbl_153.Text = "Accept Codes"
        ToolTip1.SetToolTip(_lbl_153, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
        "r.")
        _lbl_152.BackColor = System.Drawing.SystemColors.Control
        _lbl_152.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_152.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_152.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_152.Location = New System.Drawing.Point(56, 16)
        _lbl_152.Name = "_lbl_152"
        _lbl_152.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_152.Size = New System.Drawing.Size(81, 17)
        _lbl_152.TabIndex = 605
        _lbl_152.Text = "Ignore Codes"
        ToolTip1.SetToolTip(_lbl_152, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
        "r.")
        _lbl_151.BackColor = System.Drawing.SystemColors.Control
        _lbl_151.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_151.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_151.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_151.Location = New System.Drawing.Point(24, 120)
        _lbl_151.Name = "_lbl_151"
        _lbl_151.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_151.Size = New System.Drawing.Size(137, 17)
        _lbl_151.TabIndex = 604
        _lbl_151.Text = "Status Values for Pending"
        ToolTip1.SetToolTip(_lbl_151, "These status will override the Pending checkbox and set the transaction Pending (" &
        "if supported)")
        _fraImportAs_13.BackColor = System.Drawing.SystemColors.Control
        _fraImportAs_13.Controls.Add(_txtOrderStatusCodesAs1_13)
        _fraImportAs_13.Controls.Add(_cboStatusAsType1_13)
        _fraImportAs_13.Controls.Add(_txtOrderStatusCodesAs2_13)
        _fraImportAs_13.Controls.Add(_cboStatusAsType2_13)
        _fraImportAs_13.Controls.Add(_chksStatusDelType1_13)
        _fraImportAs_13.Controls.Add(_txtOrderStatusCodesAs3_13)
        _fraImportAs_13.Controls.Add(_cboStatusAsType3_13)
        _fraImportAs_13.Controls.Add(_txtOrderStatusCodesAs4_13)
        _fraImportAs_13.Controls.Add(_cboStatusAsType4_13)
        _fraImportAs_13.Controls.Add(_chksStatusDelType2_13)
        _fraImportAs_13.Controls.Add(_chksStatusDelType3_13)
        _fraImportAs_13.Controls.Add(_chksStatusDelType4_13)
        _fraImportAs_13.Controls.Add(_lbl_150)
        _fraImportAs_13.Controls.Add(_lbl_149)
        _fraImportAs_13.Controls.Add(_lbl_148)
        _fraImportAs_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraImportAs_13.ForeColor = System.Drawing.SystemColors.ControlText
        _fraImportAs_13.Location = New System.Drawing.Point(8, 16)
        _fraImportAs_13.Name = "_fraImportAs_13"
        _fraImportAs_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraImportAs_13.Size = New System.Drawing.Size(377, 169)
        _fraImportAs_13.TabIndex = 581
        _fraImportAs_13.TabStop = False
        _fraImportAs_13.Text = "Import into QBPOS As:"
        ToolTip1.SetToolTip(_fraImportAs_13, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        _txtOrderStatusCodesAs1_13.AcceptsReturn = True
        _txtOrderStatusCodesAs1_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs1_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs1_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs1_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs1_13.Location = New System.Drawing.Point(104, 48)
        _txtOrderStatusCodesAs1_13.MaxLength = 0
        _txtOrderStatusCodesAs1_13.Name = "_txtOrderStatusCodesAs1_13"
        _txtOrderStatusCodesAs1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs1_13.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs1_13.TabIndex = 593
        _txtOrderStatusCodesAs1_13.Tag = "txtOrderStatusCodesAs1"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs1_13, "Separate each value by a comma")
        _cboStatusAsType1_13.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType1_13.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType1_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType1_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType1_13.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType1_13.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType1_13.Location = New System.Drawing.Point(8, 48)
        _cboStatusAsType1_13.Name = "_cboStatusAsType1_13"
        _cboStatusAsType1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType1_13.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType1_13.TabIndex = 592
        _cboStatusAsType1_13.Tag = "cboStatusAsType1"
        _txtOrderStatusCodesAs2_13.AcceptsReturn = True
        _txtOrderStatusCodesAs2_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs2_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs2_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs2_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs2_13.Location = New System.Drawing.Point(104, 72)
        _txtOrderStatusCodesAs2_13.MaxLength = 0
        _txtOrderStatusCodesAs2_13.Name = "_txtOrderStatusCodesAs2_13"
        _txtOrderStatusCodesAs2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs2_13.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs2_13.TabIndex = 591
        _txtOrderStatusCodesAs2_13.Tag = "txtOrderStatusCodesAs2"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs2_13, "Separate each value by a comma")
        _cboStatusAsType2_13.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType2_13.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType2_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType2_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType2_13.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType2_13.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType2_13.Location = New System.Drawing.Point(8, 72)
        _cboStatusAsType2_13.Name = "_cboStatusAsType2_13"
        _cboStatusAsType2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType2_13.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType2_13.TabIndex = 590
        _cboStatusAsType2_13.Tag = "cboStatusAsType2"
        _chksStatusDelType1_13.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType1_13.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType1_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType1_13.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType1_13.Location = New System.Drawing.Point(304, 48)
        _chksStatusDelType1_13.Name = "_chksStatusDelType1_13"
        _chksStatusDelType1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType1_13.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType1_13.TabIndex = 589
        _chksStatusDelType1_13.Tag = "chksStatusDelType1"
        _chksStatusDelType1_13.Text = "Check1"
        _chksStatusDelType1_13.UseVisualStyleBackColor = False
        _txtOrderStatusCodesAs3_13.AcceptsReturn = True
        _txtOrderStatusCodesAs3_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs3_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs3_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs3_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs3_13.Location = New System.Drawing.Point(104, 96)
        _txtOrderStatusCodesAs3_13.MaxLength = 0
        _txtOrderStatusCodesAs3_13.Name = "_txtOrderStatusCodesAs3_13"
        _txtOrderStatusCodesAs3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs3_13.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs3_13.TabIndex = 588
        _txtOrderStatusCodesAs3_13.Tag = "txtOrderStatusCodesAs3"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs3_13, "Separate each value by a comma")
        _cboStatusAsType3_13.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType3_13.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType3_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType3_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType3_13.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType3_13.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType3_13.Location = New System.Drawing.Point(8, 96)
        _cboStatusAsType3_13.Name = "_cboStatusAsType3_13"
        _cboStatusAsType3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType3_13.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType3_13.TabIndex = 587
        _cboStatusAsType3_13.Tag = "cboStatusAsType3"
        _txtOrderStatusCodesAs4_13.AcceptsReturn = True
        _txtOrderStatusCodesAs4_13.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs4_13.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs4_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs4_13.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs4_13.Location = New System.Drawing.Point(104, 120)
        _txtOrderStatusCodesAs4_13.MaxLength = 0
        _txtOrderStatusCodesAs4_13.Name = "_txtOrderStatusCodesAs4_13"
        _txtOrderStatusCodesAs4_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs4_13.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs4_13.TabIndex = 586
        _txtOrderStatusCodesAs4_13.Tag = "txtOrderStatusCodesAs4"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs4_13, "Separate each value by a comma")
        _cboStatusAsType4_13.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType4_13.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType4_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType4_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType4_13.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType4_13.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType4_13.Location = New System.Drawing.Point(8, 120)
        _cboStatusAsType4_13.Name = "_cboStatusAsType4_13"
        _cboStatusAsType4_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType4_13.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType4_13.TabIndex = 585
        _cboStatusAsType4_13.Tag = "cboStatusAsType4"
        _chksStatusDelType2_13.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType2_13.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType2_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType2_13.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType2_13.Location = New System.Drawing.Point(304, 72)
        _chksStatusDelType2_13.Name = "_chksStatusDelType2_13"
        _chksStatusDelType2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType2_13.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType2_13.TabIndex = 584
        _chksStatusDelType2_13.Tag = "chksStatusDelType2"
        _chksStatusDelType2_13.Text = "Check1"
        _chksStatusDelType2_13.UseVisualStyleBackColor = False
        _chksStatusDelType3_13.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType3_13.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType3_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType3_13.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType3_13.Location = New System.Drawing.Point(304, 96)
        _chksStatusDelType3_13.Name = "_chksStatusDelType3_13"
        _chksStatusDelType3_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType3_13.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType3_13.TabIndex = 583
        _chksStatusDelType3_13.Tag = "chksStatusDelType3"
        _chksStatusDelType3_13.Text = "Check1"
        _chksStatusDelType3_13.UseVisualStyleBackColor = False
        _chksStatusDelType4_13.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType4_13.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType4_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType4_13.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType4_13.Location = New System.Drawing.Point(304, 120)
        _chksStatusDelType4_13.Name = "_chksStatusDelType4_13"
        _chksStatusDelType4_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType4_13.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType4_13.TabIndex = 582
        _chksStatusDelType4_13.Tag = "chksStatusDelType4"
        _chksStatusDelType4_13.Text = "Check1"
        _chksStatusDelType4_13.UseVisualStyleBackColor = False
        _lbl_150.BackColor = System.Drawing.SystemColors.Control
        _lbl_150.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_150.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_150.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_150.Location = New System.Drawing.Point(104, 16)
        _lbl_150.Name = "_lbl_150"
        _lbl_150.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_150.Size = New System.Drawing.Size(185, 17)
        _lbl_150.TabIndex = 596
        _lbl_150.Text = "Status Codes (separated by commas)"
        _lbl_149.BackColor = System.Drawing.SystemColors.Control
        _lbl_149.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_149.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_149.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_149.Location = New System.Drawing.Point(8, 16)
        _lbl_149.Name = "_lbl_149"
        _lbl_149.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_149.Size = New System.Drawing.Size(81, 17)
        _lbl_149.TabIndex = 595
        _lbl_149.Text = "Transtype"
        _lbl_148.BackColor = System.Drawing.SystemColors.Control
        _lbl_148.Cursor = System.Windows.Forms.Cursors.Default

    End Sub
#End Region
End Class
