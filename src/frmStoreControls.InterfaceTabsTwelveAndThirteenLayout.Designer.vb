Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
		_fraImportAs_11.Location = New System.Drawing.Point(8, 16)
		_fraImportAs_11.Name = "_fraImportAs_11"
		_fraImportAs_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraImportAs_11.Size = New System.Drawing.Size(377, 169)
		_fraImportAs_11.TabIndex = 481
		_fraImportAs_11.TabStop = False
		_fraImportAs_11.Text = "Import into QBPOS As:"
		ToolTip1.SetToolTip(_fraImportAs_11, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		_txtOrderStatusCodesAs1_11.AcceptsReturn = True
		_txtOrderStatusCodesAs1_11.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs1_11.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs1_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs1_11.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs1_11.Location = New System.Drawing.Point(104, 48)
		_txtOrderStatusCodesAs1_11.MaxLength = 0
		_txtOrderStatusCodesAs1_11.Name = "_txtOrderStatusCodesAs1_11"
		_txtOrderStatusCodesAs1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs1_11.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs1_11.TabIndex = 493
		_txtOrderStatusCodesAs1_11.Tag = "txtOrderStatusCodesAs1"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs1_11, "Separate each value by a comma")
		_cboStatusAsType1_11.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType1_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType1_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType1_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType1_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType1_11.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType1_11.Location = New System.Drawing.Point(8, 48)
		_cboStatusAsType1_11.Name = "_cboStatusAsType1_11"
		_cboStatusAsType1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType1_11.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType1_11.TabIndex = 492
		_cboStatusAsType1_11.Tag = "cboStatusAsType1"
		_txtOrderStatusCodesAs2_11.AcceptsReturn = True
		_txtOrderStatusCodesAs2_11.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs2_11.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs2_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs2_11.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs2_11.Location = New System.Drawing.Point(104, 72)
		_txtOrderStatusCodesAs2_11.MaxLength = 0
		_txtOrderStatusCodesAs2_11.Name = "_txtOrderStatusCodesAs2_11"
		_txtOrderStatusCodesAs2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs2_11.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs2_11.TabIndex = 491
		_txtOrderStatusCodesAs2_11.Tag = "txtOrderStatusCodesAs2"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs2_11, "Separate each value by a comma")
		_cboStatusAsType2_11.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType2_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType2_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType2_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType2_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType2_11.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType2_11.Location = New System.Drawing.Point(8, 72)
		_cboStatusAsType2_11.Name = "_cboStatusAsType2_11"
		_cboStatusAsType2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType2_11.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType2_11.TabIndex = 490
		_cboStatusAsType2_11.Tag = "cboStatusAsType2"
		_chksStatusDelType1_11.BackColor = System.Drawing.SystemColors.Control
		_chksStatusDelType1_11.Cursor = System.Windows.Forms.Cursors.Default
		_chksStatusDelType1_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chksStatusDelType1_11.ForeColor = System.Drawing.SystemColors.ControlText
		_chksStatusDelType1_11.Location = New System.Drawing.Point(304, 48)
		_chksStatusDelType1_11.Name = "_chksStatusDelType1_11"
		_chksStatusDelType1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chksStatusDelType1_11.Size = New System.Drawing.Size(17, 17)
		_chksStatusDelType1_11.TabIndex = 489
		_chksStatusDelType1_11.Tag = "chksStatusDelType1"
		_chksStatusDelType1_11.Text = "Check1"
		_chksStatusDelType1_11.UseVisualStyleBackColor = False
		_txtOrderStatusCodesAs3_11.AcceptsReturn = True
		_txtOrderStatusCodesAs3_11.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs3_11.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs3_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs3_11.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs3_11.Location = New System.Drawing.Point(104, 96)
		_txtOrderStatusCodesAs3_11.MaxLength = 0
		_txtOrderStatusCodesAs3_11.Name = "_txtOrderStatusCodesAs3_11"
		_txtOrderStatusCodesAs3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs3_11.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs3_11.TabIndex = 488
		_txtOrderStatusCodesAs3_11.Tag = "txtOrderStatusCodesAs3"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs3_11, "Separate each value by a comma")
		_cboStatusAsType3_11.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType3_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType3_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType3_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType3_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType3_11.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType3_11.Location = New System.Drawing.Point(8, 96)
		_cboStatusAsType3_11.Name = "_cboStatusAsType3_11"
		_cboStatusAsType3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType3_11.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType3_11.TabIndex = 487
		_cboStatusAsType3_11.Tag = "cboStatusAsType3"
		_txtOrderStatusCodesAs4_11.AcceptsReturn = True
		_txtOrderStatusCodesAs4_11.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs4_11.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs4_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs4_11.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs4_11.Location = New System.Drawing.Point(104, 120)
		_txtOrderStatusCodesAs4_11.MaxLength = 0
		_txtOrderStatusCodesAs4_11.Name = "_txtOrderStatusCodesAs4_11"
		_txtOrderStatusCodesAs4_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs4_11.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs4_11.TabIndex = 486
		_txtOrderStatusCodesAs4_11.Tag = "txtOrderStatusCodesAs4"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs4_11, "Separate each value by a comma")
		_cboStatusAsType4_11.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType4_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType4_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType4_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType4_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType4_11.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType4_11.Location = New System.Drawing.Point(8, 120)
		_cboStatusAsType4_11.Name = "_cboStatusAsType4_11"
		_cboStatusAsType4_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType4_11.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType4_11.TabIndex = 485
		_cboStatusAsType4_11.Tag = "cboStatusAsType4"
		_chksStatusDelType2_11.BackColor = System.Drawing.SystemColors.Control
		_chksStatusDelType2_11.Cursor = System.Windows.Forms.Cursors.Default
		_chksStatusDelType2_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chksStatusDelType2_11.ForeColor = System.Drawing.SystemColors.ControlText
		_chksStatusDelType2_11.Location = New System.Drawing.Point(304, 72)
		_chksStatusDelType2_11.Name = "_chksStatusDelType2_11"
		_chksStatusDelType2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chksStatusDelType2_11.Size = New System.Drawing.Size(17, 17)
		_chksStatusDelType2_11.TabIndex = 484
		_chksStatusDelType2_11.Tag = "chksStatusDelType2"
		_chksStatusDelType2_11.Text = "Check1"
		_chksStatusDelType2_11.UseVisualStyleBackColor = False
		_chksStatusDelType3_11.BackColor = System.Drawing.SystemColors.Control
		_chksStatusDelType3_11.Cursor = System.Windows.Forms.Cursors.Default
		_chksStatusDelType3_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chksStatusDelType3_11.ForeColor = System.Drawing.SystemColors.ControlText
		_chksStatusDelType3_11.Location = New System.Drawing.Point(304, 96)
		_chksStatusDelType3_11.Name = "_chksStatusDelType3_11"
		_chksStatusDelType3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chksStatusDelType3_11.Size = New System.Drawing.Size(17, 17)
		_chksStatusDelType3_11.TabIndex = 483
		_chksStatusDelType3_11.Tag = "chksStatusDelType3"
		_chksStatusDelType3_11.Text = "Check1"
		_chksStatusDelType3_11.UseVisualStyleBackColor = False
		_chksStatusDelType4_11.BackColor = System.Drawing.SystemColors.Control
		_chksStatusDelType4_11.Cursor = System.Windows.Forms.Cursors.Default
		_chksStatusDelType4_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chksStatusDelType4_11.ForeColor = System.Drawing.SystemColors.ControlText
		_chksStatusDelType4_11.Location = New System.Drawing.Point(304, 120)
		_chksStatusDelType4_11.Name = "_chksStatusDelType4_11"
		_chksStatusDelType4_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chksStatusDelType4_11.Size = New System.Drawing.Size(17, 17)
		_chksStatusDelType4_11.TabIndex = 482
		_chksStatusDelType4_11.Tag = "chksStatusDelType4"
		_chksStatusDelType4_11.Text = "Check1"
		_chksStatusDelType4_11.UseVisualStyleBackColor = False
		_lbl_128.BackColor = System.Drawing.SystemColors.Control
		_lbl_128.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_128.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_128.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_128.Location = New System.Drawing.Point(104, 16)
		_lbl_128.Name = "_lbl_128"
		_lbl_128.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_128.Size = New System.Drawing.Size(185, 17)
		_lbl_128.TabIndex = 496
		_lbl_128.Text = "Status Codes (separated by commas)"
		_lbl_127.BackColor = System.Drawing.SystemColors.Control
		_lbl_127.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_127.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_127.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_127.Location = New System.Drawing.Point(8, 16)
		_lbl_127.Name = "_lbl_127"
		_lbl_127.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_127.Size = New System.Drawing.Size(81, 17)
		_lbl_127.TabIndex = 495
		_lbl_127.Text = "Transtype"
		_lbl_126.BackColor = System.Drawing.SystemColors.Control
		_lbl_126.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_126.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_126.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_126.Location = New System.Drawing.Point(296, 16)
		_lbl_126.Name = "_lbl_126"
		_lbl_126.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_126.Size = New System.Drawing.Size(41, 25)
		_lbl_126.TabIndex = 494
		_lbl_126.Text = "Delete Previous"
		_Frame1_11.BackColor = System.Drawing.SystemColors.Control
		_Frame1_11.Controls.Add(_cboCFCustOrderID_11)
		_Frame1_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Frame1_11.ForeColor = System.Drawing.SystemColors.ControlText
		_Frame1_11.Location = New System.Drawing.Point(384, 16)
		_Frame1_11.Name = "_Frame1_11"
		_Frame1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Frame1_11.Size = New System.Drawing.Size(337, 65)
		_Frame1_11.TabIndex = 479
		_Frame1_11.TabStop = False
		_Frame1_11.Text = "OrderID Custom Field"
		_cboCFCustOrderID_11.BackColor = System.Drawing.SystemColors.Window
		_cboCFCustOrderID_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboCFCustOrderID_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboCFCustOrderID_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboCFCustOrderID_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboCFCustOrderID_11.Location = New System.Drawing.Point(8, 24)
		_cboCFCustOrderID_11.Name = "_cboCFCustOrderID_11"
		_cboCFCustOrderID_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboCFCustOrderID_11.Size = New System.Drawing.Size(153, 22)
		_cboCFCustOrderID_11.TabIndex = 480
		_cboCFCustOrderID_11.Tag = "cboCFCustOrderID"
		_Frame2_11.BackColor = System.Drawing.SystemColors.Control
		_Frame2_11.Controls.Add(_cboTemplateInvoice_11)
		_Frame2_11.Controls.Add(_cboTemplateSalesReceipt_11)
		_Frame2_11.Controls.Add(_cboTemplateSalesOrder_11)
		_Frame2_11.Controls.Add(_cboTemplateEstimate_11)
		_Frame2_11.Controls.Add(_lbl_125)
		_Frame2_11.Controls.Add(_lbl_124)
		_Frame2_11.Controls.Add(_lbl_123)
		_Frame2_11.Controls.Add(_lbl_122)
		_Frame2_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Frame2_11.ForeColor = System.Drawing.SystemColors.ControlText
		_Frame2_11.Location = New System.Drawing.Point(8, 184)
		_Frame2_11.Name = "_Frame2_11"
		_Frame2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Frame2_11.Size = New System.Drawing.Size(377, 145)
		_Frame2_11.TabIndex = 470
		_Frame2_11.TabStop = False
		_Frame2_11.Text = "Templates"
		_Frame2_11.Visible = False
		_cboTemplateInvoice_11.BackColor = System.Drawing.SystemColors.Window
		_cboTemplateInvoice_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboTemplateInvoice_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboTemplateInvoice_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboTemplateInvoice_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboTemplateInvoice_11.Location = New System.Drawing.Point(88, 24)
		_cboTemplateInvoice_11.Name = "_cboTemplateInvoice_11"
		_cboTemplateInvoice_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboTemplateInvoice_11.Size = New System.Drawing.Size(265, 22)
		_cboTemplateInvoice_11.TabIndex = 474
		_cboTemplateInvoice_11.Tag = "cboTemplateInvoice"
		ToolTip1.SetToolTip(_cboTemplateInvoice_11, "This Template will be used on the sales transactions that are created")
		_cboTemplateSalesReceipt_11.BackColor = System.Drawing.SystemColors.Window
		_cboTemplateSalesReceipt_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboTemplateSalesReceipt_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboTemplateSalesReceipt_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboTemplateSalesReceipt_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboTemplateSalesReceipt_11.Location = New System.Drawing.Point(88, 48)
		_cboTemplateSalesReceipt_11.Name = "_cboTemplateSalesReceipt_11"
		_cboTemplateSalesReceipt_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboTemplateSalesReceipt_11.Size = New System.Drawing.Size(265, 22)
		_cboTemplateSalesReceipt_11.TabIndex = 473
		_cboTemplateSalesReceipt_11.Tag = "cboTemplateSalesReceipt"
		ToolTip1.SetToolTip(_cboTemplateSalesReceipt_11, "This Template will be used on the sales transactions that are created")
		_cboTemplateSalesOrder_11.BackColor = System.Drawing.SystemColors.Window
		_cboTemplateSalesOrder_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboTemplateSalesOrder_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboTemplateSalesOrder_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboTemplateSalesOrder_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboTemplateSalesOrder_11.Location = New System.Drawing.Point(88, 72)
		_cboTemplateSalesOrder_11.Name = "_cboTemplateSalesOrder_11"
		_cboTemplateSalesOrder_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboTemplateSalesOrder_11.Size = New System.Drawing.Size(265, 22)
		_cboTemplateSalesOrder_11.TabIndex = 472
		_cboTemplateSalesOrder_11.Tag = "cboTemplateSalesOrder"
		ToolTip1.SetToolTip(_cboTemplateSalesOrder_11, "This Template will be used on the sales transactions that are created")
		_cboTemplateEstimate_11.BackColor = System.Drawing.SystemColors.Window
		_cboTemplateEstimate_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboTemplateEstimate_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboTemplateEstimate_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboTemplateEstimate_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboTemplateEstimate_11.Location = New System.Drawing.Point(88, 96)
		_cboTemplateEstimate_11.Name = "_cboTemplateEstimate_11"
		_cboTemplateEstimate_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboTemplateEstimate_11.Size = New System.Drawing.Size(265, 22)
		_cboTemplateEstimate_11.TabIndex = 471
		_cboTemplateEstimate_11.Tag = "cboTemplateEstimate"
		ToolTip1.SetToolTip(_cboTemplateEstimate_11, "This Template will be used on the sales transactions that are created")
		_lbl_125.BackColor = System.Drawing.SystemColors.Control
		_lbl_125.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_125.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_125.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_125.Location = New System.Drawing.Point(16, 24)
		_lbl_125.Name = "_lbl_125"
		_lbl_125.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_125.Size = New System.Drawing.Size(49, 17)
		_lbl_125.TabIndex = 478
		_lbl_125.Text = "Invoice"
		_lbl_124.BackColor = System.Drawing.SystemColors.Control
		_lbl_124.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_124.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_124.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_124.Location = New System.Drawing.Point(16, 48)
		_lbl_124.Name = "_lbl_124"
		_lbl_124.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_124.Size = New System.Drawing.Size(49, 17)
		_lbl_124.TabIndex = 477
		_lbl_124.Text = "Sales Rpt"
		_lbl_123.BackColor = System.Drawing.SystemColors.Control
		_lbl_123.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_123.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_123.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_123.Location = New System.Drawing.Point(16, 72)
		_lbl_123.Name = "_lbl_123"
		_lbl_123.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_123.Size = New System.Drawing.Size(49, 17)
		_lbl_123.TabIndex = 476
		_lbl_123.Text = "Sales Ord"
		_lbl_122.BackColor = System.Drawing.SystemColors.Control
		_lbl_122.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_122.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_122.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_122.Location = New System.Drawing.Point(16, 96)
		_lbl_122.Name = "_lbl_122"
		_lbl_122.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_122.Size = New System.Drawing.Size(49, 17)
		_lbl_122.TabIndex = 475
		_lbl_122.Text = "Estimate"
		_Frame3_11.BackColor = System.Drawing.SystemColors.Control
		_Frame3_11.Controls.Add(_optStoreSpNumNone_11)
		_Frame3_11.Controls.Add(_optStoreSpNumRefNo_11)
		_Frame3_11.Controls.Add(_txtStoreSpNumRefNo_11)
		_Frame3_11.Controls.Add(_optStoreSpNumCF_11)
		_Frame3_11.Controls.Add(_cboCFCustStoreSpNum_11)
		_Frame3_11.Controls.Add(_chkCFCustStoreSpNumUpdCust_11)
		_Frame3_11.Controls.Add(_lblStoreSpNumMinDigits_11)
		_Frame3_11.Controls.Add(_lbl_121)
		_Frame3_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Frame3_11.ForeColor = System.Drawing.SystemColors.ControlText
		_Frame3_11.Location = New System.Drawing.Point(384, 80)
		_Frame3_11.Name = "_Frame3_11"
		_Frame3_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Frame3_11.Size = New System.Drawing.Size(337, 105)
		_Frame3_11.TabIndex = 460
		_Frame3_11.TabStop = False
		_Frame3_11.Text = "Special Reference Numbering"
		ToolTip1.SetToolTip(_Frame3_11, "(Gold Edition or Better)")
		_optStoreSpNumNone_11.BackColor = System.Drawing.SystemColors.Control
		_optStoreSpNumNone_11.Checked = True
		_optStoreSpNumNone_11.Cursor = System.Windows.Forms.Cursors.Default
		_optStoreSpNumNone_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_optStoreSpNumNone_11.ForeColor = System.Drawing.SystemColors.ControlText
		_optStoreSpNumNone_11.Location = New System.Drawing.Point(8, 16)
		_optStoreSpNumNone_11.Name = "_optStoreSpNumNone_11"
		_optStoreSpNumNone_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_optStoreSpNumNone_11.Size = New System.Drawing.Size(89, 17)
		_optStoreSpNumNone_11.TabIndex = 467
		_optStoreSpNumNone_11.TabStop = True
		_optStoreSpNumNone_11.Tag = "optStoreSpNumNone"
		_optStoreSpNumNone_11.Text = "None"
		_optStoreSpNumNone_11.UseVisualStyleBackColor = False
		_optStoreSpNumRefNo_11.BackColor = System.Drawing.SystemColors.Control
		_optStoreSpNumRefNo_11.Cursor = System.Windows.Forms.Cursors.Default
		_optStoreSpNumRefNo_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_optStoreSpNumRefNo_11.ForeColor = System.Drawing.SystemColors.ControlText
		_optStoreSpNumRefNo_11.Location = New System.Drawing.Point(8, 32)
		_optStoreSpNumRefNo_11.Name = "_optStoreSpNumRefNo_11"
		_optStoreSpNumRefNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_optStoreSpNumRefNo_11.Size = New System.Drawing.Size(97, 25)
		_optStoreSpNumRefNo_11.TabIndex = 466
		_optStoreSpNumRefNo_11.TabStop = True
		_optStoreSpNumRefNo_11.Tag = "optStoreSpNumRefNo"
		_optStoreSpNumRefNo_11.Text = "Use Reference numbers below"
		_optStoreSpNumRefNo_11.UseVisualStyleBackColor = False
		_optStoreSpNumRefNo_11.Visible = False
		_txtStoreSpNumRefNo_11.AcceptsReturn = True
		_txtStoreSpNumRefNo_11.BackColor = System.Drawing.SystemColors.Window
		_txtStoreSpNumRefNo_11.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtStoreSpNumRefNo_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtStoreSpNumRefNo_11.ForeColor = System.Drawing.SystemColors.WindowText
		_txtStoreSpNumRefNo_11.Location = New System.Drawing.Point(128, 32)
		_txtStoreSpNumRefNo_11.MaxLength = 0
		_txtStoreSpNumRefNo_11.Name = "_txtStoreSpNumRefNo_11"
		_txtStoreSpNumRefNo_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtStoreSpNumRefNo_11.Size = New System.Drawing.Size(89, 20)
		_txtStoreSpNumRefNo_11.TabIndex = 465
		_txtStoreSpNumRefNo_11.Tag = "txtStoreSpNumRefNo"
		_txtStoreSpNumRefNo_11.Visible = False
		_optStoreSpNumCF_11.BackColor = System.Drawing.SystemColors.Control
		_optStoreSpNumCF_11.Cursor = System.Windows.Forms.Cursors.Default
		_optStoreSpNumCF_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_optStoreSpNumCF_11.ForeColor = System.Drawing.SystemColors.ControlText
		_optStoreSpNumCF_11.Location = New System.Drawing.Point(8, 56)
		_optStoreSpNumCF_11.Name = "_optStoreSpNumCF_11"
		_optStoreSpNumCF_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_optStoreSpNumCF_11.Size = New System.Drawing.Size(161, 17)
		_optStoreSpNumCF_11.TabIndex = 464
		_optStoreSpNumCF_11.TabStop = True
		_optStoreSpNumCF_11.Tag = "optStoreSpNumCF"
		_optStoreSpNumCF_11.Text = "Use Custom Field below "
		_optStoreSpNumCF_11.UseVisualStyleBackColor = False
		_cboCFCustStoreSpNum_11.BackColor = System.Drawing.SystemColors.Window
		_cboCFCustStoreSpNum_11.Cursor = System.Windows.Forms.Cursors.Default
		_cboCFCustStoreSpNum_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboCFCustStoreSpNum_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboCFCustStoreSpNum_11.ForeColor = System.Drawing.SystemColors.WindowText
		_cboCFCustStoreSpNum_11.Location = New System.Drawing.Point(8, 72)
		_cboCFCustStoreSpNum_11.Name = "_cboCFCustStoreSpNum_11"
		_cboCFCustStoreSpNum_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboCFCustStoreSpNum_11.Size = New System.Drawing.Size(169, 22)
		_cboCFCustStoreSpNum_11.TabIndex = 463
		_cboCFCustStoreSpNum_11.Tag = "cboCFCustStoreSpNum"
		_chkCFCustStoreSpNumUpdCust_11.BackColor = System.Drawing.SystemColors.Control
		_chkCFCustStoreSpNumUpdCust_11.Checked = True
		_chkCFCustStoreSpNumUpdCust_11.CheckState = System.Windows.Forms.CheckState.Checked
		_chkCFCustStoreSpNumUpdCust_11.Cursor = System.Windows.Forms.Cursors.Default
		_chkCFCustStoreSpNumUpdCust_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chkCFCustStoreSpNumUpdCust_11.ForeColor = System.Drawing.SystemColors.ControlText
		_chkCFCustStoreSpNumUpdCust_11.Location = New System.Drawing.Point(184, 72)
		_chkCFCustStoreSpNumUpdCust_11.Name = "_chkCFCustStoreSpNumUpdCust_11"
		_chkCFCustStoreSpNumUpdCust_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chkCFCustStoreSpNumUpdCust_11.Size = New System.Drawing.Size(145, 35)
		_chkCFCustStoreSpNumUpdCust_11.TabIndex = 461
		_chkCFCustStoreSpNumUpdCust_11.Tag = "chkCFCustStoreSpNumUpdCust"
		_chkCFCustStoreSpNumUpdCust_11.Text = "Update Customer for Every Trans"
		_chkCFCustStoreSpNumUpdCust_11.UseVisualStyleBackColor = False
		_lblStoreSpNumMinDigits_11.BackColor = System.Drawing.SystemColors.Control
		_lblStoreSpNumMinDigits_11.Cursor = System.Windows.Forms.Cursors.Default
		_lblStoreSpNumMinDigits_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lblStoreSpNumMinDigits_11.ForeColor = System.Drawing.SystemColors.ControlText
		_lblStoreSpNumMinDigits_11.Location = New System.Drawing.Point(256, 40)
		_lblStoreSpNumMinDigits_11.Name = "_lblStoreSpNumMinDigits_11"
		_lblStoreSpNumMinDigits_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lblStoreSpNumMinDigits_11.Size = New System.Drawing.Size(31, 17)
		_lblStoreSpNumMinDigits_11.TabIndex = 469
		_lblStoreSpNumMinDigits_11.Tag = "lblStoreSpNumMinDigits"
		_lblStoreSpNumMinDigits_11.Text = "5"
		_lblStoreSpNumMinDigits_11.TextAlign = System.Drawing.ContentAlignment.TopRight
		_lbl_121.BackColor = System.Drawing.SystemColors.Control
		_lbl_121.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_121.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_121.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_121.Location = New System.Drawing.Point(264, 16)
		_lbl_121.Name = "_lbl_121"
		_lbl_121.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_121.Size = New System.Drawing.Size(57, 17)
		_lbl_121.TabIndex = 468
		_lbl_121.Text = "Min Digits"
		_SSTab1_TabPage12.Controls.Add(_fraBase_12)
		_SSTab1_TabPage12.Location = New System.Drawing.Point(4, 22)
		_SSTab1_TabPage12.Name = "_SSTab1_TabPage12"
		_SSTab1_TabPage12.Size = New System.Drawing.Size(809, 455)
		_SSTab1_TabPage12.TabIndex = 12
		_SSTab1_TabPage12.Text = "Tab 12"
		_SSTab1_TabPage12.UseVisualStyleBackColor = True
		_fraBase_12.BackColor = System.Drawing.SystemColors.Control
		_fraBase_12.Controls.Add(_fraOrderStatus_12)
		_fraBase_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_fraBase_12.ForeColor = System.Drawing.SystemColors.ControlText
		_fraBase_12.Location = New System.Drawing.Point(13, 13)
		_fraBase_12.Name = "_fraBase_12"
		_fraBase_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraBase_12.Size = New System.Drawing.Size(769, 377)
		_fraBase_12.TabIndex = 508
		_fraBase_12.TabStop = False
		_fraOrderStatus_12.BackColor = System.Drawing.SystemColors.Control
		_fraOrderStatus_12.Controls.Add(_Frame10_12)
		_fraOrderStatus_12.Controls.Add(_fraImportAs_12)
		_fraOrderStatus_12.Controls.Add(_Frame1_12)
		_fraOrderStatus_12.Controls.Add(_Frame2_12)
		_fraOrderStatus_12.Controls.Add(_Frame3_12)
		_fraOrderStatus_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_fraOrderStatus_12.ForeColor = System.Drawing.SystemColors.ControlText
		_fraOrderStatus_12.Location = New System.Drawing.Point(8, 16)
		_fraOrderStatus_12.Name = "_fraOrderStatus_12"
		_fraOrderStatus_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraOrderStatus_12.Size = New System.Drawing.Size(729, 353)
		_fraOrderStatus_12.TabIndex = 509
		_fraOrderStatus_12.TabStop = False
		_fraOrderStatus_12.Text = "Order Status Values"
		_Frame10_12.BackColor = System.Drawing.SystemColors.Control
		_Frame10_12.Controls.Add(_chkStatusIgnoreIfBlank_12)
		_Frame10_12.Controls.Add(_optUseStatus_25)
		_Frame10_12.Controls.Add(_optUseStatus_24)
		_Frame10_12.Controls.Add(_txtOrderStatusCodesAccept_12)
		_Frame10_12.Controls.Add(_txtOrderStatusCodesIgnore_12)
		_Frame10_12.Controls.Add(_txtOrderStatusCodesPending_12)
		_Frame10_12.Controls.Add(_Label60_12)
		_Frame10_12.Controls.Add(_lbl_142)
		_Frame10_12.Controls.Add(_lbl_141)
		_Frame10_12.Controls.Add(_lbl_140)
		_Frame10_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Frame10_12.ForeColor = System.Drawing.SystemColors.ControlText
		_Frame10_12.Location = New System.Drawing.Point(384, 184)
		_Frame10_12.Name = "_Frame10_12"
		_Frame10_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Frame10_12.Size = New System.Drawing.Size(337, 145)
		_Frame10_12.TabIndex = 547
		_Frame10_12.TabStop = False
		_Frame10_12.Text = "Status code Ignore/Accept"
		ToolTip1.SetToolTip(_Frame10_12, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" & " Better)")
		_Frame10_12.Visible = False
		_chkStatusIgnoreIfBlank_12.BackColor = System.Drawing.SystemColors.Control
		_chkStatusIgnoreIfBlank_12.Cursor = System.Windows.Forms.Cursors.Default
		_chkStatusIgnoreIfBlank_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chkStatusIgnoreIfBlank_12.ForeColor = System.Drawing.SystemColors.ControlText
		_chkStatusIgnoreIfBlank_12.Location = New System.Drawing.Point(200, 48)
		_chkStatusIgnoreIfBlank_12.Name = "_chkStatusIgnoreIfBlank_12"
		_chkStatusIgnoreIfBlank_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chkStatusIgnoreIfBlank_12.Size = New System.Drawing.Size(121, 33)
		_chkStatusIgnoreIfBlank_12.TabIndex = 553
		_chkStatusIgnoreIfBlank_12.Tag = "chkStatusIgnoreIfBlank"
		_chkStatusIgnoreIfBlank_12.Text = "Ignore Transaction if code is blank "
		_chkStatusIgnoreIfBlank_12.UseVisualStyleBackColor = False
		_optUseStatus_25.BackColor = System.Drawing.SystemColors.Control
		_optUseStatus_25.Cursor = System.Windows.Forms.Cursors.Default
		_optUseStatus_25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_optUseStatus_25.ForeColor = System.Drawing.SystemColors.ControlText
		_optUseStatus_25.Location = New System.Drawing.Point(200, 32)
		_optUseStatus_25.Name = "_optUseStatus_25"
		_optUseStatus_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		_optUseStatus_25.Size = New System.Drawing.Size(105, 16)
		_optUseStatus_25.TabIndex = 552
		_optUseStatus_25.TabStop = True
		_optUseStatus_25.Tag = "optUseStatus"
		_optUseStatus_25.Text = "Approval code"
		ToolTip1.SetToolTip(_optUseStatus_25, "Use the ORDER Code")
		_optUseStatus_25.UseVisualStyleBackColor = False
		_optUseStatus_25.Visible = False
		_optUseStatus_24.BackColor = System.Drawing.SystemColors.Control
		_optUseStatus_24.Cursor = System.Windows.Forms.Cursors.Default
		_optUseStatus_24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_optUseStatus_24.ForeColor = System.Drawing.SystemColors.ControlText
		_optUseStatus_24.Location = New System.Drawing.Point(200, 16)
		_optUseStatus_24.Name = "_optUseStatus_24"
		_optUseStatus_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		_optUseStatus_24.Size = New System.Drawing.Size(105, 16)
		_optUseStatus_24.TabIndex = 551
		_optUseStatus_24.TabStop = True
		_optUseStatus_24.Tag = "optUseStatus"
		_optUseStatus_24.Text = "Status Code"
		ToolTip1.SetToolTip(_optUseStatus_24, "Use the STATUS code")
		_optUseStatus_24.UseVisualStyleBackColor = False
		_optUseStatus_24.Visible = False
		_txtOrderStatusCodesAccept_12.AcceptsReturn = True
		_txtOrderStatusCodesAccept_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAccept_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAccept_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAccept_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAccept_12.Location = New System.Drawing.Point(40, 72)
		_txtOrderStatusCodesAccept_12.MaxLength = 0
		_txtOrderStatusCodesAccept_12.Name = "_txtOrderStatusCodesAccept_12"
		_txtOrderStatusCodesAccept_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAccept_12.Size = New System.Drawing.Size(129, 20)
		_txtOrderStatusCodesAccept_12.TabIndex = 550
		_txtOrderStatusCodesAccept_12.Tag = "txtOrderStatusCodesAccept"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAccept_12, "Separate each value by a comma")
		_txtOrderStatusCodesIgnore_12.AcceptsReturn = True
		_txtOrderStatusCodesIgnore_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesIgnore_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesIgnore_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesIgnore_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesIgnore_12.Location = New System.Drawing.Point(40, 32)
		_txtOrderStatusCodesIgnore_12.MaxLength = 0
		_txtOrderStatusCodesIgnore_12.Name = "_txtOrderStatusCodesIgnore_12"
		_txtOrderStatusCodesIgnore_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesIgnore_12.Size = New System.Drawing.Size(129, 20)
		_txtOrderStatusCodesIgnore_12.TabIndex = 549
		_txtOrderStatusCodesIgnore_12.Tag = "txtOrderStatusCodesIgnore"
		ToolTip1.SetToolTip(_txtOrderStatusCodesIgnore_12, "Separate each value by a comma")
		_txtOrderStatusCodesPending_12.AcceptsReturn = True
		_txtOrderStatusCodesPending_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesPending_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesPending_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesPending_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesPending_12.Location = New System.Drawing.Point(176, 120)
		_txtOrderStatusCodesPending_12.MaxLength = 0
		_txtOrderStatusCodesPending_12.Name = "_txtOrderStatusCodesPending_12"
		_txtOrderStatusCodesPending_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesPending_12.Size = New System.Drawing.Size(129, 20)
		_txtOrderStatusCodesPending_12.TabIndex = 548
		_txtOrderStatusCodesPending_12.Tag = "txtOrderStatusCodesPending"
		ToolTip1.SetToolTip(_txtOrderStatusCodesPending_12, "Separate values by commas if found in the status code will mark the transaction as" & " pending")
		_Label60_12.BackColor = System.Drawing.SystemColors.Control
		_Label60_12.Cursor = System.Windows.Forms.Cursors.Default
		_Label60_12.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_Label60_12.ForeColor = System.Drawing.SystemColors.ControlText
		_Label60_12.Location = New System.Drawing.Point(16, 48)
		_Label60_12.Name = "_Label60_12"
		_Label60_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_Label60_12.Size = New System.Drawing.Size(25, 25)
		_Label60_12.TabIndex = 557
		_Label60_12.Text = "OR"
		_lbl_142.BackColor = System.Drawing.SystemColors.Control
		_lbl_142.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_142.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_142.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_142.Location = New System.Drawing.Point(56, 56)
		_lbl_142.Name = "_lbl_142"
		_lbl_142.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_142.Size = New System.Drawing.Size(81, 17)
		_lbl_142.TabIndex = 556
		_lbl_142.Text = "Accept Codes"
		ToolTip1.SetToolTip(_lbl_142, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		_lbl_141.BackColor = System.Drawing.SystemColors.Control
		_lbl_141.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_141.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_141.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_141.Location = New System.Drawing.Point(56, 16)
		_lbl_141.Name = "_lbl_141"
		_lbl_141.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_141.Size = New System.Drawing.Size(81, 17)
		_lbl_141.TabIndex = 555
		_lbl_141.Text = "Ignore Codes"
		ToolTip1.SetToolTip(_lbl_141, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		_lbl_140.BackColor = System.Drawing.SystemColors.Control
		_lbl_140.Cursor = System.Windows.Forms.Cursors.Default
		_lbl_140.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_lbl_140.ForeColor = System.Drawing.SystemColors.ControlText
		_lbl_140.Location = New System.Drawing.Point(24, 120)
		_lbl_140.Name = "_lbl_140"
		_lbl_140.RightToLeft = System.Windows.Forms.RightToLeft.No
		_lbl_140.Size = New System.Drawing.Size(137, 17)
		_lbl_140.TabIndex = 554
		_lbl_140.Text = "Status Values for Pending"
		ToolTip1.SetToolTip(_lbl_140, "These status will override the Pending checkbox and set the transaction Pending (" & "if supported)")
		_fraImportAs_12.BackColor = System.Drawing.SystemColors.Control
		_fraImportAs_12.Controls.Add(_txtOrderStatusCodesAs1_12)
		_fraImportAs_12.Controls.Add(_cboStatusAsType1_12)
		_fraImportAs_12.Controls.Add(_txtOrderStatusCodesAs2_12)
		_fraImportAs_12.Controls.Add(_cboStatusAsType2_12)
		_fraImportAs_12.Controls.Add(_chksStatusDelType1_12)
		_fraImportAs_12.Controls.Add(_txtOrderStatusCodesAs3_12)
		_fraImportAs_12.Controls.Add(_cboStatusAsType3_12)
		_fraImportAs_12.Controls.Add(_txtOrderStatusCodesAs4_12)
		_fraImportAs_12.Controls.Add(_cboStatusAsType4_12)
		_fraImportAs_12.Controls.Add(_chksStatusDelType2_12)
		_fraImportAs_12.Controls.Add(_chksStatusDelType3_12)
		_fraImportAs_12.Controls.Add(_chksStatusDelType4_12)
		_fraImportAs_12.Controls.Add(_lbl_139)
		_fraImportAs_12.Controls.Add(_lbl_138)
		_fraImportAs_12.Controls.Add(_lbl_137)
		_fraImportAs_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_fraImportAs_12.ForeColor = System.Drawing.SystemColors.ControlText
		_fraImportAs_12.Location = New System.Drawing.Point(8, 16)
		_fraImportAs_12.Name = "_fraImportAs_12"
		_fraImportAs_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_fraImportAs_12.Size = New System.Drawing.Size(377, 169)
		_fraImportAs_12.TabIndex = 531
		_fraImportAs_12.TabStop = False
		_fraImportAs_12.Text = "Import into QBPOS As:"
		ToolTip1.SetToolTip(_fraImportAs_12, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		_txtOrderStatusCodesAs1_12.AcceptsReturn = True
		_txtOrderStatusCodesAs1_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs1_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs1_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs1_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs1_12.Location = New System.Drawing.Point(104, 48)
		_txtOrderStatusCodesAs1_12.MaxLength = 0
		_txtOrderStatusCodesAs1_12.Name = "_txtOrderStatusCodesAs1_12"
		_txtOrderStatusCodesAs1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs1_12.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs1_12.TabIndex = 543
		_txtOrderStatusCodesAs1_12.Tag = "txtOrderStatusCodesAs1"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs1_12, "Separate each value by a comma")
		_cboStatusAsType1_12.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType1_12.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType1_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType1_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType1_12.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType1_12.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType1_12.Location = New System.Drawing.Point(8, 48)
		_cboStatusAsType1_12.Name = "_cboStatusAsType1_12"
		_cboStatusAsType1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType1_12.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType1_12.TabIndex = 542
		_cboStatusAsType1_12.Tag = "cboStatusAsType1"
		_txtOrderStatusCodesAs2_12.AcceptsReturn = True
		_txtOrderStatusCodesAs2_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs2_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs2_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs2_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs2_12.Location = New System.Drawing.Point(104, 72)
		_txtOrderStatusCodesAs2_12.MaxLength = 0
		_txtOrderStatusCodesAs2_12.Name = "_txtOrderStatusCodesAs2_12"
		_txtOrderStatusCodesAs2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs2_12.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs2_12.TabIndex = 541
		_txtOrderStatusCodesAs2_12.Tag = "txtOrderStatusCodesAs2"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs2_12, "Separate each value by a comma")
		_cboStatusAsType2_12.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType2_12.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType2_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		_cboStatusAsType2_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_cboStatusAsType2_12.ForeColor = System.Drawing.SystemColors.WindowText
		_cboStatusAsType2_12.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		_cboStatusAsType2_12.Location = New System.Drawing.Point(8, 72)
		_cboStatusAsType2_12.Name = "_cboStatusAsType2_12"
		_cboStatusAsType2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_cboStatusAsType2_12.Size = New System.Drawing.Size(89, 22)
		_cboStatusAsType2_12.TabIndex = 540
		_cboStatusAsType2_12.Tag = "cboStatusAsType2"
		_chksStatusDelType1_12.BackColor = System.Drawing.SystemColors.Control
		_chksStatusDelType1_12.Cursor = System.Windows.Forms.Cursors.Default
		_chksStatusDelType1_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_chksStatusDelType1_12.ForeColor = System.Drawing.SystemColors.ControlText
		_chksStatusDelType1_12.Location = New System.Drawing.Point(304, 48)
		_chksStatusDelType1_12.Name = "_chksStatusDelType1_12"
		_chksStatusDelType1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_chksStatusDelType1_12.Size = New System.Drawing.Size(17, 17)
		_chksStatusDelType1_12.TabIndex = 539
		_chksStatusDelType1_12.Tag = "chksStatusDelType1"
		_chksStatusDelType1_12.Text = "Check1"
		_chksStatusDelType1_12.UseVisualStyleBackColor = False
		_txtOrderStatusCodesAs3_12.AcceptsReturn = True
		_txtOrderStatusCodesAs3_12.BackColor = System.Drawing.SystemColors.Window
		_txtOrderStatusCodesAs3_12.Cursor = System.Windows.Forms.Cursors.IBeam
		_txtOrderStatusCodesAs3_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		_txtOrderStatusCodesAs3_12.ForeColor = System.Drawing.SystemColors.WindowText
		_txtOrderStatusCodesAs3_12.Location = New System.Drawing.Point(104, 96)
		_txtOrderStatusCodesAs3_12.MaxLength = 0
		_txtOrderStatusCodesAs3_12.Name = "_txtOrderStatusCodesAs3_12"
		_txtOrderStatusCodesAs3_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		_txtOrderStatusCodesAs3_12.Size = New System.Drawing.Size(193, 20)
		_txtOrderStatusCodesAs3_12.TabIndex = 538
		_txtOrderStatusCodesAs3_12.Tag = "txtOrderStatusCodesAs3"
		ToolTip1.SetToolTip(_txtOrderStatusCodesAs3_12, "Separate each value by a comma")
		_cboStatusAsType3_12.BackColor = System.Drawing.SystemColors.Window
		_cboStatusAsType3_12.Cursor = System.Windows.Forms.Cursors.Default
		_cboStatusAsType3_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	End Sub
#End Region
End Class
