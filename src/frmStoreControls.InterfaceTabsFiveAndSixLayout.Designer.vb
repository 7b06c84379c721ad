Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
		Me._txtOrderStatusCodesAs3_4.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_4.TabIndex = 138
		Me._txtOrderStatusCodesAs3_4.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_4, "Separate each value by a comma")
		Me._cboStatusAsType3_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_4.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType3_4.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_4.Name = "_cboStatusAsType3_4"
		Me._cboStatusAsType3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_4.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType3_4.TabIndex = 137
		Me._cboStatusAsType3_4.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs4_4.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_4.Location = New System.Drawing.Point(160, 120)
		Me._txtOrderStatusCodesAs4_4.MaxLength = 0
		Me._txtOrderStatusCodesAs4_4.Name = "_txtOrderStatusCodesAs4_4"
		Me._txtOrderStatusCodesAs4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_4.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_4.TabIndex = 136
		Me._txtOrderStatusCodesAs4_4.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_4, "Separate each value by a comma")
		Me._cboStatusAsType4_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_4.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType4_4.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_4.Name = "_cboStatusAsType4_4"
		Me._cboStatusAsType4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_4.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType4_4.TabIndex = 135
		Me._cboStatusAsType4_4.Tag = "cboStatusAsType4"
		Me._chksStatusDelType2_4.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_4.Location = New System.Drawing.Point(360, 72)
		Me._chksStatusDelType2_4.Name = "_chksStatusDelType2_4"
		Me._chksStatusDelType2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_4.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_4.TabIndex = 134
		Me._chksStatusDelType2_4.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_4.Text = "Check1"
		Me._chksStatusDelType2_4.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_4.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_4.Location = New System.Drawing.Point(360, 96)
		Me._chksStatusDelType3_4.Name = "_chksStatusDelType3_4"
		Me._chksStatusDelType3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_4.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_4.TabIndex = 133
		Me._chksStatusDelType3_4.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_4.Text = "Check1"
		Me._chksStatusDelType3_4.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_4.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_4.Location = New System.Drawing.Point(360, 120)
		Me._chksStatusDelType4_4.Name = "_chksStatusDelType4_4"
		Me._chksStatusDelType4_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_4.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_4.TabIndex = 132
		Me._chksStatusDelType4_4.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_4.Text = "Check1"
		Me._chksStatusDelType4_4.UseVisualStyleBackColor = False
		Me._lbl_50.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_50.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_50.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_50.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_50.Location = New System.Drawing.Point(104, 16)
		Me._lbl_50.Name = "_lbl_50"
		Me._lbl_50.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_50.Size = New System.Drawing.Size(185, 17)
		Me._lbl_50.TabIndex = 146
		Me._lbl_50.Text = "Status Codes (separated by commas)"
		Me._lbl_49.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_49.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_49.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_49.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_49.Location = New System.Drawing.Point(8, 16)
		Me._lbl_49.Name = "_lbl_49"
		Me._lbl_49.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_49.Size = New System.Drawing.Size(81, 17)
		Me._lbl_49.TabIndex = 145
		Me._lbl_49.Text = "Transtype"
		Me._lbl_48.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_48.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_48.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_48.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_48.Location = New System.Drawing.Point(296, 16)
		Me._lbl_48.Name = "_lbl_48"
		Me._lbl_48.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_48.Size = New System.Drawing.Size(41, 25)
		Me._lbl_48.TabIndex = 144
		Me._lbl_48.Text = "Delete Previous"
		Me._Frame1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_4.Controls.Add(Me._cboCFCustOrderID_4)
		Me._Frame1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_4.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_4.Name = "_Frame1_4"
		Me._Frame1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_4.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_4.TabIndex = 129
		Me._Frame1_4.TabStop = False
		Me._Frame1_4.Text = "OrderID Custom Field"
		Me._Frame1_4.Visible = False
		Me._cboCFCustOrderID_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_4.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_4.Name = "_cboCFCustOrderID_4"
		Me._cboCFCustOrderID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_4.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_4.TabIndex = 130
		Me._cboCFCustOrderID_4.Tag = "cboCFCustOrderID"
		Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_4.Controls.Add(Me._cboTemplateInvoice_4)
		Me._Frame2_4.Controls.Add(Me._cboTemplateSalesReceipt_4)
		Me._Frame2_4.Controls.Add(Me._cboTemplateSalesOrder_4)
		Me._Frame2_4.Controls.Add(Me._cboTemplateEstimate_4)
		Me._Frame2_4.Controls.Add(Me._lbl_47)
		Me._Frame2_4.Controls.Add(Me._lbl_46)
		Me._Frame2_4.Controls.Add(Me._lbl_45)
		Me._Frame2_4.Controls.Add(Me._lbl_44)
		Me._Frame2_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_4.Location = New System.Drawing.Point(8, 282)
		Me._Frame2_4.Name = "_Frame2_4"
		Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_4.Size = New System.Drawing.Size(377, 145)
		Me._Frame2_4.TabIndex = 120
		Me._Frame2_4.TabStop = False
		Me._Frame2_4.Text = "Templates"
		Me._Frame2_4.Visible = False
		Me._cboTemplateInvoice_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_4.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_4.Name = "_cboTemplateInvoice_4"
		Me._cboTemplateInvoice_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_4.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_4.TabIndex = 124
		Me._cboTemplateInvoice_4.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_4, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesReceipt_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesReceipt_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesReceipt_4.Location = New System.Drawing.Point(88, 48)
		Me._cboTemplateSalesReceipt_4.Name = "_cboTemplateSalesReceipt_4"
		Me._cboTemplateSalesReceipt_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesReceipt_4.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesReceipt_4.TabIndex = 123
		Me._cboTemplateSalesReceipt_4.Tag = "cboTemplateSalesReceipt"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_4, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesOrder_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesOrder_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesOrder_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesOrder_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesOrder_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesOrder_4.Location = New System.Drawing.Point(88, 72)
		Me._cboTemplateSalesOrder_4.Name = "_cboTemplateSalesOrder_4"
		Me._cboTemplateSalesOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesOrder_4.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesOrder_4.TabIndex = 122
		Me._cboTemplateSalesOrder_4.Tag = "cboTemplateSalesOrder"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_4, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateEstimate_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateEstimate_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateEstimate_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateEstimate_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateEstimate_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateEstimate_4.Location = New System.Drawing.Point(88, 96)
		Me._cboTemplateEstimate_4.Name = "_cboTemplateEstimate_4"
		Me._cboTemplateEstimate_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateEstimate_4.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateEstimate_4.TabIndex = 121
		Me._cboTemplateEstimate_4.Tag = "cboTemplateEstimate"
		Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_4, "This Template will be used on the sales transactions that are created")
		Me._lbl_47.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_47.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_47.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_47.Location = New System.Drawing.Point(16, 24)
		Me._lbl_47.Name = "_lbl_47"
		Me._lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_47.Size = New System.Drawing.Size(49, 17)
		Me._lbl_47.TabIndex = 128
		Me._lbl_47.Text = "Invoice"
		Me._lbl_46.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_46.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_46.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_46.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_46.Location = New System.Drawing.Point(16, 48)
		Me._lbl_46.Name = "_lbl_46"
		Me._lbl_46.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_46.Size = New System.Drawing.Size(49, 17)
		Me._lbl_46.TabIndex = 127
		Me._lbl_46.Text = "Sales Rpt"
		Me._lbl_45.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_45.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_45.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_45.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_45.Location = New System.Drawing.Point(16, 72)
		Me._lbl_45.Name = "_lbl_45"
		Me._lbl_45.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_45.Size = New System.Drawing.Size(49, 17)
		Me._lbl_45.TabIndex = 126
		Me._lbl_45.Text = "Sales Ord"
		Me._lbl_44.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_44.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_44.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_44.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_44.Location = New System.Drawing.Point(16, 96)
		Me._lbl_44.Name = "_lbl_44"
		Me._lbl_44.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_44.Size = New System.Drawing.Size(49, 17)
		Me._lbl_44.TabIndex = 125
		Me._lbl_44.Text = "Estimate"
		Me._Frame3_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_4.Controls.Add(Me._optStoreSpNumNone_4)
		Me._Frame3_4.Controls.Add(Me._optStoreSpNumRefNo_4)
		Me._Frame3_4.Controls.Add(Me._txtStoreSpNumRefNo_4)
		Me._Frame3_4.Controls.Add(Me._optStoreSpNumCF_4)
		Me._Frame3_4.Controls.Add(Me._cboCFCustStoreSpNum_4)
		Me._Frame3_4.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_4)
		Me._Frame3_4.Controls.Add(Me._lblStoreSpNumMinDigits_4)
		Me._Frame3_4.Controls.Add(Me._lbl_43)
		Me._Frame3_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3_4.Location = New System.Drawing.Point(384, 80)
		Me._Frame3_4.Name = "_Frame3_4"
		Me._Frame3_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_4.Size = New System.Drawing.Size(337, 105)
		Me._Frame3_4.TabIndex = 110
		Me._Frame3_4.TabStop = False
		Me._Frame3_4.Text = "Special Reference Numbering"
		Me.ToolTip1.SetToolTip(Me._Frame3_4, "(Gold Edition or Better)")
		Me._Frame3_4.Visible = False
		Me._optStoreSpNumNone_4.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumNone_4.Checked = True
		Me._optStoreSpNumNone_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumNone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumNone_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumNone_4.Location = New System.Drawing.Point(8, 16)
		Me._optStoreSpNumNone_4.Name = "_optStoreSpNumNone_4"
		Me._optStoreSpNumNone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumNone_4.Size = New System.Drawing.Size(89, 17)
		Me._optStoreSpNumNone_4.TabIndex = 117
		Me._optStoreSpNumNone_4.TabStop = True
		Me._optStoreSpNumNone_4.Tag = "optStoreSpNumNone"
		Me._optStoreSpNumNone_4.Text = "None"
		Me._optStoreSpNumNone_4.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_4.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumRefNo_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumRefNo_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumRefNo_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumRefNo_4.Location = New System.Drawing.Point(8, 32)
		Me._optStoreSpNumRefNo_4.Name = "_optStoreSpNumRefNo_4"
		Me._optStoreSpNumRefNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumRefNo_4.Size = New System.Drawing.Size(97, 25)
		Me._optStoreSpNumRefNo_4.TabIndex = 116
		Me._optStoreSpNumRefNo_4.TabStop = True
		Me._optStoreSpNumRefNo_4.Tag = "optStoreSpNumRefNo"
		Me._optStoreSpNumRefNo_4.Text = "Use Reference numbers below"
		Me._optStoreSpNumRefNo_4.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_4.Visible = False
		Me._txtStoreSpNumRefNo_4.AcceptsReturn = True
		Me._txtStoreSpNumRefNo_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreSpNumRefNo_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreSpNumRefNo_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreSpNumRefNo_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreSpNumRefNo_4.Location = New System.Drawing.Point(128, 32)
		Me._txtStoreSpNumRefNo_4.MaxLength = 0
		Me._txtStoreSpNumRefNo_4.Name = "_txtStoreSpNumRefNo_4"
		Me._txtStoreSpNumRefNo_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreSpNumRefNo_4.Size = New System.Drawing.Size(89, 20)
		Me._txtStoreSpNumRefNo_4.TabIndex = 115
		Me._txtStoreSpNumRefNo_4.Tag = "txtStoreSpNumRefNo"
		Me._txtStoreSpNumRefNo_4.Visible = False
		Me._optStoreSpNumCF_4.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumCF_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumCF_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumCF_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumCF_4.Location = New System.Drawing.Point(8, 56)
		Me._optStoreSpNumCF_4.Name = "_optStoreSpNumCF_4"
		Me._optStoreSpNumCF_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumCF_4.Size = New System.Drawing.Size(161, 17)
		Me._optStoreSpNumCF_4.TabIndex = 114
		Me._optStoreSpNumCF_4.TabStop = True
		Me._optStoreSpNumCF_4.Tag = "optStoreSpNumCF"
		Me._optStoreSpNumCF_4.Text = "Use Custom Field below "
		Me._optStoreSpNumCF_4.UseVisualStyleBackColor = False
		Me._cboCFCustStoreSpNum_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustStoreSpNum_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustStoreSpNum_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustStoreSpNum_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustStoreSpNum_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustStoreSpNum_4.Location = New System.Drawing.Point(8, 72)
		Me._cboCFCustStoreSpNum_4.Name = "_cboCFCustStoreSpNum_4"
		Me._cboCFCustStoreSpNum_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustStoreSpNum_4.Size = New System.Drawing.Size(169, 22)
		Me._cboCFCustStoreSpNum_4.TabIndex = 113
		Me._cboCFCustStoreSpNum_4.Tag = "cboCFCustStoreSpNum"
		Me._chkCFCustStoreSpNumUpdCust_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkCFCustStoreSpNumUpdCust_4.Checked = True
		Me._chkCFCustStoreSpNumUpdCust_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkCFCustStoreSpNumUpdCust_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCFCustStoreSpNumUpdCust_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCFCustStoreSpNumUpdCust_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCFCustStoreSpNumUpdCust_4.Location = New System.Drawing.Point(184, 72)
		Me._chkCFCustStoreSpNumUpdCust_4.Name = "_chkCFCustStoreSpNumUpdCust_4"
		Me._chkCFCustStoreSpNumUpdCust_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCFCustStoreSpNumUpdCust_4.Size = New System.Drawing.Size(145, 35)
		Me._chkCFCustStoreSpNumUpdCust_4.TabIndex = 111
		Me._chkCFCustStoreSpNumUpdCust_4.Tag = "chkCFCustStoreSpNumUpdCust"
		Me._chkCFCustStoreSpNumUpdCust_4.Text = "Update Customer for Every Trans"
		Me._chkCFCustStoreSpNumUpdCust_4.UseVisualStyleBackColor = False
		Me._lblStoreSpNumMinDigits_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblStoreSpNumMinDigits_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblStoreSpNumMinDigits_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblStoreSpNumMinDigits_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblStoreSpNumMinDigits_4.Location = New System.Drawing.Point(256, 40)
		Me._lblStoreSpNumMinDigits_4.Name = "_lblStoreSpNumMinDigits_4"
		Me._lblStoreSpNumMinDigits_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblStoreSpNumMinDigits_4.Size = New System.Drawing.Size(31, 17)
		Me._lblStoreSpNumMinDigits_4.TabIndex = 119
		Me._lblStoreSpNumMinDigits_4.Tag = "lblStoreSpNumMinDigits"
		Me._lblStoreSpNumMinDigits_4.Text = "5"
		Me._lblStoreSpNumMinDigits_4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_43.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_43.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_43.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_43.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_43.Location = New System.Drawing.Point(264, 16)
		Me._lbl_43.Name = "_lbl_43"
		Me._lbl_43.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_43.Size = New System.Drawing.Size(57, 17)
		Me._lbl_43.TabIndex = 118
		Me._lbl_43.Text = "Min Digits"
		Me._SSTab1_TabPage5.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage5.Controls.Add(Me._fraBase_5)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Interface  6"
		Me._SSTab1_TabPage5.UseVisualStyleBackColor = True
		Me._fraBase_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_5.Controls.Add(Me._fraOrderStatus_5)
		Me._fraBase_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_5.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_5.Name = "_fraBase_5"
		Me._fraBase_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_5.Size = New System.Drawing.Size(803, 449)
		Me._fraBase_5.TabIndex = 158
		Me._fraBase_5.TabStop = False
		Me._fraOrderStatus_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_5.Controls.Add(Me._chkDynaTrnsCMifNegMakePos_5)
		Me._fraOrderStatus_5.Controls.Add(Me._Frame10_5)
		Me._fraOrderStatus_5.Controls.Add(Me._fraImportAs_5)
		Me._fraOrderStatus_5.Controls.Add(Me._Frame1_5)
		Me._fraOrderStatus_5.Controls.Add(Me._Frame2_5)
		Me._fraOrderStatus_5.Controls.Add(Me._Frame3_5)
		Me._fraOrderStatus_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_5.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_5.Name = "_fraOrderStatus_5"
		Me._fraOrderStatus_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_5.Size = New System.Drawing.Size(729, 353)
		Me._fraOrderStatus_5.TabIndex = 159
		Me._fraOrderStatus_5.TabStop = False
		Me._fraOrderStatus_5.Text = "Order Status Values"
		Me._chkDynaTrnsCMifNegMakePos_5.BackColor = System.Drawing.SystemColors.Control
		Me._chkDynaTrnsCMifNegMakePos_5.Checked = True
		Me._chkDynaTrnsCMifNegMakePos_5.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDynaTrnsCMifNegMakePos_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDynaTrnsCMifNegMakePos_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDynaTrnsCMifNegMakePos_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDynaTrnsCMifNegMakePos_5.Location = New System.Drawing.Point(16, 207)
		Me._chkDynaTrnsCMifNegMakePos_5.Name = "_chkDynaTrnsCMifNegMakePos_5"
		Me._chkDynaTrnsCMifNegMakePos_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDynaTrnsCMifNegMakePos_5.Size = New System.Drawing.Size(185, 33)
		Me._chkDynaTrnsCMifNegMakePos_5.TabIndex = 261
		Me._chkDynaTrnsCMifNegMakePos_5.Tag = "chkDynaTrnsCMifNegMakePos"
		Me._chkDynaTrnsCMifNegMakePos_5.Text = "Make Qty and Amounts Positive for Credit Memos"
		Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_5, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
		Me._chkDynaTrnsCMifNegMakePos_5.UseVisualStyleBackColor = False
		Me._Frame10_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_5.Controls.Add(Me._chkStatusIgnoreIfBlank_5)
		Me._Frame10_5.Controls.Add(Me._optUseStatus_11)
		Me._Frame10_5.Controls.Add(Me._optUseStatus_10)
		Me._Frame10_5.Controls.Add(Me._txtOrderStatusCodesAccept_5)
		Me._Frame10_5.Controls.Add(Me._txtOrderStatusCodesIgnore_5)
		Me._Frame10_5.Controls.Add(Me._txtOrderStatusCodesPending_5)
		Me._Frame10_5.Controls.Add(Me._Label60_5)
		Me._Frame10_5.Controls.Add(Me._lbl_65)
		Me._Frame10_5.Controls.Add(Me._lbl_64)
		Me._Frame10_5.Controls.Add(Me._lbl_63)
		Me._Frame10_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_5.Location = New System.Drawing.Point(384, 277)
		Me._Frame10_5.Name = "_Frame10_5"
		Me._Frame10_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_5.Size = New System.Drawing.Size(337, 145)
		Me._Frame10_5.TabIndex = 197
		Me._Frame10_5.TabStop = False
		Me._Frame10_5.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_5, "These status codes will be used to ignore or accepts the orders. (Gold Edition or " & "Better)")
		Me._Frame10_5.Visible = False
		Me._chkStatusIgnoreIfBlank_5.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_5.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_5.Name = "_chkStatusIgnoreIfBlank_5"
		Me._chkStatusIgnoreIfBlank_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_5.Size = New System.Drawing.Size(121, 33)
		Me._chkStatusIgnoreIfBlank_5.TabIndex = 203
		Me._chkStatusIgnoreIfBlank_5.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_5.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_5.UseVisualStyleBackColor = False
		Me._optUseStatus_11.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_11.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_11.Name = "_optUseStatus_11"
		Me._optUseStatus_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_11.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_11.TabIndex = 202
		Me._optUseStatus_11.TabStop = True
		Me._optUseStatus_11.Tag = "optUseStatus"
		Me._optUseStatus_11.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_11, "Use the ORDER Code")
		Me._optUseStatus_11.UseVisualStyleBackColor = False
		Me._optUseStatus_11.Visible = False
		Me._optUseStatus_10.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_10.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_10.Name = "_optUseStatus_10"
		Me._optUseStatus_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_10.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_10.TabIndex = 201
		Me._optUseStatus_10.TabStop = True
		Me._optUseStatus_10.Tag = "optUseStatus"
		Me._optUseStatus_10.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_10, "Use the STATUS code")
		Me._optUseStatus_10.UseVisualStyleBackColor = False
		Me._optUseStatus_10.Visible = False
		Me._txtOrderStatusCodesAccept_5.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_5.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_5.MaxLength = 0
		Me._txtOrderStatusCodesAccept_5.Name = "_txtOrderStatusCodesAccept_5"
		Me._txtOrderStatusCodesAccept_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_5.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_5.TabIndex = 200
		Me._txtOrderStatusCodesAccept_5.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_5, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_5.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_5.Location = New System.Drawing.Point(40, 32)
		Me._txtOrderStatusCodesIgnore_5.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_5.Name = "_txtOrderStatusCodesIgnore_5"
		Me._txtOrderStatusCodesIgnore_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_5.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesIgnore_5.TabIndex = 199
		Me._txtOrderStatusCodesIgnore_5.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_5, "Separate each value by a comma")
		Me._txtOrderStatusCodesPending_5.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_5.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_5.MaxLength = 0
		Me._txtOrderStatusCodesPending_5.Name = "_txtOrderStatusCodesPending_5"
		Me._txtOrderStatusCodesPending_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_5.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_5.TabIndex = 198
		Me._txtOrderStatusCodesPending_5.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_5, "Separate values by commas if found in the status code will mark the transaction as" & " pending")
		Me._Label60_5.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_5.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_5.Location = New System.Drawing.Point(16, 48)
		Me._Label60_5.Name = "_Label60_5"
		Me._Label60_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_5.Size = New System.Drawing.Size(25, 25)
		Me._Label60_5.TabIndex = 207
		Me._Label60_5.Text = "OR"
		Me._lbl_65.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_65.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_65.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_65.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_65.Location = New System.Drawing.Point(56, 56)
		Me._lbl_65.Name = "_lbl_65"
		Me._lbl_65.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_65.Size = New System.Drawing.Size(81, 17)
		Me._lbl_65.TabIndex = 206
		Me._lbl_65.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_65, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		Me._lbl_64.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_64.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_64.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_64.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_64.Location = New System.Drawing.Point(56, 16)
		Me._lbl_64.Name = "_lbl_64"
		Me._lbl_64.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_64.Size = New System.Drawing.Size(81, 17)
		Me._lbl_64.TabIndex = 205
		Me._lbl_64.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_64, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		Me._lbl_63.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_63.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_63.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_63.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_63.Location = New System.Drawing.Point(24, 120)
		Me._lbl_63.Name = "_lbl_63"
		Me._lbl_63.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_63.Size = New System.Drawing.Size(137, 17)
		Me._lbl_63.TabIndex = 204
		Me._lbl_63.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_63, "These status will override the Pending checkbox and set the transaction Pending (" & "if supported)")
		Me._fraImportAs_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_5.Controls.Add(Me._txtOrderStatusCodesAs1_5)
		Me._fraImportAs_5.Controls.Add(Me._cboStatusAsType1_5)
		Me._fraImportAs_5.Controls.Add(Me._txtOrderStatusCodesAs2_5)
		Me._fraImportAs_5.Controls.Add(Me._cboStatusAsType2_5)
		Me._fraImportAs_5.Controls.Add(Me._chksStatusDelType1_5)
		Me._fraImportAs_5.Controls.Add(Me._txtOrderStatusCodesAs3_5)
		Me._fraImportAs_5.Controls.Add(Me._cboStatusAsType3_5)
		Me._fraImportAs_5.Controls.Add(Me._txtOrderStatusCodesAs4_5)
		Me._fraImportAs_5.Controls.Add(Me._cboStatusAsType4_5)
		Me._fraImportAs_5.Controls.Add(Me._chksStatusDelType2_5)
		Me._fraImportAs_5.Controls.Add(Me._chksStatusDelType3_5)
		Me._fraImportAs_5.Controls.Add(Me._chksStatusDelType4_5)
		Me._fraImportAs_5.Controls.Add(Me._lbl_62)
		Me._fraImportAs_5.Controls.Add(Me._lbl_61)
		Me._fraImportAs_5.Controls.Add(Me._lbl_60)
		Me._fraImportAs_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_5.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_5.Name = "_fraImportAs_5"
		Me._fraImportAs_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraImportAs_5.Size = New System.Drawing.Size(377, 169)
		Me._fraImportAs_5.TabIndex = 181
		Me._fraImportAs_5.TabStop = False
		Me._fraImportAs_5.Text = "Import into QBPOS As:"
		Me.ToolTip1.SetToolTip(Me._fraImportAs_5, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		Me._txtOrderStatusCodesAs1_5.AcceptsReturn = True
		Me._txtOrderStatusCodesAs1_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs1_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs1_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs1_5.Location = New System.Drawing.Point(104, 48)
		Me._txtOrderStatusCodesAs1_5.MaxLength = 0
		Me._txtOrderStatusCodesAs1_5.Name = "_txtOrderStatusCodesAs1_5"
		Me._txtOrderStatusCodesAs1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs1_5.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs1_5.TabIndex = 193
		Me._txtOrderStatusCodesAs1_5.Tag = "txtOrderStatusCodesAs1"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_5, "Separate each value by a comma")
		Me._cboStatusAsType1_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType1_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType1_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType1_5.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType1_5.Location = New System.Drawing.Point(8, 48)
		Me._cboStatusAsType1_5.Name = "_cboStatusAsType1_5"
		Me._cboStatusAsType1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType1_5.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType1_5.TabIndex = 192
		Me._cboStatusAsType1_5.Tag = "cboStatusAsType1"
		Me._txtOrderStatusCodesAs2_5.AcceptsReturn = True
		Me._txtOrderStatusCodesAs2_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs2_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs2_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs2_5.Location = New System.Drawing.Point(104, 72)
		Me._txtOrderStatusCodesAs2_5.MaxLength = 0
		Me._txtOrderStatusCodesAs2_5.Name = "_txtOrderStatusCodesAs2_5"
		Me._txtOrderStatusCodesAs2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs2_5.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs2_5.TabIndex = 191
		Me._txtOrderStatusCodesAs2_5.Tag = "txtOrderStatusCodesAs2"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_5, "Separate each value by a comma")
		Me._cboStatusAsType2_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType2_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType2_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType2_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType2_5.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType2_5.Location = New System.Drawing.Point(8, 72)
		Me._cboStatusAsType2_5.Name = "_cboStatusAsType2_5"
		Me._cboStatusAsType2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType2_5.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType2_5.TabIndex = 190
		Me._cboStatusAsType2_5.Tag = "cboStatusAsType2"
		Me._chksStatusDelType1_5.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType1_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType1_5.Location = New System.Drawing.Point(304, 48)
		Me._chksStatusDelType1_5.Name = "_chksStatusDelType1_5"
		Me._chksStatusDelType1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType1_5.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType1_5.TabIndex = 189
		Me._chksStatusDelType1_5.Tag = "chksStatusDelType1"
		Me._chksStatusDelType1_5.Text = "Check1"
		Me._chksStatusDelType1_5.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAs3_5.AcceptsReturn = True
		Me._txtOrderStatusCodesAs3_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs3_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs3_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs3_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs3_5.Location = New System.Drawing.Point(104, 96)
		Me._txtOrderStatusCodesAs3_5.MaxLength = 0
		Me._txtOrderStatusCodesAs3_5.Name = "_txtOrderStatusCodesAs3_5"
		Me._txtOrderStatusCodesAs3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs3_5.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_5.TabIndex = 188
		Me._txtOrderStatusCodesAs3_5.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_5, "Separate each value by a comma")
		Me._cboStatusAsType3_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_5.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType3_5.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_5.Name = "_cboStatusAsType3_5"
		Me._cboStatusAsType3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_5.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType3_5.TabIndex = 187
		Me._cboStatusAsType3_5.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs4_5.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_5.Location = New System.Drawing.Point(104, 120)
		Me._txtOrderStatusCodesAs4_5.MaxLength = 0
		Me._txtOrderStatusCodesAs4_5.Name = "_txtOrderStatusCodesAs4_5"
		Me._txtOrderStatusCodesAs4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_5.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_5.TabIndex = 186
		Me._txtOrderStatusCodesAs4_5.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_5, "Separate each value by a comma")
		Me._cboStatusAsType4_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_5.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType4_5.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_5.Name = "_cboStatusAsType4_5"
		Me._cboStatusAsType4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_5.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType4_5.TabIndex = 185
		Me._cboStatusAsType4_5.Tag = "cboStatusAsType4"
		Me._chksStatusDelType2_5.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_5.Location = New System.Drawing.Point(304, 72)
		Me._chksStatusDelType2_5.Name = "_chksStatusDelType2_5"
		Me._chksStatusDelType2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_5.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_5.TabIndex = 184
		Me._chksStatusDelType2_5.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_5.Text = "Check1"
		Me._chksStatusDelType2_5.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_5.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_5.Location = New System.Drawing.Point(304, 96)
		Me._chksStatusDelType3_5.Name = "_chksStatusDelType3_5"
		Me._chksStatusDelType3_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_5.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_5.TabIndex = 183
		Me._chksStatusDelType3_5.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_5.Text = "Check1"
		Me._chksStatusDelType3_5.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_5.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_5.Location = New System.Drawing.Point(304, 120)
		Me._chksStatusDelType4_5.Name = "_chksStatusDelType4_5"
		Me._chksStatusDelType4_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_5.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_5.TabIndex = 182
		Me._chksStatusDelType4_5.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_5.Text = "Check1"
		Me._chksStatusDelType4_5.UseVisualStyleBackColor = False
	End Sub
#End Region 
End Class
