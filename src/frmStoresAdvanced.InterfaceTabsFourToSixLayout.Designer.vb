Partial Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
		Me._txtS_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtS_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtS_3.Location = New System.Drawing.Point(420, 356)
		Me._txtS_3.MaxLength = 0
		Me._txtS_3.Name = "_txtS_3"
		Me._txtS_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtS_3.Size = New System.Drawing.Size(41, 20)
		Me._txtS_3.TabIndex = 306
		Me._txtS_3.Tag = "txtS"
		Me._txtS_3.Text = "{TAB}"
		Me._txtS_3.Visible = False
		Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_3.Controls.Add(Label108)
		Me._Frame1_3.Controls.Add(Label109)
		Me._Frame1_3.Controls.Add(_txtCartPaymentItem_3)
		Me._Frame1_3.Controls.Add(_txtCartDiscountItem_3)
		Me._Frame1_3.Controls.Add(_txtCartShippingItem_3)
		Me._Frame1_3.Controls.Add(_txtCartTaxItem_3)
		Me._Frame1_3.Controls.Add(_lbl_73)
		Me._Frame1_3.Controls.Add(_lbl_72)
		Me._Frame1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_3.Location = New System.Drawing.Point(677, 5)
		Me._Frame1_3.Name = "_Frame1_3"
		Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_3.Size = New System.Drawing.Size(144, 223)
		Me._Frame1_3.TabIndex = 301
		Me._Frame1_3.TabStop = False
		Me._Frame1_3.Text = "Interface  Items "
		Me._lbl_73.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_73.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_73.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_73.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_73.Location = New System.Drawing.Point(8, 24)
		Me._lbl_73.Name = "_lbl_73"
		Me._lbl_73.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_73.Size = New System.Drawing.Size(105, 17)
		Me._lbl_73.TabIndex = 305
		Me._lbl_73.Text = "Shipping Item"
		Me._lbl_72.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_72.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_72.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_72.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_72.Location = New System.Drawing.Point(8, 64)
		Me._lbl_72.Name = "_lbl_72"
		Me._lbl_72.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_72.Size = New System.Drawing.Size(97, 17)
		Me._lbl_72.TabIndex = 304
		Me._lbl_72.Text = "Tax Item"
		Me._Frame2_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_3.Controls.Add(_optDiscAreAmts_3)
		Me._Frame2_3.Controls.Add(_optDiscArePCLetQBCalc_3)
		Me._Frame2_3.Controls.Add(_optDiscArePCButCalcAmt_3)
		Me._Frame2_3.Controls.Add(_optDiscArePCLetQBCalcSubtotal_3)
		Me._Frame2_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_3.Location = New System.Drawing.Point(8, 16)
		Me._Frame2_3.Name = "_Frame2_3"
		Me._Frame2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_3.Size = New System.Drawing.Size(250, 121)
		Me._Frame2_3.TabIndex = 296
		Me._Frame2_3.TabStop = False
		Me._Frame2_3.Text = "Discounts"
		Me._txtRowDLM_3.AcceptsReturn = True
		Me._txtRowDLM_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtRowDLM_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRowDLM_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRowDLM_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtRowDLM_3.Location = New System.Drawing.Point(476, 356)
		Me._txtRowDLM_3.MaxLength = 0
		Me._txtRowDLM_3.Name = "_txtRowDLM_3"
		Me._txtRowDLM_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRowDLM_3.Size = New System.Drawing.Size(65, 20)
		Me._txtRowDLM_3.TabIndex = 277
		Me._txtRowDLM_3.Tag = "txtRowDLM"
		Me._txtRowDLM_3.Text = "|"
		Me._lbl_74.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_74.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_74.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_74.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_74.Location = New System.Drawing.Point(476, 332)
		Me._lbl_74.Name = "_lbl_74"
		Me._lbl_74.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_74.Size = New System.Drawing.Size(73, 25)
		Me._lbl_74.TabIndex = 307
		Me._lbl_74.Text = "Row Delimiter for File Imports"
		Me._SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage4.Controls.Add(_fraBase_4)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(833, 564)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "Interface  5"
		Me._fraBase_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_4.Controls.Add(_pnlUploadMultiStore_4)
		Me._fraBase_4.Controls.Add(_lstOptsStore_4)
		Me._fraBase_4.Controls.Add(_fraStoreTime_4)
		Me._fraBase_4.Controls.Add(GroupBox5)
		Me._fraBase_4.Controls.Add(Label21)
		Me._fraBase_4.Controls.Add(_txtStatusNotDone_4)
		Me._fraBase_4.Controls.Add(_txtStatusDone_4)
		Me._fraBase_4.Controls.Add(_fraOT_4)
		Me._fraBase_4.Controls.Add(_txtS_4)
		Me._fraBase_4.Controls.Add(_Frame1_4)
		Me._fraBase_4.Controls.Add(_Frame2_4)
		Me._fraBase_4.Controls.Add(_txtRowDLM_4)
		Me._fraBase_4.Controls.Add(_lbl_84)
		Me._fraBase_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_4.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_4.Name = "_fraBase_4"
		Me._fraBase_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_4.Size = New System.Drawing.Size(827, 558)
		Me._fraBase_4.TabIndex = 308
		Me._fraBase_4.TabStop = False
		Me._pnlUploadMultiStore_4.AutoScroll = True
		Me._pnlUploadMultiStore_4.Controls.Add(_grpUploadMultiStore_4)
		Me._pnlUploadMultiStore_4.Location = New System.Drawing.Point(398, 384)
		Me._pnlUploadMultiStore_4.Name = "_pnlUploadMultiStore_4"
		Me._pnlUploadMultiStore_4.Size = New System.Drawing.Size(411, 146)
		Me._pnlUploadMultiStore_4.TabIndex = 415
		Me._pnlUploadMultiStore_4.Visible = False
		Me._grpUploadMultiStore_4.Controls.Add(_grpUploadMultiStore620_4)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclQOH_4)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclude4_4)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclude3_4)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclude2_4)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclude1_4)
		Me._grpUploadMultiStore_4.Controls.Add(Label122)
		Me._grpUploadMultiStore_4.Controls.Add(_chkUploadMultiStoreExclude0_4)
		Me._grpUploadMultiStore_4.Location = New System.Drawing.Point(5, 4)
		Me._grpUploadMultiStore_4.Name = "_grpUploadMultiStore_4"
		Me._grpUploadMultiStore_4.Size = New System.Drawing.Size(403, 139)
		Me._grpUploadMultiStore_4.TabIndex = 22
		Me._grpUploadMultiStore_4.TabStop = False
		Me._grpUploadMultiStore_4.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude7_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude14_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude19_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude9_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude13_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude8_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude18_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude12_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude6_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude17_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude11_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude5_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude16_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude10_4)
		Me._grpUploadMultiStore620_4.Controls.Add(_chkUploadMultiStoreExclude15_4)
		Me._grpUploadMultiStore620_4.Location = New System.Drawing.Point(6, 48)
		Me._grpUploadMultiStore620_4.Name = "_grpUploadMultiStore620_4"
		Me._grpUploadMultiStore620_4.Size = New System.Drawing.Size(391, 95)
		Me._grpUploadMultiStore620_4.TabIndex = 26
		Me._grpUploadMultiStore620_4.TabStop = False
		Me._grpUploadMultiStore620_4.Text = "Stores 6-20 - Diamond Edition or Better"
		Me._chkUploadMultiStoreExclude7_4.AutoSize = True
		Me._chkUploadMultiStoreExclude7_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude7_4.Location = New System.Drawing.Point(138, 19)
		Me._chkUploadMultiStoreExclude7_4.Name = "_chkUploadMultiStoreExclude7_4"
		Me._chkUploadMultiStoreExclude7_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude7_4.TabIndex = 26
		Me._chkUploadMultiStoreExclude7_4.Tag = "chkUploadMultiStoreExclude7"
		Me._chkUploadMultiStoreExclude7_4.Text = "Store 8"
		Me._chkUploadMultiStoreExclude7_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude14_4.AutoSize = True
		Me._chkUploadMultiStoreExclude14_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude14_4.Location = New System.Drawing.Point(280, 42)
		Me._chkUploadMultiStoreExclude14_4.Name = "_chkUploadMultiStoreExclude14_4"
		Me._chkUploadMultiStoreExclude14_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude14_4.TabIndex = 20
		Me._chkUploadMultiStoreExclude14_4.Tag = "chkUploadMultiStoreExclude14"
		Me._chkUploadMultiStoreExclude14_4.Text = "Store 15"
		Me._chkUploadMultiStoreExclude14_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude19_4.AutoSize = True
		Me._chkUploadMultiStoreExclude19_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude19_4.Location = New System.Drawing.Point(280, 63)
		Me._chkUploadMultiStoreExclude19_4.Name = "_chkUploadMultiStoreExclude19_4"
		Me._chkUploadMultiStoreExclude19_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude19_4.TabIndex = 25
		Me._chkUploadMultiStoreExclude19_4.Tag = "chkUploadMultiStoreExclude19"
		Me._chkUploadMultiStoreExclude19_4.Text = "Store 20"
		Me._chkUploadMultiStoreExclude19_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude9_4.AutoSize = True
		Me._chkUploadMultiStoreExclude9_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude9_4.Location = New System.Drawing.Point(279, 19)
		Me._chkUploadMultiStoreExclude9_4.Name = "_chkUploadMultiStoreExclude9_4"
		Me._chkUploadMultiStoreExclude9_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude9_4.TabIndex = 14
		Me._chkUploadMultiStoreExclude9_4.Tag = "chkUploadMultiStoreExclude9"
		Me._chkUploadMultiStoreExclude9_4.Text = "Store 10"
		Me._chkUploadMultiStoreExclude9_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude13_4.AutoSize = True
		Me._chkUploadMultiStoreExclude13_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude13_4.Location = New System.Drawing.Point(204, 42)
		Me._chkUploadMultiStoreExclude13_4.Name = "_chkUploadMultiStoreExclude13_4"
		Me._chkUploadMultiStoreExclude13_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude13_4.TabIndex = 19
		Me._chkUploadMultiStoreExclude13_4.Tag = "chkUploadMultiStoreExclude13"
		Me._chkUploadMultiStoreExclude13_4.Text = "Store 14"
		Me._chkUploadMultiStoreExclude13_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude8_4.AutoSize = True
		Me._chkUploadMultiStoreExclude8_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude8_4.Location = New System.Drawing.Point(204, 19)
		Me._chkUploadMultiStoreExclude8_4.Name = "_chkUploadMultiStoreExclude8_4"
		Me._chkUploadMultiStoreExclude8_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude8_4.TabIndex = 13
		Me._chkUploadMultiStoreExclude8_4.Tag = "chkUploadMultiStoreExclude8"
		Me._chkUploadMultiStoreExclude8_4.Text = "Store 9"
		Me._chkUploadMultiStoreExclude8_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude18_4.AutoSize = True
		Me._chkUploadMultiStoreExclude18_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude18_4.Location = New System.Drawing.Point(204, 63)
		Me._chkUploadMultiStoreExclude18_4.Name = "_chkUploadMultiStoreExclude18_4"
		Me._chkUploadMultiStoreExclude18_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude18_4.TabIndex = 24
		Me._chkUploadMultiStoreExclude18_4.Tag = "chkUploadMultiStoreExclude18"
		Me._chkUploadMultiStoreExclude18_4.Text = "Store 19"
		Me._chkUploadMultiStoreExclude18_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude12_4.AutoSize = True
		Me._chkUploadMultiStoreExclude12_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude12_4.Location = New System.Drawing.Point(138, 42)
		Me._chkUploadMultiStoreExclude12_4.Name = "_chkUploadMultiStoreExclude12_4"
		Me._chkUploadMultiStoreExclude12_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude12_4.TabIndex = 18
		Me._chkUploadMultiStoreExclude12_4.Tag = "chkUploadMultiStoreExclude12"
		Me._chkUploadMultiStoreExclude12_4.Text = "Store 13"
		Me._chkUploadMultiStoreExclude12_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude6_4.AutoSize = True
		Me._chkUploadMultiStoreExclude6_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude6_4.Location = New System.Drawing.Point(72, 19)
		Me._chkUploadMultiStoreExclude6_4.Name = "_chkUploadMultiStoreExclude6_4"
		Me._chkUploadMultiStoreExclude6_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude6_4.TabIndex = 11
		Me._chkUploadMultiStoreExclude6_4.Tag = "chkUploadMultiStoreExclude6"
		Me._chkUploadMultiStoreExclude6_4.Text = "Store 7"
		Me._chkUploadMultiStoreExclude6_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude17_4.AutoSize = True
		Me._chkUploadMultiStoreExclude17_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude17_4.Location = New System.Drawing.Point(138, 63)
		Me._chkUploadMultiStoreExclude17_4.Name = "_chkUploadMultiStoreExclude17_4"
		Me._chkUploadMultiStoreExclude17_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude17_4.TabIndex = 23
		Me._chkUploadMultiStoreExclude17_4.Tag = "chkUploadMultiStoreExclude17"
		Me._chkUploadMultiStoreExclude17_4.Text = "Store 18"
		Me._chkUploadMultiStoreExclude17_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude11_4.AutoSize = True
		Me._chkUploadMultiStoreExclude11_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude11_4.Location = New System.Drawing.Point(72, 40)
		Me._chkUploadMultiStoreExclude11_4.Name = "_chkUploadMultiStoreExclude11_4"
		Me._chkUploadMultiStoreExclude11_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude11_4.TabIndex = 17
		Me._chkUploadMultiStoreExclude11_4.Tag = "chkUploadMultiStoreExclude11"
		Me._chkUploadMultiStoreExclude11_4.Text = "Store 12"
		Me._chkUploadMultiStoreExclude11_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude5_4.AutoSize = True
		Me._chkUploadMultiStoreExclude5_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude5_4.Location = New System.Drawing.Point(6, 19)
		Me._chkUploadMultiStoreExclude5_4.Name = "_chkUploadMultiStoreExclude5_4"
		Me._chkUploadMultiStoreExclude5_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude5_4.TabIndex = 10
		Me._chkUploadMultiStoreExclude5_4.Tag = "chkUploadMultiStoreExclude5"
		Me._chkUploadMultiStoreExclude5_4.Text = "Store 6"
		Me._chkUploadMultiStoreExclude5_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude16_4.AutoSize = True
		Me._chkUploadMultiStoreExclude16_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude16_4.Location = New System.Drawing.Point(72, 63)
		Me._chkUploadMultiStoreExclude16_4.Name = "_chkUploadMultiStoreExclude16_4"
		Me._chkUploadMultiStoreExclude16_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude16_4.TabIndex = 22
		Me._chkUploadMultiStoreExclude16_4.Tag = "chkUploadMultiStoreExclude16"
		Me._chkUploadMultiStoreExclude16_4.Text = "Store 17"
		Me._chkUploadMultiStoreExclude16_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude10_4.AutoSize = True
		Me._chkUploadMultiStoreExclude10_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude10_4.Location = New System.Drawing.Point(6, 42)
		Me._chkUploadMultiStoreExclude10_4.Name = "_chkUploadMultiStoreExclude10_4"
		Me._chkUploadMultiStoreExclude10_4.Size = New System.Drawing.Size(66, 18)
		Me._chkUploadMultiStoreExclude10_4.TabIndex = 16
		Me._chkUploadMultiStoreExclude10_4.Tag = "chkUploadMultiStoreExclude10"
		Me._chkUploadMultiStoreExclude10_4.Text = "Store 11"
		Me._chkUploadMultiStoreExclude10_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude15_4.AutoSize = True
		Me._chkUploadMultiStoreExclude15_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude15_4.Location = New System.Drawing.Point(6, 63)
		Me._chkUploadMultiStoreExclude15_4.Name = "_chkUploadMultiStoreExclude15_4"
		Me._chkUploadMultiStoreExclude15_4.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude15_4.TabIndex = 21
		Me._chkUploadMultiStoreExclude15_4.Tag = "chkUploadMultiStoreExclude15"
		Me._chkUploadMultiStoreExclude15_4.Text = "Store 16"
		Me._chkUploadMultiStoreExclude15_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclQOH_4.AutoSize = True
		Me._chkUploadMultiStoreExclQOH_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclQOH_4.Location = New System.Drawing.Point(262, 8)
		Me._chkUploadMultiStoreExclQOH_4.Name = "_chkUploadMultiStoreExclQOH_4"
		Me._chkUploadMultiStoreExclQOH_4.Size = New System.Drawing.Size(104, 18)
		Me._chkUploadMultiStoreExclQOH_4.TabIndex = 15
		Me._chkUploadMultiStoreExclQOH_4.Tag = "chkUploadMultiStoreExclQOH"
		Me._chkUploadMultiStoreExclQOH_4.Text = "By Qty On Hand"
		Me._chkUploadMultiStoreExclQOH_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude4_4.AutoSize = True
		Me._chkUploadMultiStoreExclude4_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude4_4.Location = New System.Drawing.Point(284, 32)
		Me._chkUploadMultiStoreExclude4_4.Name = "_chkUploadMultiStoreExclude4_4"
		Me._chkUploadMultiStoreExclude4_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude4_4.TabIndex = 9
		Me._chkUploadMultiStoreExclude4_4.Tag = "chkUploadMultiStoreExclude4"
		Me._chkUploadMultiStoreExclude4_4.Text = "Store 5"
		Me._chkUploadMultiStoreExclude4_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude3_4.AutoSize = True
		Me._chkUploadMultiStoreExclude3_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude3_4.Location = New System.Drawing.Point(209, 32)
		Me._chkUploadMultiStoreExclude3_4.Name = "_chkUploadMultiStoreExclude3_4"
		Me._chkUploadMultiStoreExclude3_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude3_4.TabIndex = 8
		Me._chkUploadMultiStoreExclude3_4.Tag = "chkUploadMultiStoreExclude3"
		Me._chkUploadMultiStoreExclude3_4.Text = "Store 4"
		Me._chkUploadMultiStoreExclude3_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude2_4.AutoSize = True
		Me._chkUploadMultiStoreExclude2_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude2_4.Location = New System.Drawing.Point(143, 32)
		Me._chkUploadMultiStoreExclude2_4.Name = "_chkUploadMultiStoreExclude2_4"
		Me._chkUploadMultiStoreExclude2_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude2_4.TabIndex = 7
		Me._chkUploadMultiStoreExclude2_4.Tag = "chkUploadMultiStoreExclude2"
		Me._chkUploadMultiStoreExclude2_4.Text = "Store 3"
		Me._chkUploadMultiStoreExclude2_4.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude1_4.AutoSize = True
		Me._chkUploadMultiStoreExclude1_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude1_4.Location = New System.Drawing.Point(77, 32)
		Me._chkUploadMultiStoreExclude1_4.Name = "_chkUploadMultiStoreExclude1_4"
		Me._chkUploadMultiStoreExclude1_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude1_4.TabIndex = 6
		Me._chkUploadMultiStoreExclude1_4.Tag = "chkUploadMultiStoreExclude1"
		Me._chkUploadMultiStoreExclude1_4.Text = "Store 2"
		Me._chkUploadMultiStoreExclude1_4.UseVisualStyleBackColor = False
		Me.Label122.AutoSize = True
		Me.Label122.Location = New System.Drawing.Point(4, 16)
		Me.Label122.Name = "Label122"
		Me.Label122.Size = New System.Drawing.Size(217, 14)
		Me.Label122.TabIndex = 5
		Me.Label122.Text = "Exclude Inventory Quantity for these stores"
		Me._chkUploadMultiStoreExclude0_4.AutoSize = True
		Me._chkUploadMultiStoreExclude0_4.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude0_4.Location = New System.Drawing.Point(11, 32)
		Me._chkUploadMultiStoreExclude0_4.Name = "_chkUploadMultiStoreExclude0_4"
		Me._chkUploadMultiStoreExclude0_4.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude0_4.TabIndex = 4
		Me._chkUploadMultiStoreExclude0_4.Tag = "_chkUploadMultiStoreExclude0"
		Me._chkUploadMultiStoreExclude0_4.Text = "Store 1"
		Me._chkUploadMultiStoreExclude0_4.UseVisualStyleBackColor = False
		Me._lstOptsStore_4.CheckOnClick = True
		Me._lstOptsStore_4.FormattingEnabled = True
		Me._lstOptsStore_4.Items.AddRange(New Object(){"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
		Me._lstOptsStore_4.Location = New System.Drawing.Point(262, 19)
		Me._lstOptsStore_4.Name = "_lstOptsStore_4"
		Me._lstOptsStore_4.Size = New System.Drawing.Size(392, 109)
		Me._lstOptsStore_4.TabIndex = 414
		Me._lstOptsStore_4.Tag = "lstOptsStore"
		Me._fraStoreTime_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraStoreTime_4.Controls.Add(_chkStoreTimeIsGMT_4)
		Me._fraStoreTime_4.Controls.Add(_txtStoreTimeDiff_4)
		Me._fraStoreTime_4.Controls.Add(Label50)
		Me._fraStoreTime_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraStoreTime_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraStoreTime_4.Location = New System.Drawing.Point(506, 256)
		Me._fraStoreTime_4.Name = "_fraStoreTime_4"
		Me._fraStoreTime_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraStoreTime_4.Size = New System.Drawing.Size(225, 73)
		Me._fraStoreTime_4.TabIndex = 413
		Me._fraStoreTime_4.TabStop = False
		Me._fraStoreTime_4.Text = "Interface  Time is from Local Time"
		Me._chkStoreTimeIsGMT_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreTimeIsGMT_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreTimeIsGMT_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreTimeIsGMT_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreTimeIsGMT_4.Location = New System.Drawing.Point(8, 40)
		Me._chkStoreTimeIsGMT_4.Name = "_chkStoreTimeIsGMT_4"
		Me._chkStoreTimeIsGMT_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreTimeIsGMT_4.Size = New System.Drawing.Size(113, 17)
		Me._chkStoreTimeIsGMT_4.TabIndex = 49
		Me._chkStoreTimeIsGMT_4.Tag = "chkStoreTimeIsGMT"
		Me._chkStoreTimeIsGMT_4.Text = "Interface  Time is GMT"
		Me._chkStoreTimeIsGMT_4.UseVisualStyleBackColor = False
		Me.GroupBox5.Controls.Add(Me.Label98)
		Me.GroupBox5.Controls.Add(Me._txtAttrNames_4)
		Me.GroupBox5.Controls.Add(Me.Label42)
		Me.GroupBox5.Controls.Add(Me._txtSizeNames_4)
		Me.GroupBox5.Controls.Add(Me._txtSizeFieldNo_4)
		Me.GroupBox5.Controls.Add(Me.Label43)
		Me.GroupBox5.Controls.Add(Me._txtAttributeFieldNo_4)
		Me.GroupBox5.Controls.Add(Me.Label44)
		Me.GroupBox5.Controls.Add(Me.Label45)
		Me.GroupBox5.Controls.Add(Me._txtNameValSep_4)
		Me.GroupBox5.Controls.Add(Me.CheckBox4)
		Me.GroupBox5.Controls.Add(Me.Label46)
		Me.GroupBox5.Controls.Add(Me.Label47)
		Me.GroupBox5.Controls.Add(Me.Label48)
		Me.GroupBox5.Controls.Add(Me._cboOptionNameSeparator_4)
		Me.GroupBox5.Controls.Add(Me.Label49)
		Me.GroupBox5.Controls.Add(Me._cboOptionsSeparator_4)
		Me.GroupBox5.Controls.Add(Me._txtOptionRemoveChars_4)
		Me.GroupBox5.Location = New System.Drawing.Point(6, 142)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.Size = New System.Drawing.Size(494, 186)
		Me.GroupBox5.TabIndex = 412
		Me.GroupBox5.TabStop = False
		Me.GroupBox5.Text = "Options/Attributes Handling"
		Me.Label98.AutoSize = True
		Me.Label98.Location = New System.Drawing.Point(291, 104)
		Me.Label98.Name = "Label98"
		Me.Label98.Size = New System.Drawing.Size(117, 14)
		Me.Label98.TabIndex = 47
		Me.Label98.Text = "Cart Name for Attribute"
		Me._txtAttrNames_4.Location = New System.Drawing.Point(293, 120)
		Me._txtAttrNames_4.Name = "_txtAttrNames_4"
		Me._txtAttrNames_4.Size = New System.Drawing.Size(155, 20)
		Me._txtAttrNames_4.TabIndex = 46
		Me._txtAttrNames_4.Tag = "txtAttrNames"
		Me.Label42.AutoSize = True
		Me.Label42.Location = New System.Drawing.Point(9, 104)
		Me.Label42.Name = "Label42"
		Me.Label42.Size = New System.Drawing.Size(230, 14)
		Me.Label42.TabIndex = 43
		Me.Label42.Text = "Cart Name for Size (separated by semicolon ;)"
		Me._txtSizeNames_4.Location = New System.Drawing.Point(11, 120)
		Me._txtSizeNames_4.Name = "_txtSizeNames_4"
		Me._txtSizeNames_4.Size = New System.Drawing.Size(228, 20)
		Me._txtSizeNames_4.TabIndex = 42
		Me._txtSizeNames_4.Tag = "txtSizeNames"
		Me._txtSizeFieldNo_4.Location = New System.Drawing.Point(392, 88)
		Me._txtSizeFieldNo_4.Name = "_txtSizeFieldNo_4"
		Me._txtSizeFieldNo_4.Size = New System.Drawing.Size(38, 20)
		Me._txtSizeFieldNo_4.TabIndex = 41
		Me._txtSizeFieldNo_4.Tag = "txtSizeFieldNo"
		Me.Label43.AutoSize = True
		Me.Label43.Location = New System.Drawing.Point(375, 71)
		Me.Label43.Name = "Label43"
		Me.Label43.Size = New System.Drawing.Size(71, 14)
		Me.Label43.TabIndex = 40
		Me.Label43.Text = "Size is field #"
		Me._txtAttributeFieldNo_4.Location = New System.Drawing.Point(392, 37)
		Me._txtAttributeFieldNo_4.Name = "_txtAttributeFieldNo_4"
		Me._txtAttributeFieldNo_4.Size = New System.Drawing.Size(38, 20)
		Me._txtAttributeFieldNo_4.TabIndex = 39
		Me._txtAttributeFieldNo_4.Tag = "txtAttributeFieldNo"
		Me.Label44.AutoSize = True
		Me.Label44.Location = New System.Drawing.Point(360, 19)
		Me.Label44.Name = "Label44"
		Me.Label44.Size = New System.Drawing.Size(88, 14)
		Me.Label44.TabIndex = 38
		Me.Label44.Text = "Atribute is field #"
		Me.Label45.AutoSize = True
		Me.Label45.Location = New System.Drawing.Point(9, 143)
		Me.Label45.Name = "Label45"
		Me.Label45.Size = New System.Drawing.Size(299, 14)
		Me.Label45.TabIndex = 34
		Me.Label45.Text = "----------------------  During Download ----------------------------"
		Me._txtNameValSep_4.Location = New System.Drawing.Point(275, 160)
		Me._txtNameValSep_4.Name = "_txtNameValSep_4"
		Me._txtNameValSep_4.Size = New System.Drawing.Size(38, 20)
		Me._txtNameValSep_4.TabIndex = 32
		Me._txtNameValSep_4.Tag = "txtNameValSep"
		Me.CheckBox4.AutoSize = True
		Me.CheckBox4.Location = New System.Drawing.Point(11, 162)
		Me.CheckBox4.Name = "CheckBox4"
		Me.CheckBox4.Size = New System.Drawing.Size(257, 18)
		Me.CheckBox4.TabIndex = 31
		Me.CheckBox4.Tag = "chkPutInAttributeName"
		Me.CheckBox4.Text = "Put In Attribute Name - Separate from value with"
		Me.CheckBox4.UseVisualStyleBackColor = True
		Me.Label46.AutoSize = True
		Me.Label46.Location = New System.Drawing.Point(134, 58)
		Me.Label46.Name = "Label46"
		Me.Label46.Size = New System.Drawing.Size(70, 14)
		Me.Label46.TabIndex = 30
		Me.Label46.Text = "Name / Value"
		Me.Label47.AutoSize = True
		Me.Label47.Location = New System.Drawing.Point(12, 58)
		Me.Label47.Name = "Label47"
		Me.Label47.Size = New System.Drawing.Size(70, 14)
		Me.Label47.TabIndex = 29
		Me.Label47.Text = "Options (set)"
		Me.Label48.AutoSize = True
		Me.Label48.Location = New System.Drawing.Point(88, 44)
		Me.Label48.Name = "Label48"
		Me.Label48.Size = New System.Drawing.Size(61, 14)
		Me.Label48.TabIndex = 28
		Me.Label48.Text = "Separators"
		Me._cboOptionNameSeparator_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOptionNameSeparator_4.FormattingEnabled = True
		Me._cboOptionNameSeparator_4.Items.AddRange(New Object(){"", "{LF}", "{CR}", "{NL}", "{TAB}"})
		Me._cboOptionNameSeparator_4.Location = New System.Drawing.Point(137, 75)
		Me._cboOptionNameSeparator_4.Name = "_cboOptionNameSeparator_4"
		Me._cboOptionNameSeparator_4.Size = New System.Drawing.Size(79, 27)
		Me._cboOptionNameSeparator_4.TabIndex = 3
		Me._cboOptionNameSeparator_4.Tag = "cboOptionNameSeparator \ Option names, values are specified by this"
		Me.Label49.AutoSize = True
		Me.Label49.Location = New System.Drawing.Point(11, 20)
		Me.Label49.Name = "Label49"
		Me.Label49.Size = New System.Drawing.Size(103, 14)
		Me.Label49.TabIndex = 2
		Me.Label49.Text = "Remove Characters"
		Me._cboOptionsSeparator_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboOptionsSeparator_4.FormattingEnabled = True
		Me._cboOptionsSeparator_4.Items.AddRange(New Object(){"", "{LF}", "{CR}", "{NL}", "{TAB}"})
		Me._cboOptionsSeparator_4.Location = New System.Drawing.Point(15, 75)
		Me._cboOptionsSeparator_4.Name = "_cboOptionsSeparator_4"
		Me._cboOptionsSeparator_4.Size = New System.Drawing.Size(75, 27)
		Me._cboOptionsSeparator_4.TabIndex = 1
		Me._cboOptionsSeparator_4.Tag = "cboOptionsSeparator \ Options are specified by this"
		Me._txtOptionRemoveChars_4.Location = New System.Drawing.Point(120, 19)
		Me._txtOptionRemoveChars_4.Name = "_txtOptionRemoveChars_4"
		Me._txtOptionRemoveChars_4.Size = New System.Drawing.Size(112, 20)
		Me._txtOptionRemoveChars_4.TabIndex = 0
		Me._txtOptionRemoveChars_4.Tag = "txtOptionRemoveChars"
		Me.Label21.BackColor = System.Drawing.SystemColors.Control
		Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label21.Location = New System.Drawing.Point(562, 330)
		Me.Label21.Name = "Label21"
		Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label21.Size = New System.Drawing.Size(235, 21)
		Me.Label21.TabIndex = 411
		Me.Label21.Text = "Statuses Done                                   Not Done"
		Me._txtStatusNotDone_4.AcceptsReturn = True
		Me._txtStatusNotDone_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtStatusNotDone_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStatusNotDone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStatusNotDone_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStatusNotDone_4.Location = New System.Drawing.Point(732, 354)
		Me._txtStatusNotDone_4.MaxLength = 0
		Me._txtStatusNotDone_4.Name = "_txtStatusNotDone_4"
		Me._txtStatusNotDone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStatusNotDone_4.Size = New System.Drawing.Size(65, 20)
		Me._txtStatusNotDone_4.TabIndex = 410
		Me._txtStatusNotDone_4.Tag = "txtStatusNotDone"
		Me._txtStatusNotDone_4.Text = "New"
		Me._txtStatusDone_4.AcceptsReturn = True
		Me._txtStatusDone_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtStatusDone_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStatusDone_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStatusDone_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStatusDone_4.Location = New System.Drawing.Point(565, 354)
		Me._txtStatusDone_4.MaxLength = 0
		Me._txtStatusDone_4.Name = "_txtStatusDone_4"
		Me._txtStatusDone_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStatusDone_4.Size = New System.Drawing.Size(146, 20)
		Me._txtStatusDone_4.TabIndex = 409
		Me._txtStatusDone_4.Tag = "txtStatusDone"
		Me._txtStatusDone_4.Text = "LorveTor Imported To QBPOS"
		Me._txtS_4.AcceptsReturn = True
		Me._txtS_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtS_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtS_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtS_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtS_4.Location = New System.Drawing.Point(418, 358)
		Me._txtS_4.MaxLength = 0
		Me._txtS_4.Name = "_txtS_4"
		Me._txtS_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtS_4.Size = New System.Drawing.Size(41, 20)
		Me._txtS_4.TabIndex = 338
		Me._txtS_4.Tag = "txtS"
		Me._txtS_4.Text = "{TAB}"
		Me._txtS_4.Visible = False
		Me._Frame1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_4.Controls.Add(Label110)
		Me._Frame1_4.Controls.Add(Label111)
		Me._Frame1_4.Controls.Add(_txtCartPaymentItem_4)
		Me._Frame1_4.Controls.Add(_txtCartDiscountItem_4)
		Me._Frame1_4.Controls.Add(_txtCartShippingItem_4)
		Me._Frame1_4.Controls.Add(_txtCartTaxItem_4)
		Me._Frame1_4.Controls.Add(_lbl_83)
		Me._Frame1_4.Controls.Add(_lbl_82)
		Me._Frame1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_4.Location = New System.Drawing.Point(677, 16)
		Me._Frame1_4.Name = "_Frame1_4"
		Me._Frame1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_4.Size = New System.Drawing.Size(144, 223)
		Me._Frame1_4.TabIndex = 333
		Me._Frame1_4.TabStop = False
		Me._Frame1_4.Text = "Interface  Items "
		Me._lbl_83.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_83.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_83.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_83.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_83.Location = New System.Drawing.Point(8, 24)
		Me._lbl_83.Name = "_lbl_83"
		Me._lbl_83.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_83.Size = New System.Drawing.Size(105, 17)
		Me._lbl_83.TabIndex = 337
		Me._lbl_83.Text = "Shipping Item"
		Me._lbl_82.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_82.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_82.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_82.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_82.Location = New System.Drawing.Point(8, 64)
		Me._lbl_82.Name = "_lbl_82"
		Me._lbl_82.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_82.Size = New System.Drawing.Size(97, 17)
		Me._lbl_82.TabIndex = 336
		Me._lbl_82.Text = "Tax Item"
		Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_4.Controls.Add(_optDiscAreAmts_4)
		Me._Frame2_4.Controls.Add(_optDiscArePCLetQBCalc_4)
		Me._Frame2_4.Controls.Add(_optDiscArePCButCalcAmt_4)
		Me._Frame2_4.Controls.Add(_optDiscArePCLetQBCalcSubtotal_4)
		Me._Frame2_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_4.Location = New System.Drawing.Point(8, 16)
		Me._Frame2_4.Name = "_Frame2_4"
		Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_4.Size = New System.Drawing.Size(250, 121)
		Me._Frame2_4.TabIndex = 328
		Me._Frame2_4.TabStop = False
		Me._Frame2_4.Text = "Discounts"
		Me._txtRowDLM_4.AcceptsReturn = True
		Me._txtRowDLM_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtRowDLM_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtRowDLM_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtRowDLM_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtRowDLM_4.Location = New System.Drawing.Point(474, 358)
		Me._txtRowDLM_4.MaxLength = 0
		Me._txtRowDLM_4.Name = "_txtRowDLM_4"
		Me._txtRowDLM_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtRowDLM_4.Size = New System.Drawing.Size(65, 20)
		Me._txtRowDLM_4.TabIndex = 309
		Me._txtRowDLM_4.Tag = "txtRowDLM"
		Me._txtRowDLM_4.Text = "|"
		Me._lbl_84.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_84.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_84.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_84.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_84.Location = New System.Drawing.Point(474, 334)
		Me._lbl_84.Name = "_lbl_84"
		Me._lbl_84.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_84.Size = New System.Drawing.Size(73, 25)
		Me._lbl_84.TabIndex = 339
		Me._lbl_84.Text = "Row Delimiter for File Imports"
		Me._SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage5.Controls.Add(_fraBase_5)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(833, 564)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Interface  6"
		Me._fraBase_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_5.Controls.Add(_pnlUploadMultiStore_5)
		Me._fraBase_5.Controls.Add(Label60)
		Me._fraBase_5.Controls.Add(_txtStatusNotDone_5)
		Me._fraBase_5.Controls.Add(_txtStatusDone_5)
		Me._fraBase_5.Controls.Add(GroupBox6)
		Me._fraBase_5.Controls.Add(GroupBox4)
		Me._fraBase_5.Controls.Add(_lstOptsStore_5)
		Me._fraBase_5.Controls.Add(_fraOT_5)
		Me._fraBase_5.Controls.Add(_txtS_5)
		Me._fraBase_5.Controls.Add(_Frame1_5)
		Me._fraBase_5.Controls.Add(_Frame2_5)
		Me._fraBase_5.Controls.Add(_txtRowDLM_5)
		Me._fraBase_5.Controls.Add(_lbl_95)
		Me._fraBase_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_5.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_5.Name = "_fraBase_5"
		Me._fraBase_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_5.Size = New System.Drawing.Size(827, 549)
		Me._fraBase_5.TabIndex = 340
		Me._fraBase_5.TabStop = False
		Me._pnlUploadMultiStore_5.AutoScroll = True
		Me._pnlUploadMultiStore_5.Controls.Add(_grpUploadMultiStore_5)
		Me._pnlUploadMultiStore_5.Location = New System.Drawing.Point(397, 400)
		Me._pnlUploadMultiStore_5.Name = "_pnlUploadMultiStore_5"
		Me._pnlUploadMultiStore_5.Size = New System.Drawing.Size(411, 146)
		Me._pnlUploadMultiStore_5.TabIndex = 424
		Me._pnlUploadMultiStore_5.Visible = False
		Me._grpUploadMultiStore_5.Controls.Add(_grpUploadMultiStore620_5)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclQOH_5)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclude4_5)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclude3_5)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclude2_5)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclude1_5)
		Me._grpUploadMultiStore_5.Controls.Add(Label123)
		Me._grpUploadMultiStore_5.Controls.Add(_chkUploadMultiStoreExclude0_5)
		Me._grpUploadMultiStore_5.Location = New System.Drawing.Point(5, 4)
		Me._grpUploadMultiStore_5.Name = "_grpUploadMultiStore_5"
		Me._grpUploadMultiStore_5.Size = New System.Drawing.Size(403, 139)
		Me._grpUploadMultiStore_5.TabIndex = 22
		Me._grpUploadMultiStore_5.TabStop = False
		Me._grpUploadMultiStore_5.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude7_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude14_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude19_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude9_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude13_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude8_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude18_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude12_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude6_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude17_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude11_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude5_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude16_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude10_5)
		Me._grpUploadMultiStore620_5.Controls.Add(_chkUploadMultiStoreExclude15_5)
		Me._grpUploadMultiStore620_5.Location = New System.Drawing.Point(6, 48)
		Me._grpUploadMultiStore620_5.Name = "_grpUploadMultiStore620_5"
		Me._grpUploadMultiStore620_5.Size = New System.Drawing.Size(391, 95)
		Me._grpUploadMultiStore620_5.TabIndex = 26
		Me._grpUploadMultiStore620_5.TabStop = False
		Me._grpUploadMultiStore620_5.Text = "Stores 6-20 - Diamond Edition or Better"
		Me._chkUploadMultiStoreExclude7_5.AutoSize = True
		Me._chkUploadMultiStoreExclude7_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude7_5.Location = New System.Drawing.Point(138, 19)
		Me._chkUploadMultiStoreExclude7_5.Name = "_chkUploadMultiStoreExclude7_5"
		Me._chkUploadMultiStoreExclude7_5.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude7_5.TabIndex = 26
		Me._chkUploadMultiStoreExclude7_5.Tag = "chkUploadMultiStoreExclude7"
		Me._chkUploadMultiStoreExclude7_5.Text = "Store 8"
		Me._chkUploadMultiStoreExclude7_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude14_5.AutoSize = True
		Me._chkUploadMultiStoreExclude14_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude14_5.Location = New System.Drawing.Point(280, 42)
		Me._chkUploadMultiStoreExclude14_5.Name = "_chkUploadMultiStoreExclude14_5"
		Me._chkUploadMultiStoreExclude14_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude14_5.TabIndex = 20
		Me._chkUploadMultiStoreExclude14_5.Tag = "chkUploadMultiStoreExclude14"
		Me._chkUploadMultiStoreExclude14_5.Text = "Store 15"
		Me._chkUploadMultiStoreExclude14_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude19_5.AutoSize = True
		Me._chkUploadMultiStoreExclude19_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude19_5.Location = New System.Drawing.Point(280, 63)
		Me._chkUploadMultiStoreExclude19_5.Name = "_chkUploadMultiStoreExclude19_5"
		Me._chkUploadMultiStoreExclude19_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude19_5.TabIndex = 25
		Me._chkUploadMultiStoreExclude19_5.Tag = "chkUploadMultiStoreExclude19"
		Me._chkUploadMultiStoreExclude19_5.Text = "Store 20"
		Me._chkUploadMultiStoreExclude19_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude9_5.AutoSize = True
		Me._chkUploadMultiStoreExclude9_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude9_5.Location = New System.Drawing.Point(279, 19)
		Me._chkUploadMultiStoreExclude9_5.Name = "_chkUploadMultiStoreExclude9_5"
		Me._chkUploadMultiStoreExclude9_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude9_5.TabIndex = 14
		Me._chkUploadMultiStoreExclude9_5.Tag = "chkUploadMultiStoreExclude9"
		Me._chkUploadMultiStoreExclude9_5.Text = "Store 10"
		Me._chkUploadMultiStoreExclude9_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude13_5.AutoSize = True
		Me._chkUploadMultiStoreExclude13_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude13_5.Location = New System.Drawing.Point(204, 42)
		Me._chkUploadMultiStoreExclude13_5.Name = "_chkUploadMultiStoreExclude13_5"
		Me._chkUploadMultiStoreExclude13_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude13_5.TabIndex = 19
		Me._chkUploadMultiStoreExclude13_5.Tag = "chkUploadMultiStoreExclude13"
		Me._chkUploadMultiStoreExclude13_5.Text = "Store 14"
		Me._chkUploadMultiStoreExclude13_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude8_5.AutoSize = True
		Me._chkUploadMultiStoreExclude8_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude8_5.Location = New System.Drawing.Point(204, 19)
		Me._chkUploadMultiStoreExclude8_5.Name = "_chkUploadMultiStoreExclude8_5"
		Me._chkUploadMultiStoreExclude8_5.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude8_5.TabIndex = 13
		Me._chkUploadMultiStoreExclude8_5.Tag = "chkUploadMultiStoreExclude8"
		Me._chkUploadMultiStoreExclude8_5.Text = "Store 9"
		Me._chkUploadMultiStoreExclude8_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude18_5.AutoSize = True
		Me._chkUploadMultiStoreExclude18_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude18_5.Location = New System.Drawing.Point(204, 63)
		Me._chkUploadMultiStoreExclude18_5.Name = "_chkUploadMultiStoreExclude18_5"
		Me._chkUploadMultiStoreExclude18_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude18_5.TabIndex = 24
		Me._chkUploadMultiStoreExclude18_5.Tag = "chkUploadMultiStoreExclude18"
		Me._chkUploadMultiStoreExclude18_5.Text = "Store 19"
		Me._chkUploadMultiStoreExclude18_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude12_5.AutoSize = True
		Me._chkUploadMultiStoreExclude12_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude12_5.Location = New System.Drawing.Point(138, 42)
		Me._chkUploadMultiStoreExclude12_5.Name = "_chkUploadMultiStoreExclude12_5"
		Me._chkUploadMultiStoreExclude12_5.Size = New System.Drawing.Size(67, 18)
		Me._chkUploadMultiStoreExclude12_5.TabIndex = 18
		Me._chkUploadMultiStoreExclude12_5.Tag = "chkUploadMultiStoreExclude12"
		Me._chkUploadMultiStoreExclude12_5.Text = "Store 13"
		Me._chkUploadMultiStoreExclude12_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude6_5.AutoSize = True
		Me._chkUploadMultiStoreExclude6_5.BackColor = System.Drawing.Color.Transparent
		Me._chkUploadMultiStoreExclude6_5.Location = New System.Drawing.Point(72, 19)
		Me._chkUploadMultiStoreExclude6_5.Name = "_chkUploadMultiStoreExclude6_5"
		Me._chkUploadMultiStoreExclude6_5.Size = New System.Drawing.Size(61, 18)
		Me._chkUploadMultiStoreExclude6_5.TabIndex = 11
		Me._chkUploadMultiStoreExclude6_5.Tag = "chkUploadMultiStoreExclude6"
		Me._chkUploadMultiStoreExclude6_5.Text = "Store 7"
		Me._chkUploadMultiStoreExclude6_5.UseVisualStyleBackColor = False
		Me._chkUploadMultiStoreExclude17_5.AutoSize = True
	End Sub
#End Region
End Class
