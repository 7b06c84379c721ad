Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me.SSTab1.Controls.Add(_SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage6)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage7)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage8)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage9)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage10)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage11)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage12)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage13)
		Me.SSTab1.Controls.Add(_SSTab1_TabPage14)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 8)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 13
		Me.SSTab1.Size = New System.Drawing.Size(817, 481)
		Me.SSTab1.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.SSTab1, "(Gold Edition or Better)")
		Me._SSTab1_TabPage0.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Interface  1"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_0.Controls.Add(Me._fraOrderStatus_0)
		Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_0.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_0.Name = "_fraBase_0"
		Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_0.Size = New System.Drawing.Size(803, 449)
		Me._fraBase_0.TabIndex = 3
		Me._fraBase_0.TabStop = False
		Me._fraOrderStatus_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_0.Controls.Add(Me._chkDynaTrnsCMifNegMakePos_0)
		Me._fraOrderStatus_0.Controls.Add(Me._Frame3_0)
		Me._fraOrderStatus_0.Controls.Add(Me._Frame2_0)
		Me._fraOrderStatus_0.Controls.Add(Me._Frame1_0)
		Me._fraOrderStatus_0.Controls.Add(Me._fraImportAs_0)
		Me._fraOrderStatus_0.Controls.Add(Me._Frame10_0)
		Me._fraOrderStatus_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_0.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_0.Name = "_fraOrderStatus_0"
		Me._fraOrderStatus_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_0.Size = New System.Drawing.Size(789, 427)
		Me._fraOrderStatus_0.TabIndex = 4
		Me._fraOrderStatus_0.TabStop = False
		Me._fraOrderStatus_0.Text = "Order Status Values"
		Me._chkDynaTrnsCMifNegMakePos_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkDynaTrnsCMifNegMakePos_0.Checked = True
		Me._chkDynaTrnsCMifNegMakePos_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDynaTrnsCMifNegMakePos_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDynaTrnsCMifNegMakePos_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDynaTrnsCMifNegMakePos_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDynaTrnsCMifNegMakePos_0.Location = New System.Drawing.Point(16, 207)
		Me._chkDynaTrnsCMifNegMakePos_0.Name = "_chkDynaTrnsCMifNegMakePos_0"
		Me._chkDynaTrnsCMifNegMakePos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDynaTrnsCMifNegMakePos_0.Size = New System.Drawing.Size(185, 33)
		Me._chkDynaTrnsCMifNegMakePos_0.TabIndex = 54
		Me._chkDynaTrnsCMifNegMakePos_0.Tag = "chkDynaTrnsCMifNegMakePos"
		Me._chkDynaTrnsCMifNegMakePos_0.Text = "Make Qty and Amounts Positive for Credit Memos"
		Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_0, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
		Me._chkDynaTrnsCMifNegMakePos_0.UseVisualStyleBackColor = False
		Me._Frame3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_0.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_0)
		Me._Frame3_0.Controls.Add(Me._cboCFCustStoreSpNum_0)
		Me._Frame3_0.Controls.Add(Me._optStoreSpNumCF_0)
		Me._Frame3_0.Controls.Add(Me._txtStoreSpNumRefNo_0)
		Me._Frame3_0.Controls.Add(Me._optStoreSpNumRefNo_0)
		Me._Frame3_0.Controls.Add(Me._optStoreSpNumNone_0)
		Me._Frame3_0.Controls.Add(Me._lbl_29)
		Me._Frame3_0.Controls.Add(Me._lblStoreSpNumMinDigits_0)
		Me._Frame3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3_0.Location = New System.Drawing.Point(384, 80)
		Me._Frame3_0.Name = "_Frame3_0"
		Me._Frame3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_0.Size = New System.Drawing.Size(337, 113)
		Me._Frame3_0.TabIndex = 47
		Me._Frame3_0.TabStop = False
		Me._Frame3_0.Text = "Special Reference Numbering"
		Me.ToolTip1.SetToolTip(Me._Frame3_0, "(Gold Edition or Better)")
		Me._Frame3_0.Visible = False
		Me._chkCFCustStoreSpNumUpdCust_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkCFCustStoreSpNumUpdCust_0.Checked = True
		Me._chkCFCustStoreSpNumUpdCust_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkCFCustStoreSpNumUpdCust_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCFCustStoreSpNumUpdCust_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCFCustStoreSpNumUpdCust_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCFCustStoreSpNumUpdCust_0.Location = New System.Drawing.Point(184, 72)
		Me._chkCFCustStoreSpNumUpdCust_0.Name = "_chkCFCustStoreSpNumUpdCust_0"
		Me._chkCFCustStoreSpNumUpdCust_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCFCustStoreSpNumUpdCust_0.Size = New System.Drawing.Size(145, 35)
		Me._chkCFCustStoreSpNumUpdCust_0.TabIndex = 57
		Me._chkCFCustStoreSpNumUpdCust_0.Tag = "chkCFCustStoreSpNumUpdCust"
		Me._chkCFCustStoreSpNumUpdCust_0.Text = "Update Customer for Every Trans"
		Me._chkCFCustStoreSpNumUpdCust_0.UseVisualStyleBackColor = False
		Me._cboCFCustStoreSpNum_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustStoreSpNum_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustStoreSpNum_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustStoreSpNum_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustStoreSpNum_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustStoreSpNum_0.Location = New System.Drawing.Point(8, 72)
		Me._cboCFCustStoreSpNum_0.Name = "_cboCFCustStoreSpNum_0"
		Me._cboCFCustStoreSpNum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustStoreSpNum_0.Size = New System.Drawing.Size(169, 22)
		Me._cboCFCustStoreSpNum_0.TabIndex = 52
		Me._cboCFCustStoreSpNum_0.Tag = "cboCFCustStoreSpNum"
		Me._optStoreSpNumCF_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumCF_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumCF_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumCF_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumCF_0.Location = New System.Drawing.Point(8, 56)
		Me._optStoreSpNumCF_0.Name = "_optStoreSpNumCF_0"
		Me._optStoreSpNumCF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumCF_0.Size = New System.Drawing.Size(161, 17)
		Me._optStoreSpNumCF_0.TabIndex = 51
		Me._optStoreSpNumCF_0.TabStop = True
		Me._optStoreSpNumCF_0.Tag = "optStoreSpNumCF"
		Me._optStoreSpNumCF_0.Text = "Use Custom Field below "
		Me._optStoreSpNumCF_0.UseVisualStyleBackColor = False
		Me._txtStoreSpNumRefNo_0.AcceptsReturn = True
		Me._txtStoreSpNumRefNo_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreSpNumRefNo_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreSpNumRefNo_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreSpNumRefNo_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreSpNumRefNo_0.Location = New System.Drawing.Point(128, 32)
		Me._txtStoreSpNumRefNo_0.MaxLength = 0
		Me._txtStoreSpNumRefNo_0.Name = "_txtStoreSpNumRefNo_0"
		Me._txtStoreSpNumRefNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreSpNumRefNo_0.Size = New System.Drawing.Size(89, 20)
		Me._txtStoreSpNumRefNo_0.TabIndex = 50
		Me._txtStoreSpNumRefNo_0.Tag = "txtStoreSpNumRefNo"
		Me._txtStoreSpNumRefNo_0.Visible = False
		Me._optStoreSpNumRefNo_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumRefNo_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumRefNo_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumRefNo_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumRefNo_0.Location = New System.Drawing.Point(8, 32)
		Me._optStoreSpNumRefNo_0.Name = "_optStoreSpNumRefNo_0"
		Me._optStoreSpNumRefNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumRefNo_0.Size = New System.Drawing.Size(97, 25)
		Me._optStoreSpNumRefNo_0.TabIndex = 49
		Me._optStoreSpNumRefNo_0.TabStop = True
		Me._optStoreSpNumRefNo_0.Tag = "optStoreSpNumRefNo"
		Me._optStoreSpNumRefNo_0.Text = "Use Reference numbers below"
		Me._optStoreSpNumRefNo_0.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_0.Visible = False
		Me._optStoreSpNumNone_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumNone_0.Checked = True
		Me._optStoreSpNumNone_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumNone_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumNone_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumNone_0.Location = New System.Drawing.Point(8, 16)
		Me._optStoreSpNumNone_0.Name = "_optStoreSpNumNone_0"
		Me._optStoreSpNumNone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumNone_0.Size = New System.Drawing.Size(89, 17)
		Me._optStoreSpNumNone_0.TabIndex = 48
		Me._optStoreSpNumNone_0.TabStop = True
		Me._optStoreSpNumNone_0.Tag = "optStoreSpNumNone"
		Me._optStoreSpNumNone_0.Text = "None"
		Me._optStoreSpNumNone_0.UseVisualStyleBackColor = False
		Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_29.Location = New System.Drawing.Point(264, 16)
		Me._lbl_29.Name = "_lbl_29"
		Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_29.Size = New System.Drawing.Size(57, 17)
		Me._lbl_29.TabIndex = 56
		Me._lbl_29.Text = "Min Digits"
		Me._lblStoreSpNumMinDigits_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblStoreSpNumMinDigits_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblStoreSpNumMinDigits_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblStoreSpNumMinDigits_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblStoreSpNumMinDigits_0.Location = New System.Drawing.Point(256, 40)
		Me._lblStoreSpNumMinDigits_0.Name = "_lblStoreSpNumMinDigits_0"
		Me._lblStoreSpNumMinDigits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblStoreSpNumMinDigits_0.Size = New System.Drawing.Size(31, 17)
		Me._lblStoreSpNumMinDigits_0.TabIndex = 54
		Me._lblStoreSpNumMinDigits_0.Tag = "lblStoreSpNumMinDigits"
		Me._lblStoreSpNumMinDigits_0.Text = "5"
		Me._lblStoreSpNumMinDigits_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_0.Controls.Add(Me._cboTemplateEstimate_0)
		Me._Frame2_0.Controls.Add(Me._cboTemplateSalesOrder_0)
		Me._Frame2_0.Controls.Add(Me._cboTemplateSalesReceipt_0)
		Me._Frame2_0.Controls.Add(Me._cboTemplateInvoice_0)
		Me._Frame2_0.Controls.Add(Me._lbl_20)
		Me._Frame2_0.Controls.Add(Me._lbl_19)
		Me._Frame2_0.Controls.Add(Me._lbl_18)
		Me._Frame2_0.Controls.Add(Me._lbl_17)
		Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_0.Location = New System.Drawing.Point(8, 258)
		Me._Frame2_0.Name = "_Frame2_0"
		Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_0.Size = New System.Drawing.Size(377, 153)
		Me._Frame2_0.TabIndex = 38
		Me._Frame2_0.TabStop = False
		Me._Frame2_0.Text = "Templates"
		Me._Frame2_0.Visible = False
		Me._cboTemplateEstimate_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateEstimate_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateEstimate_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateEstimate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateEstimate_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateEstimate_0.Location = New System.Drawing.Point(88, 96)
		Me._cboTemplateEstimate_0.Name = "_cboTemplateEstimate_0"
		Me._cboTemplateEstimate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateEstimate_0.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateEstimate_0.TabIndex = 45
		Me._cboTemplateEstimate_0.Tag = "cboTemplateEstimate"
		Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_0, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesOrder_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesOrder_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesOrder_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesOrder_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesOrder_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesOrder_0.Location = New System.Drawing.Point(88, 72)
		Me._cboTemplateSalesOrder_0.Name = "_cboTemplateSalesOrder_0"
		Me._cboTemplateSalesOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesOrder_0.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesOrder_0.TabIndex = 43
		Me._cboTemplateSalesOrder_0.Tag = "cboTemplateSalesOrder"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_0, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesReceipt_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesReceipt_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesReceipt_0.Location = New System.Drawing.Point(88, 48)
		Me._cboTemplateSalesReceipt_0.Name = "_cboTemplateSalesReceipt_0"
		Me._cboTemplateSalesReceipt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesReceipt_0.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesReceipt_0.TabIndex = 41
		Me._cboTemplateSalesReceipt_0.Tag = "cboTemplateSalesReceipt"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_0, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateInvoice_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_0.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_0.Name = "_cboTemplateInvoice_0"
		Me._cboTemplateInvoice_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_0.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_0.TabIndex = 39
		Me._cboTemplateInvoice_0.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_0, "This Template will be used on the sales transactions that are created")
		Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_20.Location = New System.Drawing.Point(16, 96)
		Me._lbl_20.Name = "_lbl_20"
		Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_20.Size = New System.Drawing.Size(49, 17)
		Me._lbl_20.TabIndex = 46
		Me._lbl_20.Text = "Estimate"
		Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_19.Location = New System.Drawing.Point(16, 72)
		Me._lbl_19.Name = "_lbl_19"
		Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_19.Size = New System.Drawing.Size(49, 17)
		Me._lbl_19.TabIndex = 44
		Me._lbl_19.Text = "Sales Ord"
		Me._lbl_18.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_18.Location = New System.Drawing.Point(16, 48)
		Me._lbl_18.Name = "_lbl_18"
		Me._lbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_18.Size = New System.Drawing.Size(49, 17)
		Me._lbl_18.TabIndex = 42
		Me._lbl_18.Text = "Sales Rpt"
		Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_17.Location = New System.Drawing.Point(16, 24)
		Me._lbl_17.Name = "_lbl_17"
		Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_17.Size = New System.Drawing.Size(49, 17)
		Me._lbl_17.TabIndex = 40
		Me._lbl_17.Text = "Invoice"
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me._cboCFCustOrderID_0)
		Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_0.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_0.TabIndex = 36
		Me._Frame1_0.TabStop = False
		Me._Frame1_0.Text = "OrderID Custom Field"
		Me._Frame1_0.Visible = False
		Me._cboCFCustOrderID_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_0.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_0.Name = "_cboCFCustOrderID_0"
		Me._cboCFCustOrderID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_0.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_0.TabIndex = 37
		Me._cboCFCustOrderID_0.Tag = "cboCFCustOrderID"
		Me._fraImportAs_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_0.Controls.Add(Me._chksStatusDelType4_0)
		Me._fraImportAs_0.Controls.Add(Me._chksStatusDelType3_0)
		Me._fraImportAs_0.Controls.Add(Me._chksStatusDelType2_0)
		Me._fraImportAs_0.Controls.Add(Me._cboStatusAsType4_0)
		Me._fraImportAs_0.Controls.Add(Me._txtOrderStatusCodesAs4_0)
		Me._fraImportAs_0.Controls.Add(Me._cboStatusAsType3_0)
		Me._fraImportAs_0.Controls.Add(Me._txtOrderStatusCodesAs3_0)
		Me._fraImportAs_0.Controls.Add(Me._chksStatusDelType1_0)
		Me._fraImportAs_0.Controls.Add(Me._cboStatusAsType2_0)
		Me._fraImportAs_0.Controls.Add(Me._txtOrderStatusCodesAs2_0)
		Me._fraImportAs_0.Controls.Add(Me._cboStatusAsType1_0)
		Me._fraImportAs_0.Controls.Add(Me._txtOrderStatusCodesAs1_0)
		Me._fraImportAs_0.Controls.Add(Me._lbl_2)
		Me._fraImportAs_0.Controls.Add(Me._lbl_0)
		Me._fraImportAs_0.Controls.Add(Me._lbl_1)
		Me._fraImportAs_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_0.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_0.Name = "_fraImportAs_0"
		Me._fraImportAs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraImportAs_0.Size = New System.Drawing.Size(377, 177)
		Me._fraImportAs_0.TabIndex = 14
		Me._fraImportAs_0.TabStop = False
		Me._fraImportAs_0.Text = "Import into QBPOS As"
		Me.ToolTip1.SetToolTip(Me._fraImportAs_0, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		Me._chksStatusDelType4_0.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_0.Location = New System.Drawing.Point(353, 120)
		Me._chksStatusDelType4_0.Name = "_chksStatusDelType4_0"
		Me._chksStatusDelType4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_0.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_0.TabIndex = 33
		Me._chksStatusDelType4_0.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_0.Text = "Check1"
		Me._chksStatusDelType4_0.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_0.Visible = False
		Me._chksStatusDelType3_0.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_0.Location = New System.Drawing.Point(353, 96)
		Me._chksStatusDelType3_0.Name = "_chksStatusDelType3_0"
		Me._chksStatusDelType3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_0.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_0.TabIndex = 32
		Me._chksStatusDelType3_0.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_0.Text = "Check1"
		Me._chksStatusDelType3_0.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_0.Visible = False
		Me._chksStatusDelType2_0.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_0.Location = New System.Drawing.Point(353, 72)
		Me._chksStatusDelType2_0.Name = "_chksStatusDelType2_0"
		Me._chksStatusDelType2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_0.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_0.TabIndex = 31
		Me._chksStatusDelType2_0.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_0.Text = "Check1"
		Me._chksStatusDelType2_0.UseVisualStyleBackColor = False
		Me._chksStatusDelType2_0.Visible = False
		Me._cboStatusAsType4_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_0.Items.AddRange(New Object(){"Sales Receipt", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType4_0.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_0.Name = "_cboStatusAsType4_0"
		Me._cboStatusAsType4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_0.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType4_0.TabIndex = 30
		Me._cboStatusAsType4_0.Tag = "cboStatusAsType4"
		Me._txtOrderStatusCodesAs4_0.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_0.Location = New System.Drawing.Point(154, 120)
		Me._txtOrderStatusCodesAs4_0.MaxLength = 0
		Me._txtOrderStatusCodesAs4_0.Name = "_txtOrderStatusCodesAs4_0"
		Me._txtOrderStatusCodesAs4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_0.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_0.TabIndex = 29
		Me._txtOrderStatusCodesAs4_0.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_0, "Separate each value by a comma")
		Me._cboStatusAsType3_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_0.Items.AddRange(New Object(){"Sales Receipt", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType3_0.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_0.Name = "_cboStatusAsType3_0"
		Me._cboStatusAsType3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_0.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType3_0.TabIndex = 28
		Me._cboStatusAsType3_0.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs3_0.AcceptsReturn = True
		Me._txtOrderStatusCodesAs3_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs3_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs3_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs3_0.Location = New System.Drawing.Point(154, 96)
		Me._txtOrderStatusCodesAs3_0.MaxLength = 0
		Me._txtOrderStatusCodesAs3_0.Name = "_txtOrderStatusCodesAs3_0"
		Me._txtOrderStatusCodesAs3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs3_0.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_0.TabIndex = 27
		Me._txtOrderStatusCodesAs3_0.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_0, "Separate each value by a comma")
		Me._chksStatusDelType1_0.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType1_0.Location = New System.Drawing.Point(353, 48)
		Me._chksStatusDelType1_0.Name = "_chksStatusDelType1_0"
		Me._chksStatusDelType1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType1_0.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType1_0.TabIndex = 21
		Me._chksStatusDelType1_0.Tag = "chksStatusDelType1"
		Me._chksStatusDelType1_0.Text = "Check1"
		Me._chksStatusDelType1_0.UseVisualStyleBackColor = False
		Me._chksStatusDelType1_0.Visible = False
		Me._cboStatusAsType2_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType2_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType2_0.Items.AddRange(New Object(){"Sales Receipt", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType2_0.Location = New System.Drawing.Point(8, 72)
		Me._cboStatusAsType2_0.Name = "_cboStatusAsType2_0"
		Me._cboStatusAsType2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType2_0.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType2_0.TabIndex = 19
		Me._cboStatusAsType2_0.Tag = "cboStatusAsType2"
		Me._txtOrderStatusCodesAs2_0.AcceptsReturn = True
		Me._txtOrderStatusCodesAs2_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs2_0.Location = New System.Drawing.Point(154, 72)
		Me._txtOrderStatusCodesAs2_0.MaxLength = 0
		Me._txtOrderStatusCodesAs2_0.Name = "_txtOrderStatusCodesAs2_0"
		Me._txtOrderStatusCodesAs2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs2_0.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs2_0.TabIndex = 18
		Me._txtOrderStatusCodesAs2_0.Tag = "txtOrderStatusCodesAs2"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_0, "Separate each value by a comma")
		Me._cboStatusAsType1_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType1_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType1_0.Items.AddRange(New Object(){"Sales Receipt", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType1_0.Location = New System.Drawing.Point(8, 48)
		Me._cboStatusAsType1_0.Name = "_cboStatusAsType1_0"
		Me._cboStatusAsType1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType1_0.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType1_0.TabIndex = 17
		Me._cboStatusAsType1_0.Tag = "cboStatusAsType1"
		Me._txtOrderStatusCodesAs1_0.AcceptsReturn = True
		Me._txtOrderStatusCodesAs1_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs1_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs1_0.Location = New System.Drawing.Point(154, 48)
		Me._txtOrderStatusCodesAs1_0.MaxLength = 0
		Me._txtOrderStatusCodesAs1_0.Name = "_txtOrderStatusCodesAs1_0"
		Me._txtOrderStatusCodesAs1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs1_0.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs1_0.TabIndex = 15
		Me._txtOrderStatusCodesAs1_0.Tag = "txtOrderStatusCodesAs1"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_0, "Separate each value by a comma")
		Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_2.Location = New System.Drawing.Point(346, 16)
		Me._lbl_2.Name = "_lbl_2"
		Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_2.Size = New System.Drawing.Size(41, 25)
		Me._lbl_2.TabIndex = 22
		Me._lbl_2.Text = "Delete Previous"
		Me._lbl_2.Visible = False
		Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_0.Location = New System.Drawing.Point(8, 16)
		Me._lbl_0.Name = "_lbl_0"
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.Size = New System.Drawing.Size(81, 17)
		Me._lbl_0.TabIndex = 20
		Me._lbl_0.Text = "Transtype"
		Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_1.Location = New System.Drawing.Point(154, 16)
		Me._lbl_1.Name = "_lbl_1"
		Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_1.Size = New System.Drawing.Size(193, 17)
		Me._lbl_1.TabIndex = 16
		Me._lbl_1.Text = "Status Codes (separated by commas)"
		Me._Frame10_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_0.Controls.Add(Me._txtOrderStatusCodesPending_0)
		Me._Frame10_0.Controls.Add(Me._txtOrderStatusCodesIgnore_0)
		Me._Frame10_0.Controls.Add(Me._txtOrderStatusCodesAccept_0)
		Me._Frame10_0.Controls.Add(Me._optUseStatus_0)
		Me._Frame10_0.Controls.Add(Me._optUseStatus_1)
		Me._Frame10_0.Controls.Add(Me._chkStatusIgnoreIfBlank_0)
		Me._Frame10_0.Controls.Add(Me._lbl_8)
		Me._Frame10_0.Controls.Add(Me._lbl_54)
		Me._Frame10_0.Controls.Add(Me._lbl_5)
		Me._Frame10_0.Controls.Add(Me._Label60_0)
		Me._Frame10_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_0.Location = New System.Drawing.Point(384, 258)
		Me._Frame10_0.Name = "_Frame10_0"
		Me._Frame10_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_0.Size = New System.Drawing.Size(337, 153)
		Me._Frame10_0.TabIndex = 5
		Me._Frame10_0.TabStop = False
		Me._Frame10_0.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_0, "These status codes will be used to ignore or accepts the orders. (Gold Edition or " &
				"Better)")
		Me._Frame10_0.Visible = False
		Me._txtOrderStatusCodesPending_0.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_0.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_0.MaxLength = 0
		Me._txtOrderStatusCodesPending_0.Name = "_txtOrderStatusCodesPending_0"
		Me._txtOrderStatusCodesPending_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_0.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_0.TabIndex = 34
		Me._txtOrderStatusCodesPending_0.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_0, "Separate values by commas if found in the status code will mark the transaction as" &
        " pending")
		Me._txtOrderStatusCodesIgnore_0.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_0.Location = New System.Drawing.Point(40, 32)
		Me._txtOrderStatusCodesIgnore_0.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_0.Name = "_txtOrderStatusCodesIgnore_0"
		Me._txtOrderStatusCodesIgnore_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_0.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesIgnore_0.TabIndex = 10
		Me._txtOrderStatusCodesIgnore_0.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_0, "Separate each value by a comma")
		Me._txtOrderStatusCodesAccept_0.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_0.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_0.MaxLength = 0
		Me._txtOrderStatusCodesAccept_0.Name = "_txtOrderStatusCodesAccept_0"
		Me._txtOrderStatusCodesAccept_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_0.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_0.TabIndex = 9
		Me._txtOrderStatusCodesAccept_0.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_0, "Separate each value by a comma")
		Me._optUseStatus_0.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_0.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_0.Name = "_optUseStatus_0"
		Me._optUseStatus_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_0.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_0.TabIndex = 8
		Me._optUseStatus_0.TabStop = True
		Me._optUseStatus_0.Tag = "optUseStatus"
		Me._optUseStatus_0.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_0, "Use the STATUS code")
		Me._optUseStatus_0.UseVisualStyleBackColor = False
		Me._optUseStatus_0.Visible = False
		Me._optUseStatus_1.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_1.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_1.Name = "_optUseStatus_1"
		Me._optUseStatus_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_1.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_1.TabIndex = 7
		Me._optUseStatus_1.TabStop = True
		Me._optUseStatus_1.Tag = "optUseStatus"
		Me._optUseStatus_1.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_1, "Use the ORDER Code")
		Me._optUseStatus_1.UseVisualStyleBackColor = False
		Me._optUseStatus_1.Visible = False
		Me._chkStatusIgnoreIfBlank_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_0.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_0.Name = "_chkStatusIgnoreIfBlank_0"
		Me._chkStatusIgnoreIfBlank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_0.Size = New System.Drawing.Size(121, 33)
		Me._chkStatusIgnoreIfBlank_0.TabIndex = 6
		Me._chkStatusIgnoreIfBlank_0.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_0.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_0.UseVisualStyleBackColor = False
		Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_8.Location = New System.Drawing.Point(24, 120)
		Me._lbl_8.Name = "_lbl_8"
		Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_8.Size = New System.Drawing.Size(137, 17)
		Me._lbl_8.TabIndex = 35
		Me._lbl_8.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_8, "These status will override the Pending checkbox and set the transaction Pending (" & "if supported)")
		Me._lbl_54.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_54.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_54.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_54.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_54.Location = New System.Drawing.Point(56, 16)
		Me._lbl_54.Name = "_lbl_54"
		Me._lbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_54.Size = New System.Drawing.Size(81, 17)
		Me._lbl_54.TabIndex = 13
		Me._lbl_54.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_54, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_5.Location = New System.Drawing.Point(56, 56)
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.Size = New System.Drawing.Size(81, 17)
		Me._lbl_5.TabIndex = 12
		Me._lbl_5.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_5, "This is the status code in the order (i.e. for canceled) that is part of the orde" & "r.")
		Me._Label60_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_0.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_0.Location = New System.Drawing.Point(8, 48)
		Me._Label60_0.Name = "_Label60_0"
		Me._Label60_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_0.Size = New System.Drawing.Size(33, 25)
		Me._Label60_0.TabIndex = 11
		Me._Label60_0.Text = "OR"
		Me._SSTab1_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Interface  2"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_1.Controls.Add(Me._fraOrderStatus_1)
		Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_1.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_1.Name = "_fraBase_1"
		Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_1.Size = New System.Drawing.Size(794, 449)
		Me._fraBase_1.TabIndex = 658
		Me._fraBase_1.TabStop = False
		Me._fraOrderStatus_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_1.Controls.Add(Me._chkDynaTrnsCMifNegMakePos_1)
		Me._fraOrderStatus_1.Controls.Add(Me._Frame10_1)
		Me._fraOrderStatus_1.Controls.Add(Me._fraImportAs_1)
		Me._fraOrderStatus_1.Controls.Add(Me._Frame1_1)
		Me._fraOrderStatus_1.Controls.Add(Me._Frame2_1)
		Me._fraOrderStatus_1.Controls.Add(Me._Frame3_1)
		Me._fraOrderStatus_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_1.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_1.Name = "_fraOrderStatus_1"
		Me._fraOrderStatus_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_1.Size = New System.Drawing.Size(795, 436)
		Me._fraOrderStatus_1.TabIndex = 659
		Me._fraOrderStatus_1.TabStop = False
		Me._fraOrderStatus_1.Text = "Order Status Values"
		Me._chkDynaTrnsCMifNegMakePos_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkDynaTrnsCMifNegMakePos_1.Checked = True
		Me._chkDynaTrnsCMifNegMakePos_1.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDynaTrnsCMifNegMakePos_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDynaTrnsCMifNegMakePos_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDynaTrnsCMifNegMakePos_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDynaTrnsCMifNegMakePos_1.Location = New System.Drawing.Point(16, 207)
		Me._chkDynaTrnsCMifNegMakePos_1.Name = "_chkDynaTrnsCMifNegMakePos_1"
		Me._chkDynaTrnsCMifNegMakePos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDynaTrnsCMifNegMakePos_1.Size = New System.Drawing.Size(185, 33)
		Me._chkDynaTrnsCMifNegMakePos_1.TabIndex = 698
		Me._chkDynaTrnsCMifNegMakePos_1.Tag = "chkDynaTrnsCMifNegMakePos"
		Me._chkDynaTrnsCMifNegMakePos_1.Text = "Make Qty and Amounts Positive for Credit Memos"
		Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_1, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
		Me._chkDynaTrnsCMifNegMakePos_1.UseVisualStyleBackColor = False
		Me._Frame10_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_1.Controls.Add(Me._chkStatusIgnoreIfBlank_1)
		Me._Frame10_1.Controls.Add(Me._optUseStatus_3)
		Me._Frame10_1.Controls.Add(Me._optUseStatus_2)
		Me._Frame10_1.Controls.Add(Me._txtOrderStatusCodesAccept_1)
		Me._Frame10_1.Controls.Add(Me._txtOrderStatusCodesIgnore_1)
		Me._Frame10_1.Controls.Add(Me._txtOrderStatusCodesPending_1)
		Me._Frame10_1.Controls.Add(Me._Label60_1)
		Me._Frame10_1.Controls.Add(Me._lbl_15)
		Me._Frame10_1.Controls.Add(Me._lbl_14)
	End Sub
#End Region 
End Class
