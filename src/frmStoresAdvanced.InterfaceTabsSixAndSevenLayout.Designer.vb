Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        Me._chkUploadMultiStoreExclude17_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_5.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_5.Name = "_chkUploadMultiStoreExclude17_5"
        Me._chkUploadMultiStoreExclude17_5.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_5.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_5.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_5.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude11_5.AutoSize = True
        Me._chkUploadMultiStoreExclude11_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_5.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_5.Name = "_chkUploadMultiStoreExclude11_5"
        Me._chkUploadMultiStoreExclude11_5.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_5.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_5.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_5.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude5_5.AutoSize = True
        Me._chkUploadMultiStoreExclude5_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_5.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_5.Name = "_chkUploadMultiStoreExclude5_5"
        Me._chkUploadMultiStoreExclude5_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_5.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_5.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_5.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude16_5.AutoSize = True
        Me._chkUploadMultiStoreExclude16_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_5.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_5.Name = "_chkUploadMultiStoreExclude16_5"
        Me._chkUploadMultiStoreExclude16_5.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_5.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_5.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_5.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude10_5.AutoSize = True
        Me._chkUploadMultiStoreExclude10_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_5.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_5.Name = "_chkUploadMultiStoreExclude10_5"
        Me._chkUploadMultiStoreExclude10_5.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_5.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_5.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_5.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude15_5.AutoSize = True
        Me._chkUploadMultiStoreExclude15_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_5.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_5.Name = "_chkUploadMultiStoreExclude15_5"
        Me._chkUploadMultiStoreExclude15_5.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_5.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_5.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_5.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclQOH_5.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_5.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_5.Name = "_chkUploadMultiStoreExclQOH_5"
        Me._chkUploadMultiStoreExclQOH_5.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_5.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_5.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_5.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude4_5.AutoSize = True
        Me._chkUploadMultiStoreExclude4_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_5.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_5.Name = "_chkUploadMultiStoreExclude4_5"
        Me._chkUploadMultiStoreExclude4_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_5.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_5.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_5.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude3_5.AutoSize = True
        Me._chkUploadMultiStoreExclude3_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_5.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_5.Name = "_chkUploadMultiStoreExclude3_5"
        Me._chkUploadMultiStoreExclude3_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_5.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_5.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_5.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude2_5.AutoSize = True
        Me._chkUploadMultiStoreExclude2_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_5.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_5.Name = "_chkUploadMultiStoreExclude2_5"
        Me._chkUploadMultiStoreExclude2_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_5.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_5.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_5.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_5.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude1_5.AutoSize = True
        Me._chkUploadMultiStoreExclude1_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_5.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_5.Name = "_chkUploadMultiStoreExclude1_5"
        Me._chkUploadMultiStoreExclude1_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_5.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_5.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_5.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_5.UseVisualStyleBackColor = False
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(4, 16)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(217, 14)
        Me.Label123.TabIndex = 5
        Me.Label123.Text = "Exclude Inventory Quantity for these stores"
        Me._chkUploadMultiStoreExclude0_5.AutoSize = True
        Me._chkUploadMultiStoreExclude0_5.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_5.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_5.Name = "_chkUploadMultiStoreExclude0_5"
        Me._chkUploadMultiStoreExclude0_5.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_5.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_5.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_5.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_5.UseVisualStyleBackColor = False
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(568, 360)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(235, 21)
        Me.Label60.TabIndex = 423
        Me.Label60.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_5.AcceptsReturn = True
        Me._txtStatusNotDone_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_5.Location = New System.Drawing.Point(741, 380)
        Me._txtStatusNotDone_5.MaxLength = 0
        Me._txtStatusNotDone_5.Name = "_txtStatusNotDone_5"
        Me._txtStatusNotDone_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_5.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_5.TabIndex = 422
        Me._txtStatusNotDone_5.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_5.Text = "New"
        Me._txtStatusDone_5.AcceptsReturn = True
        Me._txtStatusDone_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_5.Location = New System.Drawing.Point(571, 384)
        Me._txtStatusDone_5.MaxLength = 0
        Me._txtStatusDone_5.Name = "_txtStatusDone_5"
        Me._txtStatusDone_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_5.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_5.TabIndex = 421
        Me._txtStatusDone_5.Tag = "txtStatusDone"
        Me._txtStatusDone_5.Text = "LorveTor Imported To QBPOS"
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me._txtStoreTimeDiff_5)
        Me.GroupBox6.Controls.Add(Me.CheckBox3)
        Me.GroupBox6.Controls.Add(Me.Label59)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(510, 271)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox6.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox6.TabIndex = 420
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Interface  Time is from Local Time"
        Me.CheckBox3.BackColor = System.Drawing.SystemColors.Control
        Me.CheckBox3.Cursor = System.Windows.Forms.Cursors.Default
        Me.CheckBox3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CheckBox3.Location = New System.Drawing.Point(8, 40)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CheckBox3.Size = New System.Drawing.Size(113, 17)
        Me.CheckBox3.TabIndex = 78
        Me.CheckBox3.Tag = "chkStoreTimeIsGMT"
        Me.CheckBox3.Text = "Interface  Time is GMT"
        Me.CheckBox3.UseVisualStyleBackColor = False
        Me.GroupBox4.Controls.Add(Me.Label99)
        Me.GroupBox4.Controls.Add(Me._txtAttrNames_5)
        Me.GroupBox4.Controls.Add(Me.Label51)
        Me.GroupBox4.Controls.Add(Me._txtSizeNames_5)
        Me.GroupBox4.Controls.Add(Me._txtSizeFieldNo_5)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me._txtAttributeFieldNo_5)
        Me.GroupBox4.Controls.Add(Me.Label53)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me._txtNameValSep_5)
        Me.GroupBox4.Controls.Add(Me._chkPutInAttributeName_5)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me._cboOptionNameSeparator_5)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Controls.Add(Me._cboOptionsSeparator_5)
        Me.GroupBox4.Controls.Add(Me._txtOptionRemoveChars_5)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 144)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(478, 210)
        Me.GroupBox4.TabIndex = 419
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Options/Attributes Handling"
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(268, 104)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(117, 14)
        Me.Label99.TabIndex = 47
        Me.Label99.Text = "Cart Name for Attribute"
        Me._txtAttrNames_5.Location = New System.Drawing.Point(270, 120)
        Me._txtAttrNames_5.Name = "_txtAttrNames_5"
        Me._txtAttrNames_5.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_5.TabIndex = 46
        Me._txtAttrNames_5.Tag = "txtAttrNames"
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(9, 104)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(230, 14)
        Me.Label51.TabIndex = 39
        Me.Label51.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_5.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_5.Name = "_txtSizeNames_5"
        Me._txtSizeNames_5.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_5.TabIndex = 38
        Me._txtSizeNames_5.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_5.Location = New System.Drawing.Point(365, 79)
        Me._txtSizeFieldNo_5.Name = "_txtSizeFieldNo_5"
        Me._txtSizeFieldNo_5.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_5.TabIndex = 37
        Me._txtSizeFieldNo_5.Tag = "txtSizeFieldNo"
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(354, 62)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(71, 14)
        Me.Label52.TabIndex = 36
        Me.Label52.Text = "Size is field #"
        Me._txtAttributeFieldNo_5.Location = New System.Drawing.Point(365, 35)
        Me._txtAttributeFieldNo_5.Name = "_txtAttributeFieldNo_5"
        Me._txtAttributeFieldNo_5.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_5.TabIndex = 35
        Me._txtAttributeFieldNo_5.Tag = "txtAttributeFieldNo"
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(337, 20)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(88, 14)
        Me.Label53.TabIndex = 34
        Me.Label53.Text = "Atribute is field #"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(7, 152)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(299, 14)
        Me.Label54.TabIndex = 33
        Me.Label54.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_5.Location = New System.Drawing.Point(270, 170)
        Me._txtNameValSep_5.Name = "_txtNameValSep_5"
        Me._txtNameValSep_5.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_5.TabIndex = 32
        Me._txtNameValSep_5.Tag = "txtNameValSep"
        Me._chkPutInAttributeName_5.AutoSize = True
        Me._chkPutInAttributeName_5.Location = New System.Drawing.Point(6, 172)
        Me._chkPutInAttributeName_5.Name = "_chkPutInAttributeName_5"
        Me._chkPutInAttributeName_5.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_5.TabIndex = 31
        Me._chkPutInAttributeName_5.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_5.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_5.UseVisualStyleBackColor = True
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(134, 58)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(70, 14)
        Me.Label55.TabIndex = 30
        Me.Label55.Text = "Name / Value"
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(12, 58)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 14)
        Me.Label56.TabIndex = 29
        Me.Label56.Text = "Options (set)"
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(88, 44)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(61, 14)
        Me.Label57.TabIndex = 28
        Me.Label57.Text = "Separators"
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(11, 20)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(103, 14)
        Me.Label58.TabIndex = 2
        Me.Label58.Text = "Remove Characters"
        Me._txtOptionRemoveChars_5.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_5.Name = "_txtOptionRemoveChars_5"
        Me._txtOptionRemoveChars_5.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_5.TabIndex = 0
        Me._txtOptionRemoveChars_5.Tag = "txtOptionRemoveChars"
        Me._lstOptsStore_5.CheckOnClick = True
        Me._lstOptsStore_5.FormattingEnabled = True
        Me._lstOptsStore_5.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
        Me._lstOptsStore_5.Location = New System.Drawing.Point(264, 19)
        Me._lstOptsStore_5.Name = "_lstOptsStore_5"
        Me._lstOptsStore_5.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_5.TabIndex = 418
        Me._lstOptsStore_5.Tag = "lstOptsStore"
        Me._txtS_5.AcceptsReturn = True
        Me._txtS_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_5.Location = New System.Drawing.Point(424, 384)
        Me._txtS_5.MaxLength = 0
        Me._txtS_5.Name = "_txtS_5"
        Me._txtS_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_5.Size = New System.Drawing.Size(41, 20)
        Me._txtS_5.TabIndex = 370
        Me._txtS_5.Tag = "txtS"
        Me._txtS_5.Text = "{TAB}"
        Me._txtS_5.Visible = False
        Me._Frame1_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_5.Controls.Add(Me.Label112)
        Me._Frame1_5.Controls.Add(Me.Label113)
        Me._Frame1_5.Controls.Add(Me._txtCartPaymentItem_5)
        Me._Frame1_5.Controls.Add(Me._txtCartDiscountItem_5)
        Me._Frame1_5.Controls.Add(Me._txtCartShippingItem_5)
        Me._Frame1_5.Controls.Add(Me._txtCartTaxItem_5)
        Me._Frame1_5.Controls.Add(Me._lbl_94)
        Me._Frame1_5.Controls.Add(Me._lbl_93)
        Me._Frame1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_5.Location = New System.Drawing.Point(659, 16)
        Me._Frame1_5.Name = "_Frame1_5"
        Me._Frame1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_5.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_5.TabIndex = 365
        Me._Frame1_5.TabStop = False
        Me._Frame1_5.Text = "Interface  Items "
        Me._lbl_94.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_94.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_94.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_94.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_94.Location = New System.Drawing.Point(8, 24)
        Me._lbl_94.Name = "_lbl_94"
        Me._lbl_94.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_94.Size = New System.Drawing.Size(105, 17)
        Me._lbl_94.TabIndex = 369
        Me._lbl_94.Text = "Shipping Item"
        Me._lbl_93.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_93.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_93.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_93.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_93.Location = New System.Drawing.Point(8, 64)
        Me._lbl_93.Name = "_lbl_93"
        Me._lbl_93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_93.Size = New System.Drawing.Size(97, 17)
        Me._lbl_93.TabIndex = 368
        Me._lbl_93.Text = "Tax Item"
        Me._Frame2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_5.Controls.Add(Me._optDiscAreAmts_5)
        Me._Frame2_5.Controls.Add(Me._optDiscArePCLetQBCalc_5)
        Me._Frame2_5.Controls.Add(Me._optDiscArePCButCalcAmt_5)
        Me._Frame2_5.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_5)
        Me._Frame2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_5.Location = New System.Drawing.Point(8, 16)
        Me._Frame2_5.Name = "_Frame2_5"
        Me._Frame2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_5.Size = New System.Drawing.Size(250, 121)
        Me._Frame2_5.TabIndex = 360
        Me._Frame2_5.TabStop = False
        Me._Frame2_5.Text = "Discounts"
        Me._txtRowDLM_5.AcceptsReturn = True
        Me._txtRowDLM_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_5.Location = New System.Drawing.Point(480, 384)
        Me._txtRowDLM_5.MaxLength = 0
        Me._txtRowDLM_5.Name = "_txtRowDLM_5"
        Me._txtRowDLM_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_5.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_5.TabIndex = 341
        Me._txtRowDLM_5.Tag = "txtRowDLM"
        Me._txtRowDLM_5.Text = "|"
        Me._lbl_95.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_95.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_95.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_95.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_95.Location = New System.Drawing.Point(480, 360)
        Me._lbl_95.Name = "_lbl_95"
        Me._lbl_95.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_95.Size = New System.Drawing.Size(73, 25)
        Me._lbl_95.TabIndex = 371
        Me._lbl_95.Text = "Row Delimiter for File Imports"
        Me._SSTab1_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage6.Controls.Add(Me._fraBase_6)
        Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
        Me._SSTab1_TabPage6.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage6.TabIndex = 6
        Me._SSTab1_TabPage6.Text = "Interface  7"
        Me._fraBase_6.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_6.Controls.Add(Me._pnlUploadMultiStore_6)
        Me._fraBase_6.Controls.Add(Me.Label61)
        Me._fraBase_6.Controls.Add(Me._txtStatusNotDone_6)
        Me._fraBase_6.Controls.Add(Me._txtStatusDone_6)
        Me._fraBase_6.Controls.Add(Me.GroupBox7)
        Me._fraBase_6.Controls.Add(Me.GroupBox8)
        Me._fraBase_6.Controls.Add(Me.GroupBox9)
        Me._fraBase_6.Controls.Add(Me._txtRowDLM_6)
        Me._fraBase_6.Controls.Add(Me.Label73)
        Me._fraBase_6.Controls.Add(Me._lstOptsStore_6)
        Me._fraBase_6.Controls.Add(Me._Frame2_6)
        Me._fraBase_6.Controls.Add(Me._Frame1_6)
        Me._fraBase_6.Controls.Add(Me._txtS_6)
        Me._fraBase_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_6.Location = New System.Drawing.Point(5, 3)
        Me._fraBase_6.Name = "_fraBase_6"
        Me._fraBase_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_6.Size = New System.Drawing.Size(825, 558)
        Me._fraBase_6.TabIndex = 28
        Me._fraBase_6.TabStop = False
        Me._pnlUploadMultiStore_6.AutoScroll = True
        Me._pnlUploadMultiStore_6.Controls.Add(Me._grpUploadMultiStore_6)
        Me._pnlUploadMultiStore_6.Location = New System.Drawing.Point(404, 392)
        Me._pnlUploadMultiStore_6.Name = "_pnlUploadMultiStore_6"
        Me._pnlUploadMultiStore_6.Size = New System.Drawing.Size(411, 146)
        Me._pnlUploadMultiStore_6.TabIndex = 434
        Me._pnlUploadMultiStore_6.Visible = False
        Me._grpUploadMultiStore_6.Controls.Add(Me._grpUploadMultiStore620_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclQOH_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclude4_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclude3_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclude2_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclude1_6)
        Me._grpUploadMultiStore_6.Controls.Add(Me.Label124)
        Me._grpUploadMultiStore_6.Controls.Add(Me._chkUploadMultiStoreExclude0_6)
        Me._grpUploadMultiStore_6.Location = New System.Drawing.Point(5, 4)
        Me._grpUploadMultiStore_6.Name = "_grpUploadMultiStore_6"
        Me._grpUploadMultiStore_6.Size = New System.Drawing.Size(403, 139)
        Me._grpUploadMultiStore_6.TabIndex = 22
        Me._grpUploadMultiStore_6.TabStop = False
        Me._grpUploadMultiStore_6.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude7_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude14_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude19_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude9_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude13_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude8_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude18_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude12_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude6_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude17_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude11_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude5_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude16_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude10_6)
        Me._grpUploadMultiStore620_6.Controls.Add(Me._chkUploadMultiStoreExclude15_6)
        Me._grpUploadMultiStore620_6.Location = New System.Drawing.Point(6, 48)
        Me._grpUploadMultiStore620_6.Name = "_grpUploadMultiStore620_6"
        Me._grpUploadMultiStore620_6.Size = New System.Drawing.Size(391, 95)
        Me._grpUploadMultiStore620_6.TabIndex = 26
        Me._grpUploadMultiStore620_6.TabStop = False
        Me._grpUploadMultiStore620_6.Text = "Stores 6-20 - Diamond Edition or Better"
        Me._chkUploadMultiStoreExclude7_6.AutoSize = True
        Me._chkUploadMultiStoreExclude7_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude7_6.Location = New System.Drawing.Point(138, 19)
        Me._chkUploadMultiStoreExclude7_6.Name = "_chkUploadMultiStoreExclude7_6"
        Me._chkUploadMultiStoreExclude7_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude7_6.TabIndex = 26
        Me._chkUploadMultiStoreExclude7_6.Tag = "chkUploadMultiStoreExclude7"
        Me._chkUploadMultiStoreExclude7_6.Text = "Store 8"
        Me._chkUploadMultiStoreExclude7_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude14_6.AutoSize = True
        Me._chkUploadMultiStoreExclude14_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude14_6.Location = New System.Drawing.Point(280, 42)
        Me._chkUploadMultiStoreExclude14_6.Name = "_chkUploadMultiStoreExclude14_6"
        Me._chkUploadMultiStoreExclude14_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude14_6.TabIndex = 20
        Me._chkUploadMultiStoreExclude14_6.Tag = "chkUploadMultiStoreExclude14"
        Me._chkUploadMultiStoreExclude14_6.Text = "Store 15"
        Me._chkUploadMultiStoreExclude14_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude19_6.AutoSize = True
        Me._chkUploadMultiStoreExclude19_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude19_6.Location = New System.Drawing.Point(280, 63)
        Me._chkUploadMultiStoreExclude19_6.Name = "_chkUploadMultiStoreExclude19_6"
        Me._chkUploadMultiStoreExclude19_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude19_6.TabIndex = 25
        Me._chkUploadMultiStoreExclude19_6.Tag = "chkUploadMultiStoreExclude19"
        Me._chkUploadMultiStoreExclude19_6.Text = "Store 20"
        Me._chkUploadMultiStoreExclude19_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude9_6.AutoSize = True
        Me._chkUploadMultiStoreExclude9_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude9_6.Location = New System.Drawing.Point(279, 19)
        Me._chkUploadMultiStoreExclude9_6.Name = "_chkUploadMultiStoreExclude9_6"
        Me._chkUploadMultiStoreExclude9_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude9_6.TabIndex = 14
        Me._chkUploadMultiStoreExclude9_6.Tag = "chkUploadMultiStoreExclude9"
        Me._chkUploadMultiStoreExclude9_6.Text = "Store 10"
        Me._chkUploadMultiStoreExclude9_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude13_6.AutoSize = True
        Me._chkUploadMultiStoreExclude13_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude13_6.Location = New System.Drawing.Point(204, 42)
        Me._chkUploadMultiStoreExclude13_6.Name = "_chkUploadMultiStoreExclude13_6"
        Me._chkUploadMultiStoreExclude13_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude13_6.TabIndex = 19
        Me._chkUploadMultiStoreExclude13_6.Tag = "chkUploadMultiStoreExclude13"
        Me._chkUploadMultiStoreExclude13_6.Text = "Store 14"
        Me._chkUploadMultiStoreExclude13_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude8_6.AutoSize = True
        Me._chkUploadMultiStoreExclude8_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude8_6.Location = New System.Drawing.Point(204, 19)
        Me._chkUploadMultiStoreExclude8_6.Name = "_chkUploadMultiStoreExclude8_6"
        Me._chkUploadMultiStoreExclude8_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude8_6.TabIndex = 13
        Me._chkUploadMultiStoreExclude8_6.Tag = "chkUploadMultiStoreExclude8"
        Me._chkUploadMultiStoreExclude8_6.Text = "Store 9"
        Me._chkUploadMultiStoreExclude8_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude18_6.AutoSize = True
        Me._chkUploadMultiStoreExclude18_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude18_6.Location = New System.Drawing.Point(204, 63)
        Me._chkUploadMultiStoreExclude18_6.Name = "_chkUploadMultiStoreExclude18_6"
        Me._chkUploadMultiStoreExclude18_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude18_6.TabIndex = 24
        Me._chkUploadMultiStoreExclude18_6.Tag = "chkUploadMultiStoreExclude18"
        Me._chkUploadMultiStoreExclude18_6.Text = "Store 19"
        Me._chkUploadMultiStoreExclude18_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude12_6.AutoSize = True
        Me._chkUploadMultiStoreExclude12_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude12_6.Location = New System.Drawing.Point(138, 42)
        Me._chkUploadMultiStoreExclude12_6.Name = "_chkUploadMultiStoreExclude12_6"
        Me._chkUploadMultiStoreExclude12_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude12_6.TabIndex = 18
        Me._chkUploadMultiStoreExclude12_6.Tag = "chkUploadMultiStoreExclude12"
        Me._chkUploadMultiStoreExclude12_6.Text = "Store 13"
        Me._chkUploadMultiStoreExclude12_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude6_6.AutoSize = True
        Me._chkUploadMultiStoreExclude6_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude6_6.Location = New System.Drawing.Point(72, 19)
        Me._chkUploadMultiStoreExclude6_6.Name = "_chkUploadMultiStoreExclude6_6"
        Me._chkUploadMultiStoreExclude6_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude6_6.TabIndex = 11
        Me._chkUploadMultiStoreExclude6_6.Tag = "chkUploadMultiStoreExclude6"
        Me._chkUploadMultiStoreExclude6_6.Text = "Store 7"
        Me._chkUploadMultiStoreExclude6_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude17_6.AutoSize = True
        Me._chkUploadMultiStoreExclude17_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_6.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_6.Name = "_chkUploadMultiStoreExclude17_6"
        Me._chkUploadMultiStoreExclude17_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_6.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_6.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_6.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude11_6.AutoSize = True
        Me._chkUploadMultiStoreExclude11_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_6.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_6.Name = "_chkUploadMultiStoreExclude11_6"
        Me._chkUploadMultiStoreExclude11_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_6.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_6.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_6.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude5_6.AutoSize = True
        Me._chkUploadMultiStoreExclude5_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_6.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_6.Name = "_chkUploadMultiStoreExclude5_6"
        Me._chkUploadMultiStoreExclude5_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_6.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_6.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_6.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude16_6.AutoSize = True
        Me._chkUploadMultiStoreExclude16_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_6.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_6.Name = "_chkUploadMultiStoreExclude16_6"
        Me._chkUploadMultiStoreExclude16_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_6.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_6.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_6.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude10_6.AutoSize = True
        Me._chkUploadMultiStoreExclude10_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_6.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_6.Name = "_chkUploadMultiStoreExclude10_6"
        Me._chkUploadMultiStoreExclude10_6.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_6.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_6.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_6.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude15_6.AutoSize = True
        Me._chkUploadMultiStoreExclude15_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_6.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_6.Name = "_chkUploadMultiStoreExclude15_6"
        Me._chkUploadMultiStoreExclude15_6.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_6.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_6.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_6.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclQOH_6.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_6.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_6.Name = "_chkUploadMultiStoreExclQOH_6"
        Me._chkUploadMultiStoreExclQOH_6.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_6.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_6.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_6.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude4_6.AutoSize = True
        Me._chkUploadMultiStoreExclude4_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_6.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_6.Name = "_chkUploadMultiStoreExclude4_6"
        Me._chkUploadMultiStoreExclude4_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_6.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_6.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_6.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude3_6.AutoSize = True
        Me._chkUploadMultiStoreExclude3_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_6.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_6.Name = "_chkUploadMultiStoreExclude3_6"
        Me._chkUploadMultiStoreExclude3_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_6.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_6.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_6.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude2_6.AutoSize = True
        Me._chkUploadMultiStoreExclude2_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_6.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_6.Name = "_chkUploadMultiStoreExclude2_6"
        Me._chkUploadMultiStoreExclude2_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_6.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_6.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_6.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_6.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude1_6.AutoSize = True
        Me._chkUploadMultiStoreExclude1_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_6.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_6.Name = "_chkUploadMultiStoreExclude1_6"
        Me._chkUploadMultiStoreExclude1_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_6.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_6.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_6.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_6.UseVisualStyleBackColor = False
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(4, 16)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(217, 14)
        Me.Label124.TabIndex = 5
        Me.Label124.Text = "Exclude Inventory Quantity for these stores"
        Me._chkUploadMultiStoreExclude0_6.AutoSize = True
        Me._chkUploadMultiStoreExclude0_6.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_6.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_6.Name = "_chkUploadMultiStoreExclude0_6"
        Me._chkUploadMultiStoreExclude0_6.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_6.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_6.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_6.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_6.UseVisualStyleBackColor = False
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(581, 346)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(235, 21)
        Me.Label61.TabIndex = 433
        Me.Label61.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_6.AcceptsReturn = True
        Me._txtStatusNotDone_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_6.Location = New System.Drawing.Point(754, 366)
        Me._txtStatusNotDone_6.MaxLength = 0
        Me._txtStatusNotDone_6.Name = "_txtStatusNotDone_6"
        Me._txtStatusNotDone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_6.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_6.TabIndex = 432
        Me._txtStatusNotDone_6.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_6.Text = "New"
        Me._txtStatusDone_6.AcceptsReturn = True
        Me._txtStatusDone_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_6.Location = New System.Drawing.Point(584, 370)
        Me._txtStatusDone_6.MaxLength = 0
        Me._txtStatusDone_6.Name = "_txtStatusDone_6"
        Me._txtStatusDone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_6.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_6.TabIndex = 431
        Me._txtStatusDone_6.Tag = "txtStatusDone"
        Me._txtStatusDone_6.Text = "LorveTor Imported To QBPOS"
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me._txtStoreTimeDiff_6)
        Me.GroupBox7.Controls.Add(Me._chkStoreTimeIsGMT_6)
        Me.GroupBox7.Controls.Add(Me.Label62)
        Me.GroupBox7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox7.Location = New System.Drawing.Point(517, 270)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox7.Size = New System.Drawing.Size(225, 73)
        Me.GroupBox7.TabIndex = 430
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Interface  Time is from Local Time"
        Me._chkStoreTimeIsGMT_6.AutoSize = True
        Me._chkStoreTimeIsGMT_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_6.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_6.Name = "_chkStoreTimeIsGMT_6"
        Me._chkStoreTimeIsGMT_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_6.Size = New System.Drawing.Size(133, 18)
        Me._chkStoreTimeIsGMT_6.TabIndex = 78
        Me._chkStoreTimeIsGMT_6.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_6.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_6.UseVisualStyleBackColor = False
        Me.GroupBox8.Controls.Add(Me.Label100)
        Me.GroupBox8.Controls.Add(Me._txtAttrNames_6)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me._txtSizeNames_6)
        Me.GroupBox8.Controls.Add(Me._txtSizeFieldNo_6)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me._txtAttributeFieldNo_6)
        Me.GroupBox8.Controls.Add(Me.Label65)
        Me.GroupBox8.Controls.Add(Me.Label66)
        Me.GroupBox8.Controls.Add(Me._txtNameValSep_6)
        Me.GroupBox8.Controls.Add(Me._chkPutInAttributeName_6)
        Me.GroupBox8.Controls.Add(Me.Label67)
        Me.GroupBox8.Controls.Add(Me.Label68)
        Me.GroupBox8.Controls.Add(Me.Label69)
        Me.GroupBox8.Controls.Add(Me._cboOptionNameSeparator_6)
        Me.GroupBox8.Controls.Add(Me.Label70)
        Me.GroupBox8.Controls.Add(Me._cboOptionsSeparator_6)
        Me.GroupBox8.Controls.Add(Me._txtOptionRemoveChars_6)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 137)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(478, 210)
        Me.GroupBox8.TabIndex = 429
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Options/Attributes Handling"
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(268, 104)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(117, 14)
        Me.Label100.TabIndex = 47
        Me.Label100.Text = "Cart Name for Attribute"
        Me._txtAttrNames_6.Location = New System.Drawing.Point(270, 120)
        Me._txtAttrNames_6.Name = "_txtAttrNames_6"
        Me._txtAttrNames_6.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_6.TabIndex = 46
        Me._txtAttrNames_6.Tag = "txtAttrNames"
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(9, 104)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(230, 14)
        Me.Label63.TabIndex = 39
        Me.Label63.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_6.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_6.Name = "_txtSizeNames_6"
        Me._txtSizeNames_6.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_6.TabIndex = 38
        Me._txtSizeNames_6.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_6.Location = New System.Drawing.Point(365, 79)
        Me._txtSizeFieldNo_6.Name = "_txtSizeFieldNo_6"
        Me._txtSizeFieldNo_6.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_6.TabIndex = 37
        Me._txtSizeFieldNo_6.Tag = "txtSizeFieldNo"
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(354, 62)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(71, 14)
        Me.Label64.TabIndex = 36
        Me.Label64.Text = "Size is field #"
        Me._txtAttributeFieldNo_6.Location = New System.Drawing.Point(365, 35)
        Me._txtAttributeFieldNo_6.Name = "_txtAttributeFieldNo_6"
        Me._txtAttributeFieldNo_6.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_6.TabIndex = 35
        Me._txtAttributeFieldNo_6.Tag = "txtAttributeFieldNo"
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(337, 20)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(88, 14)
        Me.Label65.TabIndex = 34
        Me.Label65.Text = "Atribute is field #"
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(7, 152)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(299, 14)
        Me.Label66.TabIndex = 33
        Me.Label66.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_6.Location = New System.Drawing.Point(270, 170)
        Me._txtNameValSep_6.Name = "_txtNameValSep_6"
        Me._txtNameValSep_6.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_6.TabIndex = 32
        Me._txtNameValSep_6.Tag = "txtNameValSep"
        Me._chkPutInAttributeName_6.AutoSize = True
        Me._chkPutInAttributeName_6.Location = New System.Drawing.Point(6, 172)
        Me._chkPutInAttributeName_6.Name = "_chkPutInAttributeName_6"
        Me._chkPutInAttributeName_6.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_6.TabIndex = 31
        Me._chkPutInAttributeName_6.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_6.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_6.UseVisualStyleBackColor = True
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(134, 58)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(70, 14)
        Me.Label67.TabIndex = 30
        Me.Label67.Text = "Name / Value"
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(12, 58)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(70, 14)
        Me.Label68.TabIndex = 29
        Me.Label68.Text = "Options (set)"
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(88, 44)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(61, 14)
        Me.Label69.TabIndex = 28
        Me.Label69.Text = "Separators"
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(11, 20)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(103, 14)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "Remove Characters"
        Me._txtOptionRemoveChars_6.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_6.Name = "_txtOptionRemoveChars_6"
    End Sub
#End Region 
End Class
