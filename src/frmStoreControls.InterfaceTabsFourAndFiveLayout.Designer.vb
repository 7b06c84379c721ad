Partial Friend Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
		Me._fraImportAs_3.Size = New System.Drawing.Size(377, 169)
        Me._fraImportAs_3.TabIndex = 81
        Me._fraImportAs_3.TabStop = False
        Me._fraImportAs_3.Text = "Import into QBPOS As"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_3, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        Me._txtOrderStatusCodesAs1_3.AcceptsReturn = True
        Me._txtOrderStatusCodesAs1_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_3.Location = New System.Drawing.Point(154, 45)
        Me._txtOrderStatusCodesAs1_3.MaxLength = 0
        Me._txtOrderStatusCodesAs1_3.Name = "_txtOrderStatusCodesAs1_3"
        Me._txtOrderStatusCodesAs1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_3.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_3.TabIndex = 93
        Me._txtOrderStatusCodesAs1_3.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_3, "Separate each value by a comma")
        Me._cboStatusAsType1_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_3.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType1_3.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_3.Name = "_cboStatusAsType1_3"
        Me._cboStatusAsType1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_3.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType1_3.TabIndex = 92
        Me._cboStatusAsType1_3.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_3.AcceptsReturn = True
        Me._txtOrderStatusCodesAs2_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs2_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_3.Location = New System.Drawing.Point(154, 69)
        Me._txtOrderStatusCodesAs2_3.MaxLength = 0
        Me._txtOrderStatusCodesAs2_3.Name = "_txtOrderStatusCodesAs2_3"
        Me._txtOrderStatusCodesAs2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_3.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_3.TabIndex = 91
        Me._txtOrderStatusCodesAs2_3.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_3, "Separate each value by a comma")
        Me._cboStatusAsType2_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType2_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_3.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType2_3.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_3.Name = "_cboStatusAsType2_3"
        Me._cboStatusAsType2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_3.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType2_3.TabIndex = 90
        Me._cboStatusAsType2_3.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_3.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_3.Location = New System.Drawing.Point(354, 45)
        Me._chksStatusDelType1_3.Name = "_chksStatusDelType1_3"
        Me._chksStatusDelType1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_3.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_3.TabIndex = 89
        Me._chksStatusDelType1_3.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_3.Text = "Check1"
        Me._chksStatusDelType1_3.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAs3_3.AcceptsReturn = True
        Me._txtOrderStatusCodesAs3_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs3_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_3.Location = New System.Drawing.Point(154, 93)
        Me._txtOrderStatusCodesAs3_3.MaxLength = 0
        Me._txtOrderStatusCodesAs3_3.Name = "_txtOrderStatusCodesAs3_3"
        Me._txtOrderStatusCodesAs3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs3_3.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs3_3.TabIndex = 88
        Me._txtOrderStatusCodesAs3_3.Tag = "txtOrderStatusCodesAs3"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_3, "Separate each value by a comma")
        Me._cboStatusAsType3_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType3_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType3_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType3_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType3_3.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType3_3.Location = New System.Drawing.Point(8, 96)
        Me._cboStatusAsType3_3.Name = "_cboStatusAsType3_3"
        Me._cboStatusAsType3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType3_3.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType3_3.TabIndex = 87
        Me._cboStatusAsType3_3.Tag = "cboStatusAsType3"
        Me._txtOrderStatusCodesAs4_3.AcceptsReturn = True
        Me._txtOrderStatusCodesAs4_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs4_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs4_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs4_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs4_3.Location = New System.Drawing.Point(154, 117)
        Me._txtOrderStatusCodesAs4_3.MaxLength = 0
        Me._txtOrderStatusCodesAs4_3.Name = "_txtOrderStatusCodesAs4_3"
        Me._txtOrderStatusCodesAs4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs4_3.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs4_3.TabIndex = 86
        Me._txtOrderStatusCodesAs4_3.Tag = "txtOrderStatusCodesAs4"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_3, "Separate each value by a comma")
        Me._cboStatusAsType4_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType4_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType4_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType4_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType4_3.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType4_3.Location = New System.Drawing.Point(8, 120)
        Me._cboStatusAsType4_3.Name = "_cboStatusAsType4_3"
        Me._cboStatusAsType4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType4_3.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType4_3.TabIndex = 85
        Me._cboStatusAsType4_3.Tag = "cboStatusAsType4"
        Me._chksStatusDelType2_3.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType2_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType2_3.Location = New System.Drawing.Point(354, 69)
        Me._chksStatusDelType2_3.Name = "_chksStatusDelType2_3"
        Me._chksStatusDelType2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType2_3.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType2_3.TabIndex = 84
        Me._chksStatusDelType2_3.Tag = "chksStatusDelType2"
        Me._chksStatusDelType2_3.Text = "Check1"
        Me._chksStatusDelType2_3.UseVisualStyleBackColor = False
        Me._chksStatusDelType3_3.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType3_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType3_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType3_3.Location = New System.Drawing.Point(354, 93)
        Me._chksStatusDelType3_3.Name = "_chksStatusDelType3_3"
        Me._chksStatusDelType3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType3_3.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType3_3.TabIndex = 83
        Me._chksStatusDelType3_3.Tag = "chksStatusDelType3"
        Me._chksStatusDelType3_3.Text = "Check1"
        Me._chksStatusDelType3_3.UseVisualStyleBackColor = False
        Me._chksStatusDelType4_3.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType4_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType4_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType4_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType4_3.Location = New System.Drawing.Point(354, 117)
        Me._chksStatusDelType4_3.Name = "_chksStatusDelType4_3"
        Me._chksStatusDelType4_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType4_3.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType4_3.TabIndex = 82
        Me._chksStatusDelType4_3.Tag = "chksStatusDelType4"
        Me._chksStatusDelType4_3.Text = "Check1"
        Me._chksStatusDelType4_3.UseVisualStyleBackColor = False
        Me._lbl_39.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_39.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_39.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_39.Location = New System.Drawing.Point(104, 16)
        Me._lbl_39.Name = "_lbl_39"
        Me._lbl_39.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_39.Size = New System.Drawing.Size(185, 17)
        Me._lbl_39.TabIndex = 96
        Me._lbl_39.Text = "Status Codes (separated by commas)"
        Me._lbl_38.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_38.Location = New System.Drawing.Point(8, 16)
        Me._lbl_38.Name = "_lbl_38"
        Me._lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_38.Size = New System.Drawing.Size(81, 17)
        Me._lbl_38.TabIndex = 95
        Me._lbl_38.Text = "Transtype"
        Me._lbl_37.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_37.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_37.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_37.Location = New System.Drawing.Point(296, 16)
        Me._lbl_37.Name = "_lbl_37"
        Me._lbl_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_37.Size = New System.Drawing.Size(41, 25)
        Me._lbl_37.TabIndex = 94
        Me._lbl_37.Text = "Delete Previous"
        Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_3.Controls.Add(_cboCFCustOrderID_3)
        Me._Frame1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_3.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_3.Name = "_Frame1_3"
        Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_3.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_3.TabIndex = 79
        Me._Frame1_3.TabStop = False
        Me._Frame1_3.Text = "OrderID Custom Field"
        Me._Frame1_3.Visible = False
        Me._cboCFCustOrderID_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustOrderID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_3.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_3.Name = "_cboCFCustOrderID_3"
        Me._cboCFCustOrderID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_3.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_3.TabIndex = 80
        Me._cboCFCustOrderID_3.Tag = "cboCFCustOrderID"
        Me._Frame2_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_3.Controls.Add(_cboTemplateInvoice_3)
        Me._Frame2_3.Controls.Add(_cboTemplateSalesReceipt_3)
        Me._Frame2_3.Controls.Add(_cboTemplateSalesOrder_3)
        Me._Frame2_3.Controls.Add(_cboTemplateEstimate_3)
        Me._Frame2_3.Controls.Add(_lbl_36)
        Me._Frame2_3.Controls.Add(_lbl_35)
        Me._Frame2_3.Controls.Add(_lbl_34)
        Me._Frame2_3.Controls.Add(_lbl_33)
        Me._Frame2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_3.Location = New System.Drawing.Point(-8, 282)
        Me._Frame2_3.Name = "_Frame2_3"
        Me._Frame2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_3.Size = New System.Drawing.Size(377, 145)
        Me._Frame2_3.TabIndex = 70
        Me._Frame2_3.TabStop = False
        Me._Frame2_3.Text = "Templates"
        Me._Frame2_3.Visible = False
        Me._cboTemplateInvoice_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateInvoice_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_3.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_3.Name = "_cboTemplateInvoice_3"
        Me._cboTemplateInvoice_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_3.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_3.TabIndex = 74
        Me._cboTemplateInvoice_3.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_3, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesReceipt_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_3.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_3.Name = "_cboTemplateSalesReceipt_3"
        Me._cboTemplateSalesReceipt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_3.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_3.TabIndex = 73
        Me._cboTemplateSalesReceipt_3.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_3, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateSalesOrder_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_3.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_3.Name = "_cboTemplateSalesOrder_3"
        Me._cboTemplateSalesOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_3.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_3.TabIndex = 72
        Me._cboTemplateSalesOrder_3.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_3, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_3.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_3.Name = "_cboTemplateEstimate_3"
        Me._cboTemplateEstimate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_3.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_3.TabIndex = 71
        Me._cboTemplateEstimate_3.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_3, "This Template will be used on the sales transactions that are created")
        Me._lbl_36.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_36.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_36.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_36.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_36.Location = New System.Drawing.Point(16, 24)
        Me._lbl_36.Name = "_lbl_36"
        Me._lbl_36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_36.Size = New System.Drawing.Size(49, 17)
        Me._lbl_36.TabIndex = 78
        Me._lbl_36.Text = "Invoice"
        Me._lbl_35.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_35.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_35.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_35.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_35.Location = New System.Drawing.Point(16, 48)
        Me._lbl_35.Name = "_lbl_35"
        Me._lbl_35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_35.Size = New System.Drawing.Size(49, 17)
        Me._lbl_35.TabIndex = 77
        Me._lbl_35.Text = "Sales Rpt"
        Me._lbl_34.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_34.Location = New System.Drawing.Point(16, 72)
        Me._lbl_34.Name = "_lbl_34"
        Me._lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_34.Size = New System.Drawing.Size(49, 17)
        Me._lbl_34.TabIndex = 76
        Me._lbl_34.Text = "Sales Ord"
        Me._lbl_33.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_33.Location = New System.Drawing.Point(16, 96)
        Me._lbl_33.Name = "_lbl_33"
        Me._lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_33.Size = New System.Drawing.Size(49, 17)
        Me._lbl_33.TabIndex = 75
        Me._lbl_33.Text = "Estimate"
        Me._Frame3_3.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_3.Controls.Add(_optStoreSpNumNone_3)
        Me._Frame3_3.Controls.Add(_optStoreSpNumRefNo_3)
        Me._Frame3_3.Controls.Add(_txtStoreSpNumRefNo_3)
        Me._Frame3_3.Controls.Add(_optStoreSpNumCF_3)
        Me._Frame3_3.Controls.Add(_cboCFCustStoreSpNum_3)
        Me._Frame3_3.Controls.Add(_chkCFCustStoreSpNumUpdCust_3)
        Me._Frame3_3.Controls.Add(_lblStoreSpNumMinDigits_3)
        Me._Frame3_3.Controls.Add(_lbl_32)
        Me._Frame3_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_3.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_3.Name = "_Frame3_3"
        Me._Frame3_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_3.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_3.TabIndex = 60
        Me._Frame3_3.TabStop = False
        Me._Frame3_3.Text = "Special Reference Numbering"
        Me.ToolTip1.SetToolTip(Me._Frame3_3, "(Gold Edition or Better)")
        Me._Frame3_3.Visible = False
        Me._optStoreSpNumNone_3.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_3.Checked = True
        Me._optStoreSpNumNone_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_3.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_3.Name = "_optStoreSpNumNone_3"
        Me._optStoreSpNumNone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_3.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_3.TabIndex = 67
        Me._optStoreSpNumNone_3.TabStop = True
        Me._optStoreSpNumNone_3.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_3.Text = "None"
        Me._optStoreSpNumNone_3.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_3.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_3.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_3.Name = "_optStoreSpNumRefNo_3"
        Me._optStoreSpNumRefNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_3.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_3.TabIndex = 66
        Me._optStoreSpNumRefNo_3.TabStop = True
        Me._optStoreSpNumRefNo_3.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_3.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_3.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_3.Visible = False
        Me._txtStoreSpNumRefNo_3.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_3.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_3.MaxLength = 0
        Me._txtStoreSpNumRefNo_3.Name = "_txtStoreSpNumRefNo_3"
        Me._txtStoreSpNumRefNo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_3.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_3.TabIndex = 65
        Me._txtStoreSpNumRefNo_3.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_3.Visible = False
        Me._optStoreSpNumCF_3.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_3.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_3.Name = "_optStoreSpNumCF_3"
        Me._optStoreSpNumCF_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_3.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_3.TabIndex = 64
        Me._optStoreSpNumCF_3.TabStop = True
        Me._optStoreSpNumCF_3.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_3.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_3.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_3.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_3.Name = "_cboCFCustStoreSpNum_3"
        Me._cboCFCustStoreSpNum_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_3.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_3.TabIndex = 63
        Me._cboCFCustStoreSpNum_3.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_3.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_3.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_3.Name = "_chkCFCustStoreSpNumUpdCust_3"
        Me._chkCFCustStoreSpNumUpdCust_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_3.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_3.TabIndex = 61
        Me._chkCFCustStoreSpNumUpdCust_3.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_3.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_3.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_3.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_3.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_3.Name = "_lblStoreSpNumMinDigits_3"
        Me._lblStoreSpNumMinDigits_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_3.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_3.TabIndex = 69
        Me._lblStoreSpNumMinDigits_3.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_3.Text = "5"
        Me._lblStoreSpNumMinDigits_3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_32.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_32.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_32.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_32.Location = New System.Drawing.Point(264, 16)
        Me._lbl_32.Name = "_lbl_32"
        Me._lbl_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_32.Size = New System.Drawing.Size(57, 17)
        Me._lbl_32.TabIndex = 68
        Me._lbl_32.Text = "Min Digits"
        Me._SSTab1_TabPage4.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage4.Controls.Add(_fraBase_4)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Interface  5"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        Me._fraBase_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_4.Controls.Add(_fraOrderStatus_4)
        Me._fraBase_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_4.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_4.Name = "_fraBase_4"
        Me._fraBase_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_4.Size = New System.Drawing.Size(803, 449)
        Me._fraBase_4.TabIndex = 108
        Me._fraBase_4.TabStop = False
        Me._fraOrderStatus_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_4.Controls.Add(_chkDynaTrnsCMifNegMakePos_4)
        Me._fraOrderStatus_4.Controls.Add(_Frame10_4)
        Me._fraOrderStatus_4.Controls.Add(_fraImportAs_4)
        Me._fraOrderStatus_4.Controls.Add(_Frame1_4)
        Me._fraOrderStatus_4.Controls.Add(_Frame2_4)
        Me._fraOrderStatus_4.Controls.Add(_Frame3_4)
        Me._fraOrderStatus_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_4.Location = New System.Drawing.Point(8, 16)
        Me._fraOrderStatus_4.Name = "_fraOrderStatus_4"
        Me._fraOrderStatus_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_4.Size = New System.Drawing.Size(789, 433)
        Me._fraOrderStatus_4.TabIndex = 109
        Me._fraOrderStatus_4.TabStop = False
        Me._fraOrderStatus_4.Text = "Order Status Values"
        Me._chkDynaTrnsCMifNegMakePos_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkDynaTrnsCMifNegMakePos_4.Checked = True
        Me._chkDynaTrnsCMifNegMakePos_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDynaTrnsCMifNegMakePos_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDynaTrnsCMifNegMakePos_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDynaTrnsCMifNegMakePos_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDynaTrnsCMifNegMakePos_4.Location = New System.Drawing.Point(16, 207)
        Me._chkDynaTrnsCMifNegMakePos_4.Name = "_chkDynaTrnsCMifNegMakePos_4"
        Me._chkDynaTrnsCMifNegMakePos_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDynaTrnsCMifNegMakePos_4.Size = New System.Drawing.Size(185, 33)
        Me._chkDynaTrnsCMifNegMakePos_4.TabIndex = 260
        Me._chkDynaTrnsCMifNegMakePos_4.Tag = "chkDynaTrnsCMifNegMakePos"
        Me._chkDynaTrnsCMifNegMakePos_4.Text = "Make Qty and Amounts Positive for Credit Memos"
        Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_4, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
        Me._chkDynaTrnsCMifNegMakePos_4.UseVisualStyleBackColor = False
        Me._Frame10_4.BackColor = System.Drawing.SystemColors.Control
        Me._Frame10_4.Controls.Add(_chkStatusIgnoreIfBlank_4)
        Me._Frame10_4.Controls.Add(_optUseStatus_9)
        Me._Frame10_4.Controls.Add(_optUseStatus_8)
        Me._Frame10_4.Controls.Add(_txtOrderStatusCodesAccept_4)
        Me._Frame10_4.Controls.Add(_txtOrderStatusCodesIgnore_4)
        Me._Frame10_4.Controls.Add(_txtOrderStatusCodesPending_4)
        Me._Frame10_4.Controls.Add(_Label60_4)
        Me._Frame10_4.Controls.Add(_lbl_53)
        Me._Frame10_4.Controls.Add(_lbl_52)
        Me._Frame10_4.Controls.Add(_lbl_51)
        Me._Frame10_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame10_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_4.Location = New System.Drawing.Point(384, 282)
        Me._Frame10_4.Name = "_Frame10_4"
        Me._Frame10_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_4.Size = New System.Drawing.Size(337, 145)
        Me._Frame10_4.TabIndex = 147
        Me._Frame10_4.TabStop = False
        Me._Frame10_4.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_4, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
                " Better)")
        Me._Frame10_4.Visible = False
        Me._chkStatusIgnoreIfBlank_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_4.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_4.Name = "_chkStatusIgnoreIfBlank_4"
        Me._chkStatusIgnoreIfBlank_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_4.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_4.TabIndex = 153
        Me._chkStatusIgnoreIfBlank_4.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_4.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_4.UseVisualStyleBackColor = False
        Me._optUseStatus_9.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_9.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_9.Name = "_optUseStatus_9"
        Me._optUseStatus_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_9.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_9.TabIndex = 152
        Me._optUseStatus_9.TabStop = True
        Me._optUseStatus_9.Tag = "optUseStatus"
        Me._optUseStatus_9.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_9, "Use the ORDER Code")
        Me._optUseStatus_9.UseVisualStyleBackColor = False
        Me._optUseStatus_9.Visible = False
        Me._optUseStatus_8.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optUseStatus_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_8.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_8.Name = "_optUseStatus_8"
        Me._optUseStatus_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_8.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_8.TabIndex = 151
        Me._optUseStatus_8.TabStop = True
        Me._optUseStatus_8.Tag = "optUseStatus"
        Me._optUseStatus_8.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_8, "Use the STATUS code")
        Me._optUseStatus_8.UseVisualStyleBackColor = False
        Me._optUseStatus_8.Visible = False
        Me._txtOrderStatusCodesAccept_4.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_4.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_4.MaxLength = 0
        Me._txtOrderStatusCodesAccept_4.Name = "_txtOrderStatusCodesAccept_4"
        Me._txtOrderStatusCodesAccept_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_4.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_4.TabIndex = 150
        Me._txtOrderStatusCodesAccept_4.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_4, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_4.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_4.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_4.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_4.Name = "_txtOrderStatusCodesIgnore_4"
        Me._txtOrderStatusCodesIgnore_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_4.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_4.TabIndex = 149
        Me._txtOrderStatusCodesIgnore_4.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_4, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_4.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_4.Location = New System.Drawing.Point(176, 120)
        Me._txtOrderStatusCodesPending_4.MaxLength = 0
        Me._txtOrderStatusCodesPending_4.Name = "_txtOrderStatusCodesPending_4"
        Me._txtOrderStatusCodesPending_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_4.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesPending_4.TabIndex = 148
        Me._txtOrderStatusCodesPending_4.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_4, "Separate values by commas if found in the status code will mark the transaction as" &
                " pending")
        Me._Label60_4.AutoSize = True
        Me._Label60_4.BackColor = System.Drawing.SystemColors.Control
        Me._Label60_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label60_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label60_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label60_4.Location = New System.Drawing.Point(16, 48)
        Me._Label60_4.Name = "_Label60_4"
        Me._Label60_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label60_4.Size = New System.Drawing.Size(33, 19)
        Me._Label60_4.TabIndex = 157
        Me._Label60_4.Text = "OR"
        Me._lbl_53.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_53.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_53.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_53.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_53.Location = New System.Drawing.Point(56, 56)
        Me._lbl_53.Name = "_lbl_53"
        Me._lbl_53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_53.Size = New System.Drawing.Size(81, 17)
        Me._lbl_53.TabIndex = 156
        Me._lbl_53.Text = "Accept Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_53, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
                "r.")
        Me._lbl_52.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_52.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_52.Location = New System.Drawing.Point(56, 16)
        Me._lbl_52.Name = "_lbl_52"
        Me._lbl_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_52.Size = New System.Drawing.Size(81, 17)
        Me._lbl_52.TabIndex = 155
        Me._lbl_52.Text = "Ignore Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_52, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
                "r.")
        Me._lbl_51.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_51.Location = New System.Drawing.Point(24, 120)
        Me._lbl_51.Name = "_lbl_51"
        Me._lbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_51.Size = New System.Drawing.Size(137, 17)
        Me._lbl_51.TabIndex = 154
        Me._lbl_51.Text = "Status Values for Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_51, "These status will override the Pending checkbox and set the transaction Pending (" &
                "if supported)")
        Me._fraImportAs_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraImportAs_4.Controls.Add(_txtOrderStatusCodesAs1_4)
        Me._fraImportAs_4.Controls.Add(_cboStatusAsType1_4)
        Me._fraImportAs_4.Controls.Add(_txtOrderStatusCodesAs2_4)
        Me._fraImportAs_4.Controls.Add(_cboStatusAsType2_4)
        Me._fraImportAs_4.Controls.Add(_chksStatusDelType1_4)
        Me._fraImportAs_4.Controls.Add(_txtOrderStatusCodesAs3_4)
        Me._fraImportAs_4.Controls.Add(_cboStatusAsType3_4)
        Me._fraImportAs_4.Controls.Add(_txtOrderStatusCodesAs4_4)
        Me._fraImportAs_4.Controls.Add(_cboStatusAsType4_4)
        Me._fraImportAs_4.Controls.Add(_chksStatusDelType2_4)
        Me._fraImportAs_4.Controls.Add(_chksStatusDelType3_4)
        Me._fraImportAs_4.Controls.Add(_chksStatusDelType4_4)
        Me._fraImportAs_4.Controls.Add(_lbl_50)
        Me._fraImportAs_4.Controls.Add(_lbl_49)
        Me._fraImportAs_4.Controls.Add(_lbl_48)
        Me._fraImportAs_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraImportAs_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraImportAs_4.Location = New System.Drawing.Point(8, 16)
        Me._fraImportAs_4.Name = "_fraImportAs_4"
        Me._fraImportAs_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraImportAs_4.Size = New System.Drawing.Size(377, 169)
        Me._fraImportAs_4.TabIndex = 131
        Me._fraImportAs_4.TabStop = False
        Me._fraImportAs_4.Text = "Import into QBPOS As:"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_4, "Select the type of transaction the order is to generate (Gold Edition or Better)")
        Me._txtOrderStatusCodesAs1_4.AcceptsReturn = True
        Me._txtOrderStatusCodesAs1_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_4.Location = New System.Drawing.Point(160, 48)
        Me._txtOrderStatusCodesAs1_4.MaxLength = 0
        Me._txtOrderStatusCodesAs1_4.Name = "_txtOrderStatusCodesAs1_4"
        Me._txtOrderStatusCodesAs1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_4.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_4.TabIndex = 143
        Me._txtOrderStatusCodesAs1_4.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_4, "Separate each value by a comma")
        Me._cboStatusAsType1_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_4.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType1_4.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_4.Name = "_cboStatusAsType1_4"
        Me._cboStatusAsType1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_4.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType1_4.TabIndex = 142
        Me._cboStatusAsType1_4.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_4.AcceptsReturn = True
        Me._txtOrderStatusCodesAs2_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs2_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_4.Location = New System.Drawing.Point(160, 72)
        Me._txtOrderStatusCodesAs2_4.MaxLength = 0
        Me._txtOrderStatusCodesAs2_4.Name = "_txtOrderStatusCodesAs2_4"
        Me._txtOrderStatusCodesAs2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_4.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_4.TabIndex = 141
        Me._txtOrderStatusCodesAs2_4.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_4, "Separate each value by a comma")
        Me._cboStatusAsType2_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboStatusAsType2_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_4.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
        Me._cboStatusAsType2_4.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_4.Name = "_cboStatusAsType2_4"
        Me._cboStatusAsType2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_4.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType2_4.TabIndex = 140
        Me._cboStatusAsType2_4.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_4.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chksStatusDelType1_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_4.Location = New System.Drawing.Point(360, 48)
        Me._chksStatusDelType1_4.Name = "_chksStatusDelType1_4"
        Me._chksStatusDelType1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_4.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_4.TabIndex = 139
        Me._chksStatusDelType1_4.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_4.Text = "Check1"
        Me._chksStatusDelType1_4.UseVisualStyleBackColor = False
        Me._txtOrderStatusCodesAs3_4.AcceptsReturn = True
        Me._txtOrderStatusCodesAs3_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAs3_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_4.Location = New System.Drawing.Point(160, 96)
        Me._txtOrderStatusCodesAs3_4.MaxLength = 0
        Me._txtOrderStatusCodesAs3_4.Name = "_txtOrderStatusCodesAs3_4"
        Me._txtOrderStatusCodesAs3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub
#End Region
End Class
