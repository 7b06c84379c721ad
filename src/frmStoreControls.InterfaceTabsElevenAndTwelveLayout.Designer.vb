Partial Friend Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart11()
        _txtOrderStatusCodesIgnore_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesIgnore_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesIgnore_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesIgnore_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesIgnore_10.Location = New System.Drawing.Point(40, 32)
        _txtOrderStatusCodesIgnore_10.MaxLength = 0
        _txtOrderStatusCodesIgnore_10.Name = "_txtOrderStatusCodesIgnore_10"
        _txtOrderStatusCodesIgnore_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesIgnore_10.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesIgnore_10.TabIndex = 449
        _txtOrderStatusCodesIgnore_10.Tag = "txtOrderStatusCodesIgnore"
        ToolTip1.SetToolTip(_txtOrderStatusCodesIgnore_10, "Separate each value by a comma")
        _txtOrderStatusCodesPending_10.AcceptsReturn = True
        _txtOrderStatusCodesPending_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesPending_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesPending_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesPending_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesPending_10.Location = New System.Drawing.Point(176, 120)
        _txtOrderStatusCodesPending_10.MaxLength = 0
        _txtOrderStatusCodesPending_10.Name = "_txtOrderStatusCodesPending_10"
        _txtOrderStatusCodesPending_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesPending_10.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesPending_10.TabIndex = 448
        _txtOrderStatusCodesPending_10.Tag = "txtOrderStatusCodesPending"
        ToolTip1.SetToolTip(_txtOrderStatusCodesPending_10, "Separate values by commas if found in the status code will mark the transaction as" &
        " pending")
        _Label60_10.BackColor = System.Drawing.SystemColors.Control
        _Label60_10.Cursor = System.Windows.Forms.Cursors.Default
        _Label60_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Label60_10.ForeColor = System.Drawing.SystemColors.ControlText
        _Label60_10.Location = New System.Drawing.Point(16, 48)
        _Label60_10.Name = "_Label60_10"
        _Label60_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Label60_10.Size = New System.Drawing.Size(25, 25)
        _Label60_10.TabIndex = 457
        _Label60_10.Text = "OR"
        _lbl_120.BackColor = System.Drawing.SystemColors.Control
        _lbl_120.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_120.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_120.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_120.Location = New System.Drawing.Point(56, 56)
        _lbl_120.Name = "_lbl_120"
        _lbl_120.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_120.Size = New System.Drawing.Size(81, 17)
        _lbl_120.TabIndex = 456
        _lbl_120.Text = "Accept Codes"
        ToolTip1.SetToolTip(_lbl_120, "This is the status code in the order (i.e. for canceled) that is part of the order" &
        ".")
        _lbl_119.BackColor = System.Drawing.SystemColors.Control
        _lbl_119.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_119.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_119.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_119.Location = New System.Drawing.Point(56, 16)
        _lbl_119.Name = "_lbl_119"
        _lbl_119.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_119.Size = New System.Drawing.Size(81, 17)
        _lbl_119.TabIndex = 455
        _lbl_119.Text = "Ignore Codes"
        ToolTip1.SetToolTip(_lbl_119, "This is the status code in the order (i.e. for canceled) that is part of the order" &
        ".")
        _lbl_118.BackColor = System.Drawing.SystemColors.Control
        _lbl_118.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_118.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_118.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_118.Location = New System.Drawing.Point(24, 120)
        _lbl_118.Name = "_lbl_118"
        _lbl_118.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_118.Size = New System.Drawing.Size(137, 17)
        _lbl_118.TabIndex = 454
        _lbl_118.Text = "Status Values for Pending"
        ToolTip1.SetToolTip(_lbl_118, "These status will override the Pending checkbox and set the transaction Pending (i" &
        "f supported)")
        _fraImportAs_10.BackColor = System.Drawing.SystemColors.Control
        _fraImportAs_10.Controls.Add(_txtOrderStatusCodesAs1_10)
        _fraImportAs_10.Controls.Add(_cboStatusAsType1_10)
        _fraImportAs_10.Controls.Add(_txtOrderStatusCodesAs2_10)
        _fraImportAs_10.Controls.Add(_cboStatusAsType2_10)
        _fraImportAs_10.Controls.Add(_chksStatusDelType1_10)
        _fraImportAs_10.Controls.Add(_txtOrderStatusCodesAs3_10)
        _fraImportAs_10.Controls.Add(_cboStatusAsType3_10)
        _fraImportAs_10.Controls.Add(_txtOrderStatusCodesAs4_10)
        _fraImportAs_10.Controls.Add(_cboStatusAsType4_10)
        _fraImportAs_10.Controls.Add(_chksStatusDelType2_10)
        _fraImportAs_10.Controls.Add(_chksStatusDelType3_10)
        _fraImportAs_10.Controls.Add(_chksStatusDelType4_10)
        _fraImportAs_10.Controls.Add(_lbl_117)
        _fraImportAs_10.Controls.Add(_lbl_116)
        _fraImportAs_10.Controls.Add(_lbl_115)
        _fraImportAs_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraImportAs_10.ForeColor = System.Drawing.SystemColors.ControlText
        _fraImportAs_10.Location = New System.Drawing.Point(8, 16)
        _fraImportAs_10.Name = "_fraImportAs_10"
        _fraImportAs_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraImportAs_10.Size = New System.Drawing.Size(377, 169)
        _fraImportAs_10.TabIndex = 431
        _fraImportAs_10.TabStop = False
        _fraImportAs_10.Text = "Import into QBPOS As:"
        ToolTip1.SetToolTip(_fraImportAs_10, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        _txtOrderStatusCodesAs1_10.AcceptsReturn = True
        _txtOrderStatusCodesAs1_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs1_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs1_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs1_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs1_10.Location = New System.Drawing.Point(104, 48)
        _txtOrderStatusCodesAs1_10.MaxLength = 0
        _txtOrderStatusCodesAs1_10.Name = "_txtOrderStatusCodesAs1_10"
        _txtOrderStatusCodesAs1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs1_10.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs1_10.TabIndex = 443
        _txtOrderStatusCodesAs1_10.Tag = "txtOrderStatusCodesAs1"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs1_10, "Separate each value by a comma")
        _cboStatusAsType1_10.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType1_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType1_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType1_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType1_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType1_10.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType1_10.Location = New System.Drawing.Point(8, 48)
        _cboStatusAsType1_10.Name = "_cboStatusAsType1_10"
        _cboStatusAsType1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType1_10.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType1_10.TabIndex = 442
        _cboStatusAsType1_10.Tag = "cboStatusAsType1"
        _txtOrderStatusCodesAs2_10.AcceptsReturn = True
        _txtOrderStatusCodesAs2_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs2_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs2_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs2_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs2_10.Location = New System.Drawing.Point(104, 72)
        _txtOrderStatusCodesAs2_10.MaxLength = 0
        _txtOrderStatusCodesAs2_10.Name = "_txtOrderStatusCodesAs2_10"
        _txtOrderStatusCodesAs2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs2_10.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs2_10.TabIndex = 441
        _txtOrderStatusCodesAs2_10.Tag = "txtOrderStatusCodesAs2"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs2_10, "Separate each value by a comma")
        _cboStatusAsType2_10.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType2_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType2_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType2_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType2_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType2_10.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType2_10.Location = New System.Drawing.Point(8, 72)
        _cboStatusAsType2_10.Name = "_cboStatusAsType2_10"
        _cboStatusAsType2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType2_10.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType2_10.TabIndex = 440
        _cboStatusAsType2_10.Tag = "cboStatusAsType2"
        _chksStatusDelType1_10.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType1_10.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType1_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType1_10.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType1_10.Location = New System.Drawing.Point(304, 48)
        _chksStatusDelType1_10.Name = "_chksStatusDelType1_10"
        _chksStatusDelType1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType1_10.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType1_10.TabIndex = 439
        _chksStatusDelType1_10.Tag = "chksStatusDelType1"
        _chksStatusDelType1_10.Text = "Check1"
        _chksStatusDelType1_10.UseVisualStyleBackColor = False
        _txtOrderStatusCodesAs3_10.AcceptsReturn = True
        _txtOrderStatusCodesAs3_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs3_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs3_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs3_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs3_10.Location = New System.Drawing.Point(104, 96)
        _txtOrderStatusCodesAs3_10.MaxLength = 0
        _txtOrderStatusCodesAs3_10.Name = "_txtOrderStatusCodesAs3_10"
        _txtOrderStatusCodesAs3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs3_10.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs3_10.TabIndex = 438
        _txtOrderStatusCodesAs3_10.Tag = "txtOrderStatusCodesAs3"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs3_10, "Separate each value by a comma")
        _cboStatusAsType3_10.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType3_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType3_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType3_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType3_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType3_10.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType3_10.Location = New System.Drawing.Point(8, 96)
        _cboStatusAsType3_10.Name = "_cboStatusAsType3_10"
        _cboStatusAsType3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType3_10.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType3_10.TabIndex = 437
        _cboStatusAsType3_10.Tag = "cboStatusAsType3"
        _txtOrderStatusCodesAs4_10.AcceptsReturn = True
        _txtOrderStatusCodesAs4_10.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAs4_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAs4_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAs4_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAs4_10.Location = New System.Drawing.Point(104, 120)
        _txtOrderStatusCodesAs4_10.MaxLength = 0
        _txtOrderStatusCodesAs4_10.Name = "_txtOrderStatusCodesAs4_10"
        _txtOrderStatusCodesAs4_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAs4_10.Size = New System.Drawing.Size(193, 20)
        _txtOrderStatusCodesAs4_10.TabIndex = 436
        _txtOrderStatusCodesAs4_10.Tag = "txtOrderStatusCodesAs4"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAs4_10, "Separate each value by a comma")
        _cboStatusAsType4_10.BackColor = System.Drawing.SystemColors.Window
        _cboStatusAsType4_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboStatusAsType4_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboStatusAsType4_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboStatusAsType4_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboStatusAsType4_10.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        _cboStatusAsType4_10.Location = New System.Drawing.Point(8, 120)
        _cboStatusAsType4_10.Name = "_cboStatusAsType4_10"
        _cboStatusAsType4_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboStatusAsType4_10.Size = New System.Drawing.Size(89, 22)
        _cboStatusAsType4_10.TabIndex = 435
        _cboStatusAsType4_10.Tag = "cboStatusAsType4"
        _chksStatusDelType2_10.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType2_10.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType2_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType2_10.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType2_10.Location = New System.Drawing.Point(304, 72)
        _chksStatusDelType2_10.Name = "_chksStatusDelType2_10"
        _chksStatusDelType2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType2_10.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType2_10.TabIndex = 434
        _chksStatusDelType2_10.Tag = "chksStatusDelType2"
        _chksStatusDelType2_10.Text = "Check1"
        _chksStatusDelType2_10.UseVisualStyleBackColor = False
        _chksStatusDelType3_10.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType3_10.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType3_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType3_10.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType3_10.Location = New System.Drawing.Point(304, 96)
        _chksStatusDelType3_10.Name = "_chksStatusDelType3_10"
        _chksStatusDelType3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType3_10.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType3_10.TabIndex = 433
        _chksStatusDelType3_10.Tag = "chksStatusDelType3"
        _chksStatusDelType3_10.Text = "Check1"
        _chksStatusDelType3_10.UseVisualStyleBackColor = False
        _chksStatusDelType4_10.BackColor = System.Drawing.SystemColors.Control
        _chksStatusDelType4_10.Cursor = System.Windows.Forms.Cursors.Default
        _chksStatusDelType4_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chksStatusDelType4_10.ForeColor = System.Drawing.SystemColors.ControlText
        _chksStatusDelType4_10.Location = New System.Drawing.Point(304, 120)
        _chksStatusDelType4_10.Name = "_chksStatusDelType4_10"
        _chksStatusDelType4_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chksStatusDelType4_10.Size = New System.Drawing.Size(17, 17)
        _chksStatusDelType4_10.TabIndex = 432
        _chksStatusDelType4_10.Tag = "chksStatusDelType4"
        _chksStatusDelType4_10.Text = "Check1"
        _chksStatusDelType4_10.UseVisualStyleBackColor = False
        _lbl_117.BackColor = System.Drawing.SystemColors.Control
        _lbl_117.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_117.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_117.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_117.Location = New System.Drawing.Point(104, 16)
        _lbl_117.Name = "_lbl_117"
        _lbl_117.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_117.Size = New System.Drawing.Size(185, 17)
        _lbl_117.TabIndex = 446
        _lbl_117.Text = "Status Codes (separated by commas)"
        _lbl_116.BackColor = System.Drawing.SystemColors.Control
        _lbl_116.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_116.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_116.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_116.Location = New System.Drawing.Point(8, 16)
        _lbl_116.Name = "_lbl_116"
        _lbl_116.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_116.Size = New System.Drawing.Size(81, 17)
        _lbl_116.TabIndex = 445
        _lbl_116.Text = "Transtype"
        _lbl_115.BackColor = System.Drawing.SystemColors.Control
        _lbl_115.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_115.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_115.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_115.Location = New System.Drawing.Point(296, 16)
        _lbl_115.Name = "_lbl_115"
        _lbl_115.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_115.Size = New System.Drawing.Size(41, 25)
        _lbl_115.TabIndex = 444
        _lbl_115.Text = "Delete Previous"
        _Frame1_10.BackColor = System.Drawing.SystemColors.Control
        _Frame1_10.Controls.Add(_cboCFCustOrderID_10)
        _Frame1_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame1_10.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame1_10.Location = New System.Drawing.Point(384, 16)
        _Frame1_10.Name = "_Frame1_10"
        _Frame1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame1_10.Size = New System.Drawing.Size(337, 65)
        _Frame1_10.TabIndex = 429
        _Frame1_10.TabStop = False
        _Frame1_10.Text = "OrderID Custom Field"
        _cboCFCustOrderID_10.BackColor = System.Drawing.SystemColors.Window
        _cboCFCustOrderID_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboCFCustOrderID_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboCFCustOrderID_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboCFCustOrderID_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboCFCustOrderID_10.Location = New System.Drawing.Point(8, 24)
        _cboCFCustOrderID_10.Name = "_cboCFCustOrderID_10"
        _cboCFCustOrderID_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboCFCustOrderID_10.Size = New System.Drawing.Size(153, 22)
        _cboCFCustOrderID_10.TabIndex = 430
        _cboCFCustOrderID_10.Tag = "cboCFCustOrderID"
        _Frame2_10.BackColor = System.Drawing.SystemColors.Control
        _Frame2_10.Controls.Add(_cboTemplateInvoice_10)
        _Frame2_10.Controls.Add(_cboTemplateSalesReceipt_10)
        _Frame2_10.Controls.Add(_cboTemplateSalesOrder_10)
        _Frame2_10.Controls.Add(_cboTemplateEstimate_10)
        _Frame2_10.Controls.Add(_lbl_114)
        _Frame2_10.Controls.Add(_lbl_113)
        _Frame2_10.Controls.Add(_lbl_112)
        _Frame2_10.Controls.Add(_lbl_111)
        _Frame2_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame2_10.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame2_10.Location = New System.Drawing.Point(8, 184)
        _Frame2_10.Name = "_Frame2_10"
        _Frame2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame2_10.Size = New System.Drawing.Size(377, 145)
        _Frame2_10.TabIndex = 420
        _Frame2_10.TabStop = False
        _Frame2_10.Text = "Templates"
        _Frame2_10.Visible = False
        _cboTemplateInvoice_10.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateInvoice_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateInvoice_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateInvoice_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateInvoice_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateInvoice_10.Location = New System.Drawing.Point(88, 24)
        _cboTemplateInvoice_10.Name = "_cboTemplateInvoice_10"
        _cboTemplateInvoice_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateInvoice_10.Size = New System.Drawing.Size(265, 22)
        _cboTemplateInvoice_10.TabIndex = 424
        _cboTemplateInvoice_10.Tag = "cboTemplateInvoice"
        ToolTip1.SetToolTip(_cboTemplateInvoice_10, "This Template will be used on the sales transactions that are created")
        _cboTemplateSalesReceipt_10.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateSalesReceipt_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateSalesReceipt_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateSalesReceipt_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateSalesReceipt_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateSalesReceipt_10.Location = New System.Drawing.Point(88, 48)
        _cboTemplateSalesReceipt_10.Name = "_cboTemplateSalesReceipt_10"
        _cboTemplateSalesReceipt_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateSalesReceipt_10.Size = New System.Drawing.Size(265, 22)
        _cboTemplateSalesReceipt_10.TabIndex = 423
        _cboTemplateSalesReceipt_10.Tag = "cboTemplateSalesReceipt"
        ToolTip1.SetToolTip(_cboTemplateSalesReceipt_10, "This Template will be used on the sales transactions that are created")
        _cboTemplateSalesOrder_10.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateSalesOrder_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateSalesOrder_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateSalesOrder_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateSalesOrder_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateSalesOrder_10.Location = New System.Drawing.Point(88, 72)
        _cboTemplateSalesOrder_10.Name = "_cboTemplateSalesOrder_10"
        _cboTemplateSalesOrder_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateSalesOrder_10.Size = New System.Drawing.Size(265, 22)
        _cboTemplateSalesOrder_10.TabIndex = 422
        _cboTemplateSalesOrder_10.Tag = "cboTemplateSalesOrder"
        ToolTip1.SetToolTip(_cboTemplateSalesOrder_10, "This Template will be used on the sales transactions that are created")
        _cboTemplateEstimate_10.BackColor = System.Drawing.SystemColors.Window
        _cboTemplateEstimate_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboTemplateEstimate_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboTemplateEstimate_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboTemplateEstimate_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboTemplateEstimate_10.Location = New System.Drawing.Point(88, 96)
        _cboTemplateEstimate_10.Name = "_cboTemplateEstimate_10"
        _cboTemplateEstimate_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboTemplateEstimate_10.Size = New System.Drawing.Size(265, 22)
        _cboTemplateEstimate_10.TabIndex = 421
        _cboTemplateEstimate_10.Tag = "cboTemplateEstimate"
        ToolTip1.SetToolTip(_cboTemplateEstimate_10, "This Template will be used on the sales transactions that are created")
        _lbl_114.BackColor = System.Drawing.SystemColors.Control
        _lbl_114.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_114.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_114.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_114.Location = New System.Drawing.Point(16, 24)
        _lbl_114.Name = "_lbl_114"
        _lbl_114.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_114.Size = New System.Drawing.Size(49, 17)
        _lbl_114.TabIndex = 428
        _lbl_114.Text = "Invoice"
        _lbl_113.BackColor = System.Drawing.SystemColors.Control
        _lbl_113.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_113.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_113.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_113.Location = New System.Drawing.Point(16, 48)
        _lbl_113.Name = "_lbl_113"
        _lbl_113.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_113.Size = New System.Drawing.Size(49, 17)
        _lbl_113.TabIndex = 427
        _lbl_113.Text = "Sales Rpt"
        _lbl_112.BackColor = System.Drawing.SystemColors.Control
        _lbl_112.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_112.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_112.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_112.Location = New System.Drawing.Point(16, 72)
        _lbl_112.Name = "_lbl_112"
        _lbl_112.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_112.Size = New System.Drawing.Size(49, 17)
        _lbl_112.TabIndex = 426
        _lbl_112.Text = "Sales Ord"
        _lbl_111.BackColor = System.Drawing.SystemColors.Control
        _lbl_111.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_111.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_111.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_111.Location = New System.Drawing.Point(16, 96)
        _lbl_111.Name = "_lbl_111"
        _lbl_111.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_111.Size = New System.Drawing.Size(49, 17)
        _lbl_111.TabIndex = 425
        _lbl_111.Text = "Estimate"
        _Frame3_10.BackColor = System.Drawing.SystemColors.Control
        _Frame3_10.Controls.Add(_optStoreSpNumNone_10)
        _Frame3_10.Controls.Add(_optStoreSpNumRefNo_10)
        _Frame3_10.Controls.Add(_txtStoreSpNumRefNo_10)
        _Frame3_10.Controls.Add(_optStoreSpNumCF_10)
        _Frame3_10.Controls.Add(_cboCFCustStoreSpNum_10)
        _Frame3_10.Controls.Add(_chkCFCustStoreSpNumUpdCust_10)
        _Frame3_10.Controls.Add(_lblStoreSpNumMinDigits_10)
        _Frame3_10.Controls.Add(_lbl_110)
        _Frame3_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame3_10.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame3_10.Location = New System.Drawing.Point(384, 80)
        _Frame3_10.Name = "_Frame3_10"
        _Frame3_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame3_10.Size = New System.Drawing.Size(337, 105)
        _Frame3_10.TabIndex = 410
        _Frame3_10.TabStop = False
        _Frame3_10.Text = "Special Reference Numbering"
        ToolTip1.SetToolTip(_Frame3_10, "(Gold Edition or Better)")
        _optStoreSpNumNone_10.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumNone_10.Checked = True
        _optStoreSpNumNone_10.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumNone_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumNone_10.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumNone_10.Location = New System.Drawing.Point(8, 16)
        _optStoreSpNumNone_10.Name = "_optStoreSpNumNone_10"
        _optStoreSpNumNone_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumNone_10.Size = New System.Drawing.Size(89, 17)
        _optStoreSpNumNone_10.TabIndex = 417
        _optStoreSpNumNone_10.TabStop = True
        _optStoreSpNumNone_10.Tag = "optStoreSpNumNone"
        _optStoreSpNumNone_10.Text = "None"
        _optStoreSpNumNone_10.UseVisualStyleBackColor = False
        _optStoreSpNumRefNo_10.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumRefNo_10.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumRefNo_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumRefNo_10.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumRefNo_10.Location = New System.Drawing.Point(8, 32)
        _optStoreSpNumRefNo_10.Name = "_optStoreSpNumRefNo_10"
        _optStoreSpNumRefNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumRefNo_10.Size = New System.Drawing.Size(97, 25)
        _optStoreSpNumRefNo_10.TabIndex = 416
        _optStoreSpNumRefNo_10.TabStop = True
        _optStoreSpNumRefNo_10.Tag = "optStoreSpNumRefNo"
        _optStoreSpNumRefNo_10.Text = "Use Reference numbers below"
        _optStoreSpNumRefNo_10.UseVisualStyleBackColor = False
        _optStoreSpNumRefNo_10.Visible = False
        _txtStoreSpNumRefNo_10.AcceptsReturn = True
        _txtStoreSpNumRefNo_10.BackColor = System.Drawing.SystemColors.Window
        _txtStoreSpNumRefNo_10.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtStoreSpNumRefNo_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtStoreSpNumRefNo_10.ForeColor = System.Drawing.SystemColors.WindowText
        _txtStoreSpNumRefNo_10.Location = New System.Drawing.Point(128, 32)
        _txtStoreSpNumRefNo_10.MaxLength = 0
        _txtStoreSpNumRefNo_10.Name = "_txtStoreSpNumRefNo_10"
        _txtStoreSpNumRefNo_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtStoreSpNumRefNo_10.Size = New System.Drawing.Size(89, 20)
        _txtStoreSpNumRefNo_10.TabIndex = 415
        _txtStoreSpNumRefNo_10.Tag = "txtStoreSpNumRefNo"
        _txtStoreSpNumRefNo_10.Visible = False
        _optStoreSpNumCF_10.BackColor = System.Drawing.SystemColors.Control
        _optStoreSpNumCF_10.Cursor = System.Windows.Forms.Cursors.Default
        _optStoreSpNumCF_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optStoreSpNumCF_10.ForeColor = System.Drawing.SystemColors.ControlText
        _optStoreSpNumCF_10.Location = New System.Drawing.Point(8, 56)
        _optStoreSpNumCF_10.Name = "_optStoreSpNumCF_10"
        _optStoreSpNumCF_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optStoreSpNumCF_10.Size = New System.Drawing.Size(161, 17)
        _optStoreSpNumCF_10.TabIndex = 414
        _optStoreSpNumCF_10.TabStop = True
        _optStoreSpNumCF_10.Tag = "optStoreSpNumCF"
        _optStoreSpNumCF_10.Text = "Use Custom Field below "
        _optStoreSpNumCF_10.UseVisualStyleBackColor = False
        _cboCFCustStoreSpNum_10.BackColor = System.Drawing.SystemColors.Window
        _cboCFCustStoreSpNum_10.Cursor = System.Windows.Forms.Cursors.Default
        _cboCFCustStoreSpNum_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        _cboCFCustStoreSpNum_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _cboCFCustStoreSpNum_10.ForeColor = System.Drawing.SystemColors.WindowText
        _cboCFCustStoreSpNum_10.Location = New System.Drawing.Point(8, 72)
        _cboCFCustStoreSpNum_10.Name = "_cboCFCustStoreSpNum_10"
        _cboCFCustStoreSpNum_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _cboCFCustStoreSpNum_10.Size = New System.Drawing.Size(169, 22)
        _cboCFCustStoreSpNum_10.TabIndex = 413
        _cboCFCustStoreSpNum_10.Tag = "cboCFCustStoreSpNum"
        _chkCFCustStoreSpNumUpdCust_10.BackColor = System.Drawing.SystemColors.Control
        _chkCFCustStoreSpNumUpdCust_10.Checked = True
        _chkCFCustStoreSpNumUpdCust_10.CheckState = System.Windows.Forms.CheckState.Checked
        _chkCFCustStoreSpNumUpdCust_10.Cursor = System.Windows.Forms.Cursors.Default
        _chkCFCustStoreSpNumUpdCust_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chkCFCustStoreSpNumUpdCust_10.ForeColor = System.Drawing.SystemColors.ControlText
        _chkCFCustStoreSpNumUpdCust_10.Location = New System.Drawing.Point(184, 72)
        _chkCFCustStoreSpNumUpdCust_10.Name = "_chkCFCustStoreSpNumUpdCust_10"
        _chkCFCustStoreSpNumUpdCust_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkCFCustStoreSpNumUpdCust_10.Size = New System.Drawing.Size(145, 35)
        _chkCFCustStoreSpNumUpdCust_10.TabIndex = 411
        _chkCFCustStoreSpNumUpdCust_10.Tag = "chkCFCustStoreSpNumUpdCust"
        _chkCFCustStoreSpNumUpdCust_10.Text = "Update Customer for Every Trans"
        _chkCFCustStoreSpNumUpdCust_10.UseVisualStyleBackColor = False
        _lblStoreSpNumMinDigits_10.BackColor = System.Drawing.SystemColors.Control
        _lblStoreSpNumMinDigits_10.Cursor = System.Windows.Forms.Cursors.Default
        _lblStoreSpNumMinDigits_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lblStoreSpNumMinDigits_10.ForeColor = System.Drawing.SystemColors.ControlText
        _lblStoreSpNumMinDigits_10.Location = New System.Drawing.Point(256, 40)
        _lblStoreSpNumMinDigits_10.Name = "_lblStoreSpNumMinDigits_10"
        _lblStoreSpNumMinDigits_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lblStoreSpNumMinDigits_10.Size = New System.Drawing.Size(31, 17)
        _lblStoreSpNumMinDigits_10.TabIndex = 419
        _lblStoreSpNumMinDigits_10.Tag = "lblStoreSpNumMinDigits"
        _lblStoreSpNumMinDigits_10.Text = "5"
        _lblStoreSpNumMinDigits_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        _lbl_110.BackColor = System.Drawing.SystemColors.Control
        _lbl_110.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_110.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_110.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_110.Location = New System.Drawing.Point(264, 16)
        _lbl_110.Name = "_lbl_110"
        _lbl_110.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_110.Size = New System.Drawing.Size(57, 17)
        _lbl_110.TabIndex = 418
        _lbl_110.Text = "Min Digits"
        _SSTab1_TabPage11.Controls.Add(_fraBase_11)
        _SSTab1_TabPage11.Location = New System.Drawing.Point(4, 22)
        _SSTab1_TabPage11.Name = "_SSTab1_TabPage11"
        _SSTab1_TabPage11.Size = New System.Drawing.Size(809, 455)
        _SSTab1_TabPage11.TabIndex = 11
        _SSTab1_TabPage11.Text = "Tab 11"
        _SSTab1_TabPage11.UseVisualStyleBackColor = True
        _fraBase_11.BackColor = System.Drawing.SystemColors.Control
        _fraBase_11.Controls.Add(_fraOrderStatus_11)
        _fraBase_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraBase_11.ForeColor = System.Drawing.SystemColors.ControlText
        _fraBase_11.Location = New System.Drawing.Point(12, 15)
        _fraBase_11.Name = "_fraBase_11"
        _fraBase_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraBase_11.Size = New System.Drawing.Size(769, 377)
        _fraBase_11.TabIndex = 458
        _fraBase_11.TabStop = False
        _fraOrderStatus_11.BackColor = System.Drawing.SystemColors.Control
        _fraOrderStatus_11.Controls.Add(_Frame10_11)
        _fraOrderStatus_11.Controls.Add(_fraImportAs_11)
        _fraOrderStatus_11.Controls.Add(_Frame1_11)
        _fraOrderStatus_11.Controls.Add(_Frame2_11)
        _fraOrderStatus_11.Controls.Add(_Frame3_11)
        _fraOrderStatus_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraOrderStatus_11.ForeColor = System.Drawing.SystemColors.ControlText
        _fraOrderStatus_11.Location = New System.Drawing.Point(8, 16)
        _fraOrderStatus_11.Name = "_fraOrderStatus_11"
        _fraOrderStatus_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _fraOrderStatus_11.Size = New System.Drawing.Size(729, 353)
        _fraOrderStatus_11.TabIndex = 459
        _fraOrderStatus_11.TabStop = False
        _fraOrderStatus_11.Text = "Order Status Values"
        _Frame10_11.BackColor = System.Drawing.SystemColors.Control
        _Frame10_11.Controls.Add(_chkStatusIgnoreIfBlank_11)
        _Frame10_11.Controls.Add(_optUseStatus_23)
        _Frame10_11.Controls.Add(_optUseStatus_22)
        _Frame10_11.Controls.Add(_txtOrderStatusCodesAccept_11)
        _Frame10_11.Controls.Add(_txtOrderStatusCodesIgnore_11)
        _Frame10_11.Controls.Add(_txtOrderStatusCodesPending_11)
        _Frame10_11.Controls.Add(_Label60_11)
        _Frame10_11.Controls.Add(_lbl_131)
        _Frame10_11.Controls.Add(_lbl_130)
        _Frame10_11.Controls.Add(_lbl_129)
        _Frame10_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Frame10_11.ForeColor = System.Drawing.SystemColors.ControlText
        _Frame10_11.Location = New System.Drawing.Point(384, 184)
        _Frame10_11.Name = "_Frame10_11"
        _Frame10_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Frame10_11.Size = New System.Drawing.Size(337, 145)
        _Frame10_11.TabIndex = 497
        _Frame10_11.TabStop = False
        _Frame10_11.Text = "Status code Ignore/Accept"
        ToolTip1.SetToolTip(_Frame10_11, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
        " Better)")
        _Frame10_11.Visible = False
        _chkStatusIgnoreIfBlank_11.BackColor = System.Drawing.SystemColors.Control
        _chkStatusIgnoreIfBlank_11.Cursor = System.Windows.Forms.Cursors.Default
        _chkStatusIgnoreIfBlank_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _chkStatusIgnoreIfBlank_11.ForeColor = System.Drawing.SystemColors.ControlText
        _chkStatusIgnoreIfBlank_11.Location = New System.Drawing.Point(200, 48)
        _chkStatusIgnoreIfBlank_11.Name = "_chkStatusIgnoreIfBlank_11"
        _chkStatusIgnoreIfBlank_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _chkStatusIgnoreIfBlank_11.Size = New System.Drawing.Size(121, 33)
        _chkStatusIgnoreIfBlank_11.TabIndex = 503
        _chkStatusIgnoreIfBlank_11.Tag = "chkStatusIgnoreIfBlank"
        _chkStatusIgnoreIfBlank_11.Text = "Ignore Transaction if code is blank "
        _chkStatusIgnoreIfBlank_11.UseVisualStyleBackColor = False
        _optUseStatus_23.BackColor = System.Drawing.SystemColors.Control
        _optUseStatus_23.Cursor = System.Windows.Forms.Cursors.Default
        _optUseStatus_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optUseStatus_23.ForeColor = System.Drawing.SystemColors.ControlText
        _optUseStatus_23.Location = New System.Drawing.Point(200, 32)
        _optUseStatus_23.Name = "_optUseStatus_23"
        _optUseStatus_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optUseStatus_23.Size = New System.Drawing.Size(105, 16)
        _optUseStatus_23.TabIndex = 502
        _optUseStatus_23.TabStop = True
        _optUseStatus_23.Tag = "optUseStatus"
        _optUseStatus_23.Text = "Approval code"
        ToolTip1.SetToolTip(_optUseStatus_23, "Use the ORDER Code")
        _optUseStatus_23.UseVisualStyleBackColor = False
        _optUseStatus_23.Visible = False
        _optUseStatus_22.BackColor = System.Drawing.SystemColors.Control
        _optUseStatus_22.Cursor = System.Windows.Forms.Cursors.Default
        _optUseStatus_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _optUseStatus_22.ForeColor = System.Drawing.SystemColors.ControlText
        _optUseStatus_22.Location = New System.Drawing.Point(200, 16)
        _optUseStatus_22.Name = "_optUseStatus_22"
        _optUseStatus_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        _optUseStatus_22.Size = New System.Drawing.Size(105, 16)
        _optUseStatus_22.TabIndex = 501
        _optUseStatus_22.TabStop = True
        _optUseStatus_22.Tag = "optUseStatus"
        _optUseStatus_22.Text = "Status Code"
        ToolTip1.SetToolTip(_optUseStatus_22, "Use the STATUS code")
        _optUseStatus_22.UseVisualStyleBackColor = False
        _optUseStatus_22.Visible = False
        _txtOrderStatusCodesAccept_11.AcceptsReturn = True
        _txtOrderStatusCodesAccept_11.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesAccept_11.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesAccept_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesAccept_11.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesAccept_11.Location = New System.Drawing.Point(40, 72)
        _txtOrderStatusCodesAccept_11.MaxLength = 0
        _txtOrderStatusCodesAccept_11.Name = "_txtOrderStatusCodesAccept_11"
        _txtOrderStatusCodesAccept_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesAccept_11.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesAccept_11.TabIndex = 500
        _txtOrderStatusCodesAccept_11.Tag = "txtOrderStatusCodesAccept"
        ToolTip1.SetToolTip(_txtOrderStatusCodesAccept_11, "Separate each value by a comma")
        _txtOrderStatusCodesIgnore_11.AcceptsReturn = True
        _txtOrderStatusCodesIgnore_11.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesIgnore_11.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesIgnore_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesIgnore_11.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesIgnore_11.Location = New System.Drawing.Point(40, 32)
        _txtOrderStatusCodesIgnore_11.MaxLength = 0
        _txtOrderStatusCodesIgnore_11.Name = "_txtOrderStatusCodesIgnore_11"
        _txtOrderStatusCodesIgnore_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesIgnore_11.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesIgnore_11.TabIndex = 499
        _txtOrderStatusCodesIgnore_11.Tag = "txtOrderStatusCodesIgnore"
        ToolTip1.SetToolTip(_txtOrderStatusCodesIgnore_11, "Separate each value by a comma")
        _txtOrderStatusCodesPending_11.AcceptsReturn = True
        _txtOrderStatusCodesPending_11.BackColor = System.Drawing.SystemColors.Window
        _txtOrderStatusCodesPending_11.Cursor = System.Windows.Forms.Cursors.IBeam
        _txtOrderStatusCodesPending_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _txtOrderStatusCodesPending_11.ForeColor = System.Drawing.SystemColors.WindowText
        _txtOrderStatusCodesPending_11.Location = New System.Drawing.Point(176, 120)
        _txtOrderStatusCodesPending_11.MaxLength = 0
        _txtOrderStatusCodesPending_11.Name = "_txtOrderStatusCodesPending_11"
        _txtOrderStatusCodesPending_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _txtOrderStatusCodesPending_11.Size = New System.Drawing.Size(129, 20)
        _txtOrderStatusCodesPending_11.TabIndex = 498
        _txtOrderStatusCodesPending_11.Tag = "txtOrderStatusCodesPending"
        ToolTip1.SetToolTip(_txtOrderStatusCodesPending_11, "Separate values by commas if found in the status code will mark the transaction as" &
        " pending")
        _Label60_11.BackColor = System.Drawing.SystemColors.Control
        _Label60_11.Cursor = System.Windows.Forms.Cursors.Default
        _Label60_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _Label60_11.ForeColor = System.Drawing.SystemColors.ControlText
        _Label60_11.Location = New System.Drawing.Point(16, 48)
        _Label60_11.Name = "_Label60_11"
        _Label60_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        _Label60_11.Size = New System.Drawing.Size(25, 25)
        _Label60_11.TabIndex = 507
        _Label60_11.Text = "OR"
        _lbl_131.BackColor = System.Drawing.SystemColors.Control
        _lbl_131.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_131.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_131.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_131.Location = New System.Drawing.Point(56, 56)
        _lbl_131.Name = "_lbl_131"
        _lbl_131.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_131.Size = New System.Drawing.Size(81, 17)
        _lbl_131.TabIndex = 506
        _lbl_131.Text = "Accept Codes"
        ToolTip1.SetToolTip(_lbl_131, "This is the status code in the order (i.e. for canceled) that is part of the order" &
        ".")
        _lbl_130.BackColor = System.Drawing.SystemColors.Control
        _lbl_130.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_130.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_130.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_130.Location = New System.Drawing.Point(56, 16)
        _lbl_130.Name = "_lbl_130"
        _lbl_130.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_130.Size = New System.Drawing.Size(81, 17)
        _lbl_130.TabIndex = 505
        _lbl_130.Text = "Ignore Codes"
        ToolTip1.SetToolTip(_lbl_130, "This is the status code in the order (i.e. for canceled) that is part of the order" &
        ".")
        _lbl_129.BackColor = System.Drawing.SystemColors.Control
        _lbl_129.Cursor = System.Windows.Forms.Cursors.Default
        _lbl_129.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _lbl_129.ForeColor = System.Drawing.SystemColors.ControlText
        _lbl_129.Location = New System.Drawing.Point(24, 120)
        _lbl_129.Name = "_lbl_129"
        _lbl_129.RightToLeft = System.Windows.Forms.RightToLeft.No
        _lbl_129.Size = New System.Drawing.Size(137, 17)
        _lbl_129.TabIndex = 504
        _lbl_129.Text = "Status Values for Pending"
        ToolTip1.SetToolTip(_lbl_129, "These status will override the Pending checkbox and set the transaction Pending (i" &
        "f supported)")
        _fraImportAs_11.BackColor = System.Drawing.SystemColors.Control
        _fraImportAs_11.Controls.Add(_txtOrderStatusCodesAs1_11)
        _fraImportAs_11.Controls.Add(_cboStatusAsType1_11)
        _fraImportAs_11.Controls.Add(_txtOrderStatusCodesAs2_11)
        _fraImportAs_11.Controls.Add(_cboStatusAsType2_11)
        _fraImportAs_11.Controls.Add(_chksStatusDelType1_11)
        _fraImportAs_11.Controls.Add(_txtOrderStatusCodesAs3_11)
        _fraImportAs_11.Controls.Add(_cboStatusAsType3_11)
        _fraImportAs_11.Controls.Add(_txtOrderStatusCodesAs4_11)
        _fraImportAs_11.Controls.Add(_cboStatusAsType4_11)
        _fraImportAs_11.Controls.Add(_chksStatusDelType2_11)
        _fraImportAs_11.Controls.Add(_chksStatusDelType3_11)
        _fraImportAs_11.Controls.Add(_chksStatusDelType4_11)
        _fraImportAs_11.Controls.Add(_lbl_128)
        _fraImportAs_11.Controls.Add(_lbl_127)
        _fraImportAs_11.Controls.Add(_lbl_126)
        _fraImportAs_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        _fraImportAs_11.ForeColor = System.Drawing.SystemColors.ControlText
    End Sub
#End Region
End Class
