Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Me._lbl_62.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_62.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_62.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_62.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_62.Location = New System.Drawing.Point(104, 16)
		Me._lbl_62.Name = "_lbl_62"
		Me._lbl_62.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_62.Size = New System.Drawing.Size(185, 17)
		Me._lbl_62.TabIndex = 196
		Me._lbl_62.Text = "Status Codes (separated by commas)"
		Me._lbl_61.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_61.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_61.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_61.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_61.Location = New System.Drawing.Point(8, 16)
		Me._lbl_61.Name = "_lbl_61"
		Me._lbl_61.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_61.Size = New System.Drawing.Size(81, 17)
		Me._lbl_61.TabIndex = 195
		Me._lbl_61.Text = "Transtype"
		Me._lbl_60.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_60.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_60.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_60.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_60.Location = New System.Drawing.Point(296, 16)
		Me._lbl_60.Name = "_lbl_60"
		Me._lbl_60.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_60.Size = New System.Drawing.Size(41, 25)
		Me._lbl_60.TabIndex = 194
		Me._lbl_60.Text = "Delete Previous"
		Me._Frame1_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_5.Controls.Add(Me._cboCFCustOrderID_5)
		Me._Frame1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_5.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_5.Name = "_Frame1_5"
		Me._Frame1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_5.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_5.TabIndex = 179
		Me._Frame1_5.TabStop = False
		Me._Frame1_5.Text = "OrderID Custom Field"
		Me._cboCFCustOrderID_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_5.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_5.Name = "_cboCFCustOrderID_5"
		Me._cboCFCustOrderID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_5.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_5.TabIndex = 180
		Me._cboCFCustOrderID_5.Tag = "cboCFCustOrderID"
		Me._Frame2_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_5.Controls.Add(Me._cboTemplateInvoice_5)
		Me._Frame2_5.Controls.Add(Me._cboTemplateSalesReceipt_5)
		Me._Frame2_5.Controls.Add(Me._cboTemplateSalesOrder_5)
		Me._Frame2_5.Controls.Add(Me._cboTemplateEstimate_5)
		Me._Frame2_5.Controls.Add(Me._lbl_59)
		Me._Frame2_5.Controls.Add(Me._lbl_58)
		Me._Frame2_5.Controls.Add(Me._lbl_57)
		Me._Frame2_5.Controls.Add(Me._lbl_56)
		Me._Frame2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_5.Location = New System.Drawing.Point(8, 277)
		Me._Frame2_5.Name = "_Frame2_5"
		Me._Frame2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_5.Size = New System.Drawing.Size(377, 145)
		Me._Frame2_5.TabIndex = 170
		Me._Frame2_5.TabStop = False
		Me._Frame2_5.Text = "Templates"
		Me._cboTemplateInvoice_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_5.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_5.Name = "_cboTemplateInvoice_5"
		Me._cboTemplateInvoice_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_5.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_5.TabIndex = 174
		Me._cboTemplateInvoice_5.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_5, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesReceipt_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesReceipt_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesReceipt_5.Location = New System.Drawing.Point(88, 48)
		Me._cboTemplateSalesReceipt_5.Name = "_cboTemplateSalesReceipt_5"
		Me._cboTemplateSalesReceipt_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesReceipt_5.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesReceipt_5.TabIndex = 173
		Me._cboTemplateSalesReceipt_5.Tag = "cboTemplateSalesReceipt"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_5, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesOrder_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesOrder_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesOrder_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesOrder_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesOrder_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesOrder_5.Location = New System.Drawing.Point(88, 72)
		Me._cboTemplateSalesOrder_5.Name = "_cboTemplateSalesOrder_5"
		Me._cboTemplateSalesOrder_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesOrder_5.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesOrder_5.TabIndex = 172
		Me._cboTemplateSalesOrder_5.Tag = "cboTemplateSalesOrder"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_5, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateEstimate_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateEstimate_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateEstimate_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateEstimate_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateEstimate_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateEstimate_5.Location = New System.Drawing.Point(88, 96)
		Me._cboTemplateEstimate_5.Name = "_cboTemplateEstimate_5"
		Me._cboTemplateEstimate_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateEstimate_5.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateEstimate_5.TabIndex = 171
		Me._cboTemplateEstimate_5.Tag = "cboTemplateEstimate"
		Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_5, "This Template will be used on the sales transactions that are created")
		Me._lbl_59.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_59.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_59.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_59.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_59.Location = New System.Drawing.Point(16, 24)
		Me._lbl_59.Name = "_lbl_59"
		Me._lbl_59.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_59.Size = New System.Drawing.Size(49, 17)
		Me._lbl_59.TabIndex = 178
		Me._lbl_59.Text = "Invoice"
		Me._lbl_58.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_58.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_58.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_58.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_58.Location = New System.Drawing.Point(16, 48)
		Me._lbl_58.Name = "_lbl_58"
		Me._lbl_58.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_58.Size = New System.Drawing.Size(49, 17)
		Me._lbl_58.TabIndex = 177
		Me._lbl_58.Text = "Sales Rpt"
		Me._lbl_57.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_57.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_57.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_57.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_57.Location = New System.Drawing.Point(16, 72)
		Me._lbl_57.Name = "_lbl_57"
		Me._lbl_57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_57.Size = New System.Drawing.Size(49, 17)
		Me._lbl_57.TabIndex = 176
		Me._lbl_57.Text = "Sales Ord"
		Me._lbl_56.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_56.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_56.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_56.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_56.Location = New System.Drawing.Point(16, 96)
		Me._lbl_56.Name = "_lbl_56"
		Me._lbl_56.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_56.Size = New System.Drawing.Size(49, 17)
		Me._lbl_56.TabIndex = 175
		Me._lbl_56.Text = "Estimate"
		Me._Frame3_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_5.Controls.Add(Me._optStoreSpNumNone_5)
		Me._Frame3_5.Controls.Add(Me._optStoreSpNumRefNo_5)
		Me._Frame3_5.Controls.Add(Me._txtStoreSpNumRefNo_5)
		Me._Frame3_5.Controls.Add(Me._optStoreSpNumCF_5)
		Me._Frame3_5.Controls.Add(Me._cboCFCustStoreSpNum_5)
		Me._Frame3_5.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_5)
		Me._Frame3_5.Controls.Add(Me._lblStoreSpNumMinDigits_5)
		Me._Frame3_5.Controls.Add(Me._lbl_55)
		Me._Frame3_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3_5.Location = New System.Drawing.Point(384, 80)
		Me._Frame3_5.Name = "_Frame3_5"
		Me._Frame3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_5.Size = New System.Drawing.Size(337, 105)
		Me._Frame3_5.TabIndex = 160
		Me._Frame3_5.TabStop = False
		Me._Frame3_5.Text = "Special Reference Numbering"
		Me.ToolTip1.SetToolTip(Me._Frame3_5, "(Gold Edition or Better)")
		Me._optStoreSpNumNone_5.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumNone_5.Checked = True
		Me._optStoreSpNumNone_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumNone_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumNone_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumNone_5.Location = New System.Drawing.Point(8, 16)
		Me._optStoreSpNumNone_5.Name = "_optStoreSpNumNone_5"
		Me._optStoreSpNumNone_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumNone_5.Size = New System.Drawing.Size(89, 17)
		Me._optStoreSpNumNone_5.TabIndex = 167
		Me._optStoreSpNumNone_5.TabStop = True
		Me._optStoreSpNumNone_5.Tag = "optStoreSpNumNone"
		Me._optStoreSpNumNone_5.Text = "None"
		Me._optStoreSpNumNone_5.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_5.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumRefNo_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumRefNo_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumRefNo_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumRefNo_5.Location = New System.Drawing.Point(8, 32)
		Me._optStoreSpNumRefNo_5.Name = "_optStoreSpNumRefNo_5"
		Me._optStoreSpNumRefNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumRefNo_5.Size = New System.Drawing.Size(97, 25)
		Me._optStoreSpNumRefNo_5.TabIndex = 166
		Me._optStoreSpNumRefNo_5.TabStop = True
		Me._optStoreSpNumRefNo_5.Tag = "optStoreSpNumRefNo"
		Me._optStoreSpNumRefNo_5.Text = "Use Reference numbers below"
		Me._optStoreSpNumRefNo_5.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_5.Visible = False
		Me._txtStoreSpNumRefNo_5.AcceptsReturn = True
		Me._txtStoreSpNumRefNo_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreSpNumRefNo_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreSpNumRefNo_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreSpNumRefNo_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreSpNumRefNo_5.Location = New System.Drawing.Point(128, 32)
		Me._txtStoreSpNumRefNo_5.MaxLength = 0
		Me._txtStoreSpNumRefNo_5.Name = "_txtStoreSpNumRefNo_5"
		Me._txtStoreSpNumRefNo_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreSpNumRefNo_5.Size = New System.Drawing.Size(89, 20)
		Me._txtStoreSpNumRefNo_5.TabIndex = 165
		Me._txtStoreSpNumRefNo_5.Tag = "txtStoreSpNumRefNo"
		Me._txtStoreSpNumRefNo_5.Visible = False
		Me._optStoreSpNumCF_5.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumCF_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumCF_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumCF_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumCF_5.Location = New System.Drawing.Point(8, 56)
		Me._optStoreSpNumCF_5.Name = "_optStoreSpNumCF_5"
		Me._optStoreSpNumCF_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumCF_5.Size = New System.Drawing.Size(161, 17)
		Me._optStoreSpNumCF_5.TabIndex = 164
		Me._optStoreSpNumCF_5.TabStop = True
		Me._optStoreSpNumCF_5.Tag = "optStoreSpNumCF"
		Me._optStoreSpNumCF_5.Text = "Use Custom Field below "
		Me._optStoreSpNumCF_5.UseVisualStyleBackColor = False
		Me._cboCFCustStoreSpNum_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustStoreSpNum_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustStoreSpNum_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustStoreSpNum_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustStoreSpNum_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustStoreSpNum_5.Location = New System.Drawing.Point(8, 72)
		Me._cboCFCustStoreSpNum_5.Name = "_cboCFCustStoreSpNum_5"
		Me._cboCFCustStoreSpNum_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustStoreSpNum_5.Size = New System.Drawing.Size(169, 22)
		Me._cboCFCustStoreSpNum_5.TabIndex = 163
		Me._cboCFCustStoreSpNum_5.Tag = "cboCFCustStoreSpNum"
		Me._chkCFCustStoreSpNumUpdCust_5.BackColor = System.Drawing.SystemColors.Control
		Me._chkCFCustStoreSpNumUpdCust_5.Checked = True
		Me._chkCFCustStoreSpNumUpdCust_5.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkCFCustStoreSpNumUpdCust_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCFCustStoreSpNumUpdCust_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCFCustStoreSpNumUpdCust_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCFCustStoreSpNumUpdCust_5.Location = New System.Drawing.Point(184, 72)
		Me._chkCFCustStoreSpNumUpdCust_5.Name = "_chkCFCustStoreSpNumUpdCust_5"
		Me._chkCFCustStoreSpNumUpdCust_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCFCustStoreSpNumUpdCust_5.Size = New System.Drawing.Size(145, 35)
		Me._chkCFCustStoreSpNumUpdCust_5.TabIndex = 161
		Me._chkCFCustStoreSpNumUpdCust_5.Tag = "chkCFCustStoreSpNumUpdCust"
		Me._chkCFCustStoreSpNumUpdCust_5.Text = "Update Customer for Every Trans"
		Me._chkCFCustStoreSpNumUpdCust_5.UseVisualStyleBackColor = False
		Me._lblStoreSpNumMinDigits_5.BackColor = System.Drawing.SystemColors.Control
		Me._lblStoreSpNumMinDigits_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblStoreSpNumMinDigits_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblStoreSpNumMinDigits_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblStoreSpNumMinDigits_5.Location = New System.Drawing.Point(256, 40)
		Me._lblStoreSpNumMinDigits_5.Name = "_lblStoreSpNumMinDigits_5"
		Me._lblStoreSpNumMinDigits_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblStoreSpNumMinDigits_5.Size = New System.Drawing.Size(31, 17)
		Me._lblStoreSpNumMinDigits_5.TabIndex = 169
		Me._lblStoreSpNumMinDigits_5.Tag = "lblStoreSpNumMinDigits"
		Me._lblStoreSpNumMinDigits_5.Text = "5"
		Me._lblStoreSpNumMinDigits_5.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_55.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_55.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_55.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_55.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_55.Location = New System.Drawing.Point(264, 16)
		Me._lbl_55.Name = "_lbl_55"
		Me._lbl_55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_55.Size = New System.Drawing.Size(57, 17)
		Me._lbl_55.TabIndex = 168
		Me._lbl_55.Text = "Min Digits"
		Me._SSTab1_TabPage6.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage6.Controls.Add(Me._fraBase_6)
		Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
		Me._SSTab1_TabPage6.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage6.TabIndex = 6
		Me._SSTab1_TabPage6.Text = "Interface  7"
		Me._SSTab1_TabPage6.UseVisualStyleBackColor = True
		Me._fraBase_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_6.Controls.Add(Me._fraOrderStatus_6)
		Me._fraBase_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_6.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_6.Name = "_fraBase_6"
		Me._fraBase_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_6.Size = New System.Drawing.Size(803, 449)
		Me._fraBase_6.TabIndex = 208
		Me._fraBase_6.TabStop = False
		Me._fraOrderStatus_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_6.Controls.Add(Me._chkDynaTrnsCMifNegMakePos_6)
		Me._fraOrderStatus_6.Controls.Add(Me._Frame10_6)
		Me._fraOrderStatus_6.Controls.Add(Me._fraImportAs_6)
		Me._fraOrderStatus_6.Controls.Add(Me._Frame1_6)
		Me._fraOrderStatus_6.Controls.Add(Me._Frame2_6)
		Me._fraOrderStatus_6.Controls.Add(Me._Frame3_6)
		Me._fraOrderStatus_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_6.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_6.Name = "_fraOrderStatus_6"
		Me._fraOrderStatus_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_6.Size = New System.Drawing.Size(729, 353)
		Me._fraOrderStatus_6.TabIndex = 209
		Me._fraOrderStatus_6.TabStop = False
		Me._fraOrderStatus_6.Text = "Order Status Values"
		Me._chkDynaTrnsCMifNegMakePos_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkDynaTrnsCMifNegMakePos_6.Checked = True
		Me._chkDynaTrnsCMifNegMakePos_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDynaTrnsCMifNegMakePos_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDynaTrnsCMifNegMakePos_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDynaTrnsCMifNegMakePos_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDynaTrnsCMifNegMakePos_6.Location = New System.Drawing.Point(16, 207)
		Me._chkDynaTrnsCMifNegMakePos_6.Name = "_chkDynaTrnsCMifNegMakePos_6"
		Me._chkDynaTrnsCMifNegMakePos_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDynaTrnsCMifNegMakePos_6.Size = New System.Drawing.Size(185, 33)
		Me._chkDynaTrnsCMifNegMakePos_6.TabIndex = 262
		Me._chkDynaTrnsCMifNegMakePos_6.Tag = "chkDynaTrnsCMifNegMakePos"
		Me._chkDynaTrnsCMifNegMakePos_6.Text = "Make Qty and Amounts Positive for Credit Memos"
		Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_6, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
		Me._chkDynaTrnsCMifNegMakePos_6.UseVisualStyleBackColor = False
		Me._Frame10_6.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_6.Controls.Add(Me._chkStatusIgnoreIfBlank_6)
		Me._Frame10_6.Controls.Add(Me._optUseStatus_13)
		Me._Frame10_6.Controls.Add(Me._optUseStatus_12)
		Me._Frame10_6.Controls.Add(Me._txtOrderStatusCodesAccept_6)
		Me._Frame10_6.Controls.Add(Me._txtOrderStatusCodesIgnore_6)
		Me._Frame10_6.Controls.Add(Me._txtOrderStatusCodesPending_6)
		Me._Frame10_6.Controls.Add(Me._Label60_6)
		Me._Frame10_6.Controls.Add(Me._lbl_76)
		Me._Frame10_6.Controls.Add(Me._lbl_75)
		Me._Frame10_6.Controls.Add(Me._lbl_74)
		Me._Frame10_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_6.Location = New System.Drawing.Point(384, 282)
		Me._Frame10_6.Name = "_Frame10_6"
		Me._Frame10_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_6.Size = New System.Drawing.Size(337, 145)
		Me._Frame10_6.TabIndex = 247
		Me._Frame10_6.TabStop = False
		Me._Frame10_6.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_6, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" & _
        " Better)")
		Me._Frame10_6.Visible = False
		Me._chkStatusIgnoreIfBlank_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_6.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_6.Name = "_chkStatusIgnoreIfBlank_6"
		Me._chkStatusIgnoreIfBlank_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_6.Size = New System.Drawing.Size(121, 33)
		Me._chkStatusIgnoreIfBlank_6.TabIndex = 253
		Me._chkStatusIgnoreIfBlank_6.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_6.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_6.UseVisualStyleBackColor = False
		Me._optUseStatus_13.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_13.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_13.Name = "_optUseStatus_13"
		Me._optUseStatus_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_13.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_13.TabIndex = 252
		Me._optUseStatus_13.TabStop = True
		Me._optUseStatus_13.Tag = "optUseStatus"
		Me._optUseStatus_13.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_13, "Use the ORDER Code")
		Me._optUseStatus_13.UseVisualStyleBackColor = False
		Me._optUseStatus_13.Visible = False
		Me._optUseStatus_12.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_12.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_12.Name = "_optUseStatus_12"
		Me._optUseStatus_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_12.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_12.TabIndex = 251
		Me._optUseStatus_12.TabStop = True
		Me._optUseStatus_12.Tag = "optUseStatus"
		Me._optUseStatus_12.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_12, "Use the STATUS code")
		Me._optUseStatus_12.UseVisualStyleBackColor = False
		Me._optUseStatus_12.Visible = False
		Me._txtOrderStatusCodesAccept_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_6.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_6.MaxLength = 0
		Me._txtOrderStatusCodesAccept_6.Name = "_txtOrderStatusCodesAccept_6"
		Me._txtOrderStatusCodesAccept_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_6.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_6.TabIndex = 250
		Me._txtOrderStatusCodesAccept_6.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_6, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_6.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_6.Location = New System.Drawing.Point(40, 32)
		Me._txtOrderStatusCodesIgnore_6.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_6.Name = "_txtOrderStatusCodesIgnore_6"
		Me._txtOrderStatusCodesIgnore_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_6.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesIgnore_6.TabIndex = 249
		Me._txtOrderStatusCodesIgnore_6.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_6, "Separate each value by a comma")
		Me._txtOrderStatusCodesPending_6.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_6.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_6.MaxLength = 0
		Me._txtOrderStatusCodesPending_6.Name = "_txtOrderStatusCodesPending_6"
		Me._txtOrderStatusCodesPending_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_6.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_6.TabIndex = 248
		Me._txtOrderStatusCodesPending_6.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_6, "Separate values by commas if found in the status code will mark the transaction a" & _
        "s pending")
		Me._Label60_6.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_6.Location = New System.Drawing.Point(16, 48)
		Me._Label60_6.Name = "_Label60_6"
		Me._Label60_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_6.Size = New System.Drawing.Size(25, 25)
		Me._Label60_6.TabIndex = 257
		Me._Label60_6.Text = "OR"
		Me._lbl_76.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_76.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_76.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_76.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_76.Location = New System.Drawing.Point(56, 56)
		Me._lbl_76.Name = "_lbl_76"
		Me._lbl_76.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_76.Size = New System.Drawing.Size(81, 17)
		Me._lbl_76.TabIndex = 256
		Me._lbl_76.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_76, "This is the status code in the order (i.e. for canceled) that is part of the orde" & _
        "r.")
		Me._lbl_75.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_75.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_75.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_75.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_75.Location = New System.Drawing.Point(56, 16)
		Me._lbl_75.Name = "_lbl_75"
		Me._lbl_75.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_75.Size = New System.Drawing.Size(81, 17)
		Me._lbl_75.TabIndex = 255
		Me._lbl_75.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_75, "This is the status code in the order (i.e. for canceled) that is part of the orde" & _
        "r.")
		Me._lbl_74.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_74.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_74.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_74.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_74.Location = New System.Drawing.Point(24, 120)
		Me._lbl_74.Name = "_lbl_74"
		Me._lbl_74.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_74.Size = New System.Drawing.Size(137, 17)
		Me._lbl_74.TabIndex = 254
		Me._lbl_74.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_74, "These status will override the Pending checkbox and set the transaction Pending (" & _
        "if supported)")
		Me._fraImportAs_6.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_6.Controls.Add(Me._txtOrderStatusCodesAs1_6)
		Me._fraImportAs_6.Controls.Add(Me._cboStatusAsType1_6)
		Me._fraImportAs_6.Controls.Add(Me._txtOrderStatusCodesAs2_6)
		Me._fraImportAs_6.Controls.Add(Me._cboStatusAsType2_6)
		Me._fraImportAs_6.Controls.Add(Me._chksStatusDelType1_6)
		Me._fraImportAs_6.Controls.Add(Me._txtOrderStatusCodesAs3_6)
		Me._fraImportAs_6.Controls.Add(Me._cboStatusAsType3_6)
		Me._fraImportAs_6.Controls.Add(Me._txtOrderStatusCodesAs4_6)
		Me._fraImportAs_6.Controls.Add(Me._cboStatusAsType4_6)
		Me._fraImportAs_6.Controls.Add(Me._chksStatusDelType2_6)
		Me._fraImportAs_6.Controls.Add(Me._chksStatusDelType3_6)
		Me._fraImportAs_6.Controls.Add(Me._chksStatusDelType4_6)
		Me._fraImportAs_6.Controls.Add(Me._lbl_73)
		Me._fraImportAs_6.Controls.Add(Me._lbl_72)
		Me._fraImportAs_6.Controls.Add(Me._lbl_71)
		Me._fraImportAs_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_6.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_6.Name = "_fraImportAs_6"
		Me._fraImportAs_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraImportAs_6.Size = New System.Drawing.Size(377, 169)
		Me._fraImportAs_6.TabIndex = 231
		Me._fraImportAs_6.TabStop = False
		Me._fraImportAs_6.Text = "Import into QBPOS As:"
		Me.ToolTip1.SetToolTip(Me._fraImportAs_6, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		Me._txtOrderStatusCodesAs1_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAs1_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs1_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs1_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs1_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs1_6.Location = New System.Drawing.Point(104, 48)
		Me._txtOrderStatusCodesAs1_6.MaxLength = 0
		Me._txtOrderStatusCodesAs1_6.Name = "_txtOrderStatusCodesAs1_6"
		Me._txtOrderStatusCodesAs1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs1_6.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs1_6.TabIndex = 243
		Me._txtOrderStatusCodesAs1_6.Tag = "txtOrderStatusCodesAs1"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_6, "Separate each value by a comma")
		Me._cboStatusAsType1_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType1_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType1_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType1_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType1_6.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType1_6.Location = New System.Drawing.Point(8, 48)
		Me._cboStatusAsType1_6.Name = "_cboStatusAsType1_6"
		Me._cboStatusAsType1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType1_6.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType1_6.TabIndex = 242
		Me._cboStatusAsType1_6.Tag = "cboStatusAsType1"
		Me._txtOrderStatusCodesAs2_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAs2_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs2_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs2_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs2_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs2_6.Location = New System.Drawing.Point(104, 72)
		Me._txtOrderStatusCodesAs2_6.MaxLength = 0
		Me._txtOrderStatusCodesAs2_6.Name = "_txtOrderStatusCodesAs2_6"
		Me._txtOrderStatusCodesAs2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs2_6.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs2_6.TabIndex = 241
		Me._txtOrderStatusCodesAs2_6.Tag = "txtOrderStatusCodesAs2"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_6, "Separate each value by a comma")
		Me._cboStatusAsType2_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType2_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType2_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType2_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType2_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType2_6.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType2_6.Location = New System.Drawing.Point(8, 72)
		Me._cboStatusAsType2_6.Name = "_cboStatusAsType2_6"
		Me._cboStatusAsType2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType2_6.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType2_6.TabIndex = 240
		Me._cboStatusAsType2_6.Tag = "cboStatusAsType2"
		Me._chksStatusDelType1_6.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType1_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType1_6.Location = New System.Drawing.Point(304, 48)
		Me._chksStatusDelType1_6.Name = "_chksStatusDelType1_6"
		Me._chksStatusDelType1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType1_6.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType1_6.TabIndex = 239
		Me._chksStatusDelType1_6.Tag = "chksStatusDelType1"
		Me._chksStatusDelType1_6.Text = "Check1"
		Me._chksStatusDelType1_6.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAs3_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAs3_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs3_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs3_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs3_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs3_6.Location = New System.Drawing.Point(104, 96)
		Me._txtOrderStatusCodesAs3_6.MaxLength = 0
		Me._txtOrderStatusCodesAs3_6.Name = "_txtOrderStatusCodesAs3_6"
		Me._txtOrderStatusCodesAs3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs3_6.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_6.TabIndex = 238
		Me._txtOrderStatusCodesAs3_6.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_6, "Separate each value by a comma")
		Me._cboStatusAsType3_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_6.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType3_6.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_6.Name = "_cboStatusAsType3_6"
		Me._cboStatusAsType3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_6.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType3_6.TabIndex = 237
		Me._cboStatusAsType3_6.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs4_6.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_6.Location = New System.Drawing.Point(104, 120)
		Me._txtOrderStatusCodesAs4_6.MaxLength = 0
		Me._txtOrderStatusCodesAs4_6.Name = "_txtOrderStatusCodesAs4_6"
		Me._txtOrderStatusCodesAs4_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_6.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_6.TabIndex = 236
		Me._txtOrderStatusCodesAs4_6.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_6, "Separate each value by a comma")
		Me._cboStatusAsType4_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_6.Items.AddRange(New Object() {"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType4_6.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_6.Name = "_cboStatusAsType4_6"
		Me._cboStatusAsType4_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_6.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType4_6.TabIndex = 235
		Me._cboStatusAsType4_6.Tag = "cboStatusAsType4"
		Me._chksStatusDelType2_6.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_6.Location = New System.Drawing.Point(304, 72)
		Me._chksStatusDelType2_6.Name = "_chksStatusDelType2_6"
		Me._chksStatusDelType2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_6.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_6.TabIndex = 234
		Me._chksStatusDelType2_6.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_6.Text = "Check1"
		Me._chksStatusDelType2_6.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_6.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_6.Location = New System.Drawing.Point(304, 96)
		Me._chksStatusDelType3_6.Name = "_chksStatusDelType3_6"
		Me._chksStatusDelType3_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_6.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_6.TabIndex = 233
		Me._chksStatusDelType3_6.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_6.Text = "Check1"
		Me._chksStatusDelType3_6.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_6.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_6.Location = New System.Drawing.Point(304, 120)
		Me._chksStatusDelType4_6.Name = "_chksStatusDelType4_6"
		Me._chksStatusDelType4_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_6.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_6.TabIndex = 232
		Me._chksStatusDelType4_6.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_6.Text = "Check1"
		Me._chksStatusDelType4_6.UseVisualStyleBackColor = False
		Me._lbl_73.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_73.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_73.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_73.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_73.Location = New System.Drawing.Point(104, 16)
		Me._lbl_73.Name = "_lbl_73"
		Me._lbl_73.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_73.Size = New System.Drawing.Size(185, 17)
		Me._lbl_73.TabIndex = 246
		Me._lbl_73.Text = "Status Codes (separated by commas)"
		Me._lbl_72.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_72.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_72.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_72.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_72.Location = New System.Drawing.Point(8, 16)
		Me._lbl_72.Name = "_lbl_72"
		Me._lbl_72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_72.Size = New System.Drawing.Size(81, 17)
		Me._lbl_72.TabIndex = 245
		Me._lbl_72.Text = "Transtype"
		Me._lbl_71.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_71.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_71.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_71.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_71.Location = New System.Drawing.Point(296, 16)
		Me._lbl_71.Name = "_lbl_71"
		Me._lbl_71.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_71.Size = New System.Drawing.Size(41, 25)
		Me._lbl_71.TabIndex = 244
		Me._lbl_71.Text = "Delete Previous"
		Me._Frame1_6.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_6.Controls.Add(Me._cboCFCustOrderID_6)
		Me._Frame1_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_6.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_6.Name = "_Frame1_6"
		Me._Frame1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_6.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_6.TabIndex = 229
		Me._Frame1_6.TabStop = False
		Me._Frame1_6.Text = "OrderID Custom Field"
		Me._cboCFCustOrderID_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_6.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_6.Name = "_cboCFCustOrderID_6"
		Me._cboCFCustOrderID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_6.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_6.TabIndex = 230
		Me._cboCFCustOrderID_6.Tag = "cboCFCustOrderID"
		Me._Frame2_6.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_6.Controls.Add(Me._cboTemplateInvoice_6)
		Me._Frame2_6.Controls.Add(Me._cboTemplateSalesReceipt_6)
		Me._Frame2_6.Controls.Add(Me._cboTemplateSalesOrder_6)
		Me._Frame2_6.Controls.Add(Me._cboTemplateEstimate_6)
		Me._Frame2_6.Controls.Add(Me._lbl_70)
		Me._Frame2_6.Controls.Add(Me._lbl_69)
		Me._Frame2_6.Controls.Add(Me._lbl_68)
		Me._Frame2_6.Controls.Add(Me._lbl_67)
		Me._Frame2_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_6.Location = New System.Drawing.Point(8, 282)
		Me._Frame2_6.Name = "_Frame2_6"
		Me._Frame2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_6.Size = New System.Drawing.Size(377, 145)
		Me._Frame2_6.TabIndex = 220
		Me._Frame2_6.TabStop = False
		Me._Frame2_6.Text = "Templates"
		Me._Frame2_6.Visible = False
		Me._cboTemplateInvoice_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_6.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_6.Name = "_cboTemplateInvoice_6"
		Me._cboTemplateInvoice_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_6.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_6.TabIndex = 224
		Me._cboTemplateInvoice_6.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_6, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
	End Sub
#End Region 
End Class
