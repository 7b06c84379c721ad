Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart11()
        Me._txtOptionRemoveChars_6.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_6.TabIndex = 0
        Me._txtOptionRemoveChars_6.Tag = "txtOptionRemoveChars"
        Me._txtRowDLM_6.AcceptsReturn = True
        Me._txtRowDLM_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_6.Location = New System.Drawing.Point(493, 370)
        Me._txtRowDLM_6.MaxLength = 0
        Me._txtRowDLM_6.Name = "_txtRowDLM_6"
        Me._txtRowDLM_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_6.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_6.TabIndex = 424
        Me._txtRowDLM_6.Tag = "txtRowDLM"
        Me._txtRowDLM_6.Text = "|"
        Me.Label73.BackColor = System.Drawing.SystemColors.Control
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(493, 346)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(73, 25)
        Me.Label73.TabIndex = 427
        Me.Label73.Text = "Row Delimiter for File Imports"
        Me._lstOptsStore_6.CheckOnClick = True
        Me._lstOptsStore_6.FormattingEnabled = True
        Me._lstOptsStore_6.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "DON'T Flag Order if IGNORED", "Ignore Tax Difference warning msg", "Do NOT get COST (for some carts)", "Do SKU Query in Store First"})
        Me._lstOptsStore_6.Location = New System.Drawing.Point(279, 22)
        Me._lstOptsStore_6.Name = "_lstOptsStore_6"
        Me._lstOptsStore_6.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_6.TabIndex = 376
        Me._lstOptsStore_6.Tag = "lstOptsStore"
        Me._Frame2_6.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_6.Controls.Add(_optDiscArePCLetQBCalcSubtotal_6)
        Me._Frame2_6.Controls.Add(_optDiscArePCButCalcAmt_6)
        Me._Frame2_6.Controls.Add(_optDiscArePCLetQBCalc_6)
        Me._Frame2_6.Controls.Add(_optDiscAreAmts_6)
        Me._Frame2_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_6.Location = New System.Drawing.Point(8, 16)
        Me._Frame2_6.Name = "_Frame2_6"
        Me._Frame2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_6.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_6.TabIndex = 42
        Me._Frame2_6.TabStop = False
        Me._Frame2_6.Text = "Discounts"
        Me._optDiscAreAmts_6.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_6.Checked = True
        Me._optDiscAreAmts_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_6.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_6.Name = "_optDiscAreAmts_6"
        Me._optDiscAreAmts_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_6.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_6.TabIndex = 43
        Me._optDiscAreAmts_6.TabStop = True
        Me._optDiscAreAmts_6.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_6.Text = "Are Amounts not %"
        Me._optDiscAreAmts_6.UseVisualStyleBackColor = False
        Me._Frame1_6.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_6.Controls.Add(Label114)
        Me._Frame1_6.Controls.Add(Label115)
        Me._Frame1_6.Controls.Add(_txtCartPaymentItem_6)
        Me._Frame1_6.Controls.Add(_txtCartDiscountItem_6)
        Me._Frame1_6.Controls.Add(_txtCartTaxItem_6)
        Me._Frame1_6.Controls.Add(_txtCartShippingItem_6)
        Me._Frame1_6.Controls.Add(_lbl_26)
        Me._Frame1_6.Controls.Add(_lbl_25)
        Me._Frame1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_6.Location = New System.Drawing.Point(677, 16)
        Me._Frame1_6.Name = "_Frame1_6"
        Me._Frame1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_6.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_6.TabIndex = 37
        Me._Frame1_6.TabStop = False
        Me._Frame1_6.Text = "Interface  Items "
        Me._lbl_26.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_26.Location = New System.Drawing.Point(8, 64)
        Me._lbl_26.Name = "_lbl_26"
        Me._lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_26.Size = New System.Drawing.Size(97, 17)
        Me._lbl_26.TabIndex = 41
        Me._lbl_26.Text = "Tax Item"
        Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_25.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_25.Location = New System.Drawing.Point(8, 24)
        Me._lbl_25.Name = "_lbl_25"
        Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_25.Size = New System.Drawing.Size(105, 17)
        Me._lbl_25.TabIndex = 40
        Me._lbl_25.Text = "Shipping Item"
        Me._txtS_6.AcceptsReturn = True
        Me._txtS_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_6.Location = New System.Drawing.Point(426, 353)
        Me._txtS_6.MaxLength = 0
        Me._txtS_6.Name = "_txtS_6"
        Me._txtS_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_6.Size = New System.Drawing.Size(41, 20)
        Me._txtS_6.TabIndex = 36
        Me._txtS_6.Tag = "txtS"
        Me._txtS_6.Text = "{TAB}"
        Me._txtS_6.Visible = False
        Me._SSTab1_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage7.Controls.Add(Me._fraBase_7)
        Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
        Me._SSTab1_TabPage7.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage7.TabIndex = 7
        Me._SSTab1_TabPage7.Text = "Interface 8"
        Me._fraBase_7.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_7.Controls.Add(Me._pnlUploadMultiStore_7)
        Me._fraBase_7.Controls.Add(Me._lstOptsStore_7)
        Me._fraBase_7.Controls.Add(Me.GroupBox12)
        Me._fraBase_7.Controls.Add(Me.Label72)
        Me._fraBase_7.Controls.Add(Me._txtStatusNotDone_7)
        Me._fraBase_7.Controls.Add(Me._txtStatusDone_7)
        Me._fraBase_7.Controls.Add(Me.GroupBox13)
        Me._fraBase_7.Controls.Add(Me.GroupBox14)
        Me._fraBase_7.Controls.Add(Me._txtRowDLM_7)
        Me._fraBase_7.Controls.Add(Me.Label82)
        Me._fraBase_7.Controls.Add(Me._Frame2_7)
        Me._fraBase_7.Controls.Add(Me._Frame1_7)
        Me._fraBase_7.Controls.Add(Me._txtS_7)
        Me._fraBase_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_7.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_7.Name = "_fraBase_7"
        Me._fraBase_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_7.Size = New System.Drawing.Size(827, 558)
        Me._fraBase_7.TabIndex = 47
        Me._fraBase_7.TabStop = False
        Me._pnlUploadMultiStore_7.AutoScroll = True
        Me._pnlUploadMultiStore_7.Controls.Add(Me._grpUploadMultiStore_7)
        Me._pnlUploadMultiStore_7.Location = New System.Drawing.Point(401, 409)
        Me._pnlUploadMultiStore_7.Name = "_pnlUploadMultiStore_7"
        Me._pnlUploadMultiStore_7.Size = New System.Drawing.Size(411, 146)
        Me._pnlUploadMultiStore_7.TabIndex = 391
        Me._pnlUploadMultiStore_7.Visible = False
        Me._grpUploadMultiStore_7.Controls.Add(Me._grpUploadMultiStore620_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclQOH_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclude4_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclude3_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclude2_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclude1_7)
        Me._grpUploadMultiStore_7.Controls.Add(Me.Label125)
        Me._grpUploadMultiStore_7.Controls.Add(Me._chkUploadMultiStoreExclude0_7)
        Me._grpUploadMultiStore_7.Location = New System.Drawing.Point(5, 4)
        Me._grpUploadMultiStore_7.Name = "_grpUploadMultiStore_7"
        Me._grpUploadMultiStore_7.Size = New System.Drawing.Size(403, 139)
        Me._grpUploadMultiStore_7.TabIndex = 22
        Me._grpUploadMultiStore_7.TabStop = False
        Me._grpUploadMultiStore_7.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude7_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude14_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude19_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude9_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude13_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude8_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude18_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude12_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude6_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude17_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude11_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude5_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude16_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude10_7)
        Me._grpUploadMultiStore620_7.Controls.Add(Me._chkUploadMultiStoreExclude15_7)
        Me._grpUploadMultiStore620_7.Location = New System.Drawing.Point(6, 48)
        Me._grpUploadMultiStore620_7.Name = "_grpUploadMultiStore620_7"
        Me._grpUploadMultiStore620_7.Size = New System.Drawing.Size(391, 95)
        Me._grpUploadMultiStore620_7.TabIndex = 26
        Me._grpUploadMultiStore620_7.TabStop = False
        Me._grpUploadMultiStore620_7.Text = "Stores 6-20 - Diamond Edition or Better"
        Me._chkUploadMultiStoreExclude7_7.AutoSize = True
        Me._chkUploadMultiStoreExclude7_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude7_7.Location = New System.Drawing.Point(138, 19)
        Me._chkUploadMultiStoreExclude7_7.Name = "_chkUploadMultiStoreExclude7_7"
        Me._chkUploadMultiStoreExclude7_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude7_7.TabIndex = 26
        Me._chkUploadMultiStoreExclude7_7.Tag = "chkUploadMultiStoreExclude7"
        Me._chkUploadMultiStoreExclude7_7.Text = "Store 8"
        Me._chkUploadMultiStoreExclude7_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude14_7.AutoSize = True
        Me._chkUploadMultiStoreExclude14_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude14_7.Location = New System.Drawing.Point(280, 42)
        Me._chkUploadMultiStoreExclude14_7.Name = "_chkUploadMultiStoreExclude14_7"
        Me._chkUploadMultiStoreExclude14_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude14_7.TabIndex = 20
        Me._chkUploadMultiStoreExclude14_7.Tag = "chkUploadMultiStoreExclude14"
        Me._chkUploadMultiStoreExclude14_7.Text = "Store 15"
        Me._chkUploadMultiStoreExclude14_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude19_7.AutoSize = True
        Me._chkUploadMultiStoreExclude19_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude19_7.Location = New System.Drawing.Point(280, 63)
        Me._chkUploadMultiStoreExclude19_7.Name = "_chkUploadMultiStoreExclude19_7"
        Me._chkUploadMultiStoreExclude19_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude19_7.TabIndex = 25
        Me._chkUploadMultiStoreExclude19_7.Tag = "chkUploadMultiStoreExclude19"
        Me._chkUploadMultiStoreExclude19_7.Text = "Store 20"
        Me._chkUploadMultiStoreExclude19_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude9_7.AutoSize = True
        Me._chkUploadMultiStoreExclude9_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude9_7.Location = New System.Drawing.Point(279, 19)
        Me._chkUploadMultiStoreExclude9_7.Name = "_chkUploadMultiStoreExclude9_7"
        Me._chkUploadMultiStoreExclude9_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude9_7.TabIndex = 14
        Me._chkUploadMultiStoreExclude9_7.Tag = "chkUploadMultiStoreExclude9"
        Me._chkUploadMultiStoreExclude9_7.Text = "Store 10"
        Me._chkUploadMultiStoreExclude9_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude13_7.AutoSize = True
        Me._chkUploadMultiStoreExclude13_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude13_7.Location = New System.Drawing.Point(204, 42)
        Me._chkUploadMultiStoreExclude13_7.Name = "_chkUploadMultiStoreExclude13_7"
        Me._chkUploadMultiStoreExclude13_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude13_7.TabIndex = 19
        Me._chkUploadMultiStoreExclude13_7.Tag = "chkUploadMultiStoreExclude13"
        Me._chkUploadMultiStoreExclude13_7.Text = "Store 14"
        Me._chkUploadMultiStoreExclude13_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude8_7.AutoSize = True
        Me._chkUploadMultiStoreExclude8_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude8_7.Location = New System.Drawing.Point(204, 19)
        Me._chkUploadMultiStoreExclude8_7.Name = "_chkUploadMultiStoreExclude8_7"
        Me._chkUploadMultiStoreExclude8_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude8_7.TabIndex = 13
        Me._chkUploadMultiStoreExclude8_7.Tag = "chkUploadMultiStoreExclude8"
        Me._chkUploadMultiStoreExclude8_7.Text = "Store 9"
        Me._chkUploadMultiStoreExclude8_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude18_7.AutoSize = True
        Me._chkUploadMultiStoreExclude18_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude18_7.Location = New System.Drawing.Point(204, 63)
        Me._chkUploadMultiStoreExclude18_7.Name = "_chkUploadMultiStoreExclude18_7"
        Me._chkUploadMultiStoreExclude18_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude18_7.TabIndex = 24
        Me._chkUploadMultiStoreExclude18_7.Tag = "chkUploadMultiStoreExclude18"
        Me._chkUploadMultiStoreExclude18_7.Text = "Store 19"
        Me._chkUploadMultiStoreExclude18_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude12_7.AutoSize = True
        Me._chkUploadMultiStoreExclude12_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude12_7.Location = New System.Drawing.Point(138, 42)
        Me._chkUploadMultiStoreExclude12_7.Name = "_chkUploadMultiStoreExclude12_7"
        Me._chkUploadMultiStoreExclude12_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude12_7.TabIndex = 18
        Me._chkUploadMultiStoreExclude12_7.Tag = "chkUploadMultiStoreExclude12"
        Me._chkUploadMultiStoreExclude12_7.Text = "Store 13"
        Me._chkUploadMultiStoreExclude12_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude6_7.AutoSize = True
        Me._chkUploadMultiStoreExclude6_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude6_7.Location = New System.Drawing.Point(72, 19)
        Me._chkUploadMultiStoreExclude6_7.Name = "_chkUploadMultiStoreExclude6_7"
        Me._chkUploadMultiStoreExclude6_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude6_7.TabIndex = 11
        Me._chkUploadMultiStoreExclude6_7.Tag = "chkUploadMultiStoreExclude6"
        Me._chkUploadMultiStoreExclude6_7.Text = "Store 7"
        Me._chkUploadMultiStoreExclude6_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude17_7.AutoSize = True
        Me._chkUploadMultiStoreExclude17_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_7.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_7.Name = "_chkUploadMultiStoreExclude17_7"
        Me._chkUploadMultiStoreExclude17_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_7.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_7.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_7.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude11_7.AutoSize = True
        Me._chkUploadMultiStoreExclude11_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_7.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_7.Name = "_chkUploadMultiStoreExclude11_7"
        Me._chkUploadMultiStoreExclude11_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_7.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_7.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_7.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude5_7.AutoSize = True
        Me._chkUploadMultiStoreExclude5_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_7.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_7.Name = "_chkUploadMultiStoreExclude5_7"
        Me._chkUploadMultiStoreExclude5_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_7.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_7.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_7.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude16_7.AutoSize = True
        Me._chkUploadMultiStoreExclude16_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_7.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_7.Name = "_chkUploadMultiStoreExclude16_7"
        Me._chkUploadMultiStoreExclude16_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_7.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_7.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_7.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude10_7.AutoSize = True
        Me._chkUploadMultiStoreExclude10_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_7.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_7.Name = "_chkUploadMultiStoreExclude10_7"
        Me._chkUploadMultiStoreExclude10_7.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_7.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_7.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_7.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude15_7.AutoSize = True
        Me._chkUploadMultiStoreExclude15_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_7.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_7.Name = "_chkUploadMultiStoreExclude15_7"
        Me._chkUploadMultiStoreExclude15_7.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_7.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_7.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_7.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclQOH_7.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_7.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_7.Name = "_chkUploadMultiStoreExclQOH_7"
        Me._chkUploadMultiStoreExclQOH_7.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_7.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_7.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_7.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude4_7.AutoSize = True
        Me._chkUploadMultiStoreExclude4_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_7.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_7.Name = "_chkUploadMultiStoreExclude4_7"
        Me._chkUploadMultiStoreExclude4_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_7.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_7.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_7.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude3_7.AutoSize = True
        Me._chkUploadMultiStoreExclude3_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_7.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_7.Name = "_chkUploadMultiStoreExclude3_7"
        Me._chkUploadMultiStoreExclude3_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_7.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_7.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_7.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude2_7.AutoSize = True
        Me._chkUploadMultiStoreExclude2_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_7.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_7.Name = "_chkUploadMultiStoreExclude2_7"
        Me._chkUploadMultiStoreExclude2_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_7.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_7.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_7.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_7.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude1_7.AutoSize = True
        Me._chkUploadMultiStoreExclude1_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_7.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_7.Name = "_chkUploadMultiStoreExclude1_7"
        Me._chkUploadMultiStoreExclude1_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_7.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_7.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_7.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_7.UseVisualStyleBackColor = False
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(4, 16)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(217, 14)
        Me.Label125.TabIndex = 5
        Me.Label125.Text = "Exclude Inventory Quantity for these stores"
        Me._chkUploadMultiStoreExclude0_7.AutoSize = True
        Me._chkUploadMultiStoreExclude0_7.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_7.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_7.Name = "_chkUploadMultiStoreExclude0_7"
        Me._chkUploadMultiStoreExclude0_7.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_7.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_7.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_7.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_7.UseVisualStyleBackColor = False
        Me._lstOptsStore_7.CheckOnClick = True
        Me._lstOptsStore_7.FormattingEnabled = True
        Me._lstOptsStore_7.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "DON'T Flag Order if IGNORED", "Ignore Tax Difference warning msg", "Do NOT get COST (for some carts)", "Do SKU Query in Store First"})
        Me._lstOptsStore_7.Location = New System.Drawing.Point(257, 19)
        Me._lstOptsStore_7.Name = "_lstOptsStore_7"
        Me._lstOptsStore_7.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_7.TabIndex = 388
        Me._lstOptsStore_7.Tag = "lstOptsStore"
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me._txtStoreTimeDiff_7)
        Me.GroupBox12.Controls.Add(Me._chkStoreTimeIsGMT_7)
        Me.GroupBox12.Controls.Add(Me.Label71)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(512, 270)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox12.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox12.TabIndex = 387
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Interface  Time is from Local Time"
        Me._chkStoreTimeIsGMT_7.AutoSize = True
        Me._chkStoreTimeIsGMT_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_7.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_7.Name = "_chkStoreTimeIsGMT_7"
        Me._chkStoreTimeIsGMT_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_7.Size = New System.Drawing.Size(133, 18)
        Me._chkStoreTimeIsGMT_7.TabIndex = 78
        Me._chkStoreTimeIsGMT_7.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_7.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_7.UseVisualStyleBackColor = False
        Me.Label72.BackColor = System.Drawing.SystemColors.Control
        Me.Label72.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label72.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label72.Location = New System.Drawing.Point(570, 359)
        Me.Label72.Name = "Label72"
        Me.Label72.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label72.Size = New System.Drawing.Size(235, 21)
        Me.Label72.TabIndex = 386
        Me.Label72.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_7.AcceptsReturn = True
        Me._txtStatusNotDone_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_7.Location = New System.Drawing.Point(740, 383)
        Me._txtStatusNotDone_7.MaxLength = 0
        Me._txtStatusNotDone_7.Name = "_txtStatusNotDone_7"
        Me._txtStatusNotDone_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_7.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_7.TabIndex = 385
        Me._txtStatusNotDone_7.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_7.Text = "New"
        Me._txtStatusDone_7.AcceptsReturn = True
        Me._txtStatusDone_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_7.Location = New System.Drawing.Point(573, 383)
        Me._txtStatusDone_7.MaxLength = 0
        Me._txtStatusDone_7.Name = "_txtStatusDone_7"
        Me._txtStatusDone_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_7.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_7.TabIndex = 384
        Me._txtStatusDone_7.Tag = "txtStatusDone"
        Me._txtStatusDone_7.Text = "LorveTor Imported To QBPOS"
        Me.GroupBox13.Controls.Add(Me.Label101)
        Me.GroupBox13.Controls.Add(Me._txtAttrNames_7)
        Me.GroupBox13.Controls.Add(Me.Label74)
        Me.GroupBox13.Controls.Add(Me._txtSizeNames_7)
        Me.GroupBox13.Controls.Add(Me._txtSizeFieldNo_7)
        Me.GroupBox13.Controls.Add(Me.Label75)
        Me.GroupBox13.Controls.Add(Me._txtAttributeFieldNo_7)
        Me.GroupBox13.Controls.Add(Me.Label76)
        Me.GroupBox13.Controls.Add(Me.Label77)
        Me.GroupBox13.Controls.Add(Me._txtNameValSep_7)
        Me.GroupBox13.Controls.Add(Me._chkPutInAttributeName_7)
        Me.GroupBox13.Controls.Add(Me.Label78)
        Me.GroupBox13.Controls.Add(Me.Label79)
        Me.GroupBox13.Controls.Add(Me.Label80)
        Me.GroupBox13.Controls.Add(Me._cboOptionNameSeparator_7)
        Me.GroupBox13.Controls.Add(Me.Label81)
        Me.GroupBox13.Controls.Add(Me._cboOptionsSeparator_7)
        Me.GroupBox13.Controls.Add(Me._txtOptionRemoveChars_7)
        Me.GroupBox13.Location = New System.Drawing.Point(6, 144)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(478, 210)
        Me.GroupBox13.TabIndex = 383
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Options/Attributes Handling"
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(268, 89)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(117, 14)
        Me.Label101.TabIndex = 47
        Me.Label101.Text = "Cart Name for Attribute"
        Me._txtAttrNames_7.Location = New System.Drawing.Point(270, 105)
        Me._txtAttrNames_7.Name = "_txtAttrNames_7"
        Me._txtAttrNames_7.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_7.TabIndex = 46
        Me._txtAttrNames_7.Tag = "txtAttrNames"
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(9, 104)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(230, 14)
        Me.Label74.TabIndex = 39
        Me.Label74.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_7.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_7.Name = "_txtSizeNames_7"
        Me._txtSizeNames_7.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_7.TabIndex = 38
        Me._txtSizeNames_7.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_7.Location = New System.Drawing.Point(365, 79)
        Me._txtSizeFieldNo_7.Name = "_txtSizeFieldNo_7"
        Me._txtSizeFieldNo_7.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_7.TabIndex = 37
        Me._txtSizeFieldNo_7.Tag = "txtSizeFieldNo"
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(354, 62)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(71, 14)
        Me.Label75.TabIndex = 36
        Me.Label75.Text = "Size is field #"
        Me._txtAttributeFieldNo_7.Location = New System.Drawing.Point(365, 35)
        Me._txtAttributeFieldNo_7.Name = "_txtAttributeFieldNo_7"
        Me._txtAttributeFieldNo_7.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_7.TabIndex = 35
        Me._txtAttributeFieldNo_7.Tag = "txtAttributeFieldNo"
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(337, 20)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(88, 14)
        Me.Label76.TabIndex = 34
        Me.Label76.Text = "Atribute is field #"
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(7, 152)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(299, 14)
        Me.Label77.TabIndex = 33
        Me.Label77.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_7.Location = New System.Drawing.Point(270, 170)
        Me._txtNameValSep_7.Name = "_txtNameValSep_7"
        Me._txtNameValSep_7.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_7.TabIndex = 32
        Me._txtNameValSep_7.Tag = "txtNameValSep"
        Me._chkPutInAttributeName_7.AutoSize = True
        Me._chkPutInAttributeName_7.Location = New System.Drawing.Point(6, 172)
        Me._chkPutInAttributeName_7.Name = "_chkPutInAttributeName_7"
        Me._chkPutInAttributeName_7.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_7.TabIndex = 31
        Me._chkPutInAttributeName_7.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_7.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_7.UseVisualStyleBackColor = True
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(134, 58)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(70, 14)
        Me.Label78.TabIndex = 30
        Me.Label78.Text = "Name / Value"
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(12, 58)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(70, 14)
        Me.Label79.TabIndex = 29
        Me.Label79.Text = "Options (set)"
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(88, 44)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(61, 14)
        Me.Label80.TabIndex = 28
        Me.Label80.Text = "Separators"
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(11, 20)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(103, 14)
        Me.Label81.TabIndex = 2
        Me.Label81.Text = "Remove Characters"
        Me._txtOptionRemoveChars_7.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_7.Name = "_txtOptionRemoveChars_7"
        Me._txtOptionRemoveChars_7.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_7.TabIndex = 0
        Me._txtOptionRemoveChars_7.Tag = "txtOptionRemoveChars"
        Me._txtRowDLM_7.AcceptsReturn = True
        Me._txtRowDLM_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_7.Location = New System.Drawing.Point(485, 383)
        Me._txtRowDLM_7.MaxLength = 0
        Me._txtRowDLM_7.Name = "_txtRowDLM_7"
        Me._txtRowDLM_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_7.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_7.TabIndex = 380
        Me._txtRowDLM_7.Tag = "txtRowDLM"
        Me._txtRowDLM_7.Text = "|"
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(482, 359)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(85, 25)
        Me.Label82.TabIndex = 381
        Me.Label82.Text = "Row Delimiter for File Imports"
        Me._Frame2_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_7.Controls.Add(_optDiscArePCLetQBCalcSubtotal_7)
        Me._Frame2_7.Controls.Add(_optDiscArePCButCalcAmt_7)
        Me._Frame2_7.Controls.Add(_optDiscArePCLetQBCalc_7)
        Me._Frame2_7.Controls.Add(_optDiscAreAmts_7)
        Me._Frame2_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_7.Location = New System.Drawing.Point(8, 6)
        Me._Frame2_7.Name = "_Frame2_7"
        Me._Frame2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_7.Size = New System.Drawing.Size(250, 121)
        Me._Frame2_7.TabIndex = 61
        Me._Frame2_7.TabStop = False
        Me._Frame2_7.Text = "Discounts"
        Me._optDiscAreAmts_7.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_7.Checked = True
        Me._optDiscAreAmts_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_7.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_7.Name = "_optDiscAreAmts_7"
        Me._optDiscAreAmts_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_7.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_7.TabIndex = 62
        Me._optDiscAreAmts_7.TabStop = True
        Me._optDiscAreAmts_7.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_7.Text = "Are Amounts not %"
        Me._optDiscAreAmts_7.UseVisualStyleBackColor = False
        Me._Frame1_7.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_7.Controls.Add(Label116)
        Me._Frame1_7.Controls.Add(Label117)
        Me._Frame1_7.Controls.Add(_txtCartPaymentItem_7)
        Me._Frame1_7.Controls.Add(_txtCartDiscountItem_7)
        Me._Frame1_7.Controls.Add(_txtCartTaxItem_7)
        Me._Frame1_7.Controls.Add(_txtCartShippingItem_7)
        Me._Frame1_7.Controls.Add(_lbl_30)
        Me._Frame1_7.Controls.Add(_lbl_29)
        Me._Frame1_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_7.Location = New System.Drawing.Point(677, 16)
        Me._Frame1_7.Name = "_Frame1_7"
        Me._Frame1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_7.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_7.TabIndex = 56
        Me._Frame1_7.TabStop = False
        Me._Frame1_7.Text = "Interface  Items "
        Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_30.Location = New System.Drawing.Point(8, 64)
        Me._lbl_30.Name = "_lbl_30"
        Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_30.Size = New System.Drawing.Size(97, 17)
        Me._lbl_30.TabIndex = 60
        Me._lbl_30.Text = "Tax Item"
        Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_29.Location = New System.Drawing.Point(8, 24)
        Me._lbl_29.Name = "_lbl_29"
        Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_29.Size = New System.Drawing.Size(105, 17)
        Me._lbl_29.TabIndex = 59
        Me._lbl_29.Text = "Shipping Item"
        Me._txtS_7.AcceptsReturn = True
        Me._txtS_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_7.Location = New System.Drawing.Point(434, 380)
        Me._txtS_7.MaxLength = 0
        Me._txtS_7.Name = "_txtS_7"
        Me._txtS_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_7.Size = New System.Drawing.Size(41, 20)
        Me._txtS_7.TabIndex = 55
        Me._txtS_7.Tag = "txtS"
        Me._txtS_7.Text = "{TAB}"
        Me._txtS_7.Visible = False
        Me._SSTab1_TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage8.Controls.Add(Me._fraBase_8)
        Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
        Me._SSTab1_TabPage8.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage8.TabIndex = 8
        Me._SSTab1_TabPage8.Text = "Tab 8"
        Me._fraBase_8.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_8.Controls.Add(Me._lstOptsStore_8)
        Me._fraBase_8.Controls.Add(Me.GroupBox17)
        Me._fraBase_8.Controls.Add(Me.Label84)
        Me._fraBase_8.Controls.Add(Me._txtStatusNotDone_8)
        Me._fraBase_8.Controls.Add(Me._txtStatusDone_8)
        Me._fraBase_8.Controls.Add(Me.GroupBox18)
        Me._fraBase_8.Controls.Add(Me.GroupBox19)
        Me._fraBase_8.Controls.Add(Me._txtRowDLM_8)
        Me._fraBase_8.Controls.Add(Me.Label93)
        Me._fraBase_8.Controls.Add(Me._Frame2_8)
        Me._fraBase_8.Controls.Add(Me._Frame1_8)
        Me._fraBase_8.Controls.Add(Me._txtS_8)
        Me._fraBase_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_8.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_8.Name = "_fraBase_8"
        Me._fraBase_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_8.Size = New System.Drawing.Size(827, 502)
        Me._fraBase_8.TabIndex = 66
        Me._fraBase_8.TabStop = False
        Me._lstOptsStore_8.CheckOnClick = True
        Me._lstOptsStore_8.FormattingEnabled = True
        Me._lstOptsStore_8.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "DON'T Flag Order if IGNORED", "Ignore Tax Difference warning msg", "Do NOT get COST (for some carts)", "Do SKU Query in Store First"})
        Me._lstOptsStore_8.Location = New System.Drawing.Point(264, 19)
        Me._lstOptsStore_8.Name = "_lstOptsStore_8"
        Me._lstOptsStore_8.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_8.TabIndex = 388
        Me._lstOptsStore_8.Tag = "lstOptsStore"
        Me.GroupBox17.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox17.Controls.Add(Me._txtStoreTimeDiff_8)
        Me.GroupBox17.Controls.Add(Me._chkStoreTimeIsGMT_8)
        Me.GroupBox17.Controls.Add(Me.Label83)
        Me.GroupBox17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox17.Location = New System.Drawing.Point(512, 266)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox17.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox17.TabIndex = 387
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Interface  Time is from Local Time"
        Me._chkStoreTimeIsGMT_8.AutoSize = True
        Me._chkStoreTimeIsGMT_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_8.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_8.Name = "_chkStoreTimeIsGMT_8"
        Me._chkStoreTimeIsGMT_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_8.Size = New System.Drawing.Size(133, 18)
        Me._chkStoreTimeIsGMT_8.TabIndex = 78
        Me._chkStoreTimeIsGMT_8.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_8.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_8.UseVisualStyleBackColor = False
        Me.Label84.BackColor = System.Drawing.SystemColors.Control
        Me.Label84.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label84.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label84.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label84.Location = New System.Drawing.Point(570, 355)
        Me.Label84.Name = "Label84"
        Me.Label84.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label84.Size = New System.Drawing.Size(235, 21)
        Me.Label84.TabIndex = 386
        Me.Label84.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_8.AcceptsReturn = True
        Me._txtStatusNotDone_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_8.Location = New System.Drawing.Point(740, 379)
        Me._txtStatusNotDone_8.MaxLength = 0
        Me._txtStatusNotDone_8.Name = "_txtStatusNotDone_8"
        Me._txtStatusNotDone_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_8.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_8.TabIndex = 385
        Me._txtStatusNotDone_8.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_8.Text = "New"
        Me._txtStatusDone_8.AcceptsReturn = True
        Me._txtStatusDone_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_8.Location = New System.Drawing.Point(573, 379)
        Me._txtStatusDone_8.MaxLength = 0
        Me._txtStatusDone_8.Name = "_txtStatusDone_8"
        Me._txtStatusDone_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_8.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_8.TabIndex = 384
        Me._txtStatusDone_8.Tag = "txtStatusDone"
        Me._txtStatusDone_8.Text = "LorveTor Imported To QBPOS"
        Me.GroupBox18.Controls.Add(Me.Label102)
        Me.GroupBox18.Controls.Add(Me._txtAttrNames_8)
        Me.GroupBox18.Controls.Add(Me.Label85)
        Me.GroupBox18.Controls.Add(Me._txtSizeNames_8)
        Me.GroupBox18.Controls.Add(Me._txtSizeFieldNo_8)
        Me.GroupBox18.Controls.Add(Me.Label86)
        Me.GroupBox18.Controls.Add(Me._txtAttributeFieldNo_8)
        Me.GroupBox18.Controls.Add(Me.Label87)
        Me.GroupBox18.Controls.Add(Me.Label88)
        Me.GroupBox18.Controls.Add(Me._txtNameValSep_8)
        Me.GroupBox18.Controls.Add(Me._chkPutInAttributeName_8)
        Me.GroupBox18.Controls.Add(Me.Label89)
        Me.GroupBox18.Controls.Add(Me.Label90)
        Me.GroupBox18.Controls.Add(Me.Label91)
        Me.GroupBox18.Controls.Add(Me._cboOptionNameSeparator_8)
        Me.GroupBox18.Controls.Add(Me.Label92)
        Me.GroupBox18.Controls.Add(Me._cboOptionsSeparator_8)
        Me.GroupBox18.Controls.Add(Me._txtOptionRemoveChars_8)
        Me.GroupBox18.Location = New System.Drawing.Point(8, 139)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(478, 210)
        Me.GroupBox18.TabIndex = 383
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Options/Attributes Handling"
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(268, 104)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(117, 14)
        Me.Label102.TabIndex = 47
        Me.Label102.Text = "Cart Name for Attribute"
        Me._txtAttrNames_8.Location = New System.Drawing.Point(270, 120)
        Me._txtAttrNames_8.Name = "_txtAttrNames_8"
        Me._txtAttrNames_8.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_8.TabIndex = 46
        Me._txtAttrNames_8.Tag = "txtAttrNames"
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(9, 104)
    End Sub
#End Region
End Class
