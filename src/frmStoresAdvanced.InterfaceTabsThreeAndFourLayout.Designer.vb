Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
        Me._chkUploadMultiStoreExclQOH_2.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_2.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_2.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_2.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_2.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude4_2.AutoSize = True
        Me._chkUploadMultiStoreExclude4_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_2.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_2.Name = "_chkUploadMultiStoreExclude4_2"
        Me._chkUploadMultiStoreExclude4_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_2.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_2.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_2.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_2.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude3_2.AutoSize = True
        Me._chkUploadMultiStoreExclude3_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_2.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_2.Name = "_chkUploadMultiStoreExclude3_2"
        Me._chkUploadMultiStoreExclude3_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_2.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_2.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_2.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_2.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude2_2.AutoSize = True
        Me._chkUploadMultiStoreExclude2_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_2.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_2.Name = "_chkUploadMultiStoreExclude2_2"
        Me._chkUploadMultiStoreExclude2_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_2.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_2.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_2.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_2.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude1_2.AutoSize = True
        Me._chkUploadMultiStoreExclude1_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_2.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_2.Name = "_chkUploadMultiStoreExclude1_2"
        Me._chkUploadMultiStoreExclude1_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_2.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_2.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_2.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_2.UseVisualStyleBackColor = False
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(4, 16)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(217, 14)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Exclude Inventory Quantity for these stores"
        Me._chkUploadMultiStoreExclude0_2.AutoSize = True
        Me._chkUploadMultiStoreExclude0_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_2.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_2.Name = "_chkUploadMultiStoreExclude0_2"
        Me._chkUploadMultiStoreExclude0_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_2.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_2.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_2.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_2.UseVisualStyleBackColor = False
        Me.GroupBox2.Controls.Add(Me.Label96)
        Me.GroupBox2.Controls.Add(Me._txtAttrNames_2)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me._txtSizeNames_2)
        Me.GroupBox2.Controls.Add(Me._txtSizeFieldNo_2)
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me._txtAttributeFieldNo_2)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.Label28)
        Me.GroupBox2.Controls.Add(Me._txtNameValSep_2)
        Me.GroupBox2.Controls.Add(Me._chkPutInAttributeName_2)
        Me.GroupBox2.Controls.Add(Me.Label29)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me._cboOptionNameSeparator_2)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me._cboOptionsSeparator_2)
        Me.GroupBox2.Controls.Add(Me._txtOptionRemoveChars_2)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 143)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(494, 186)
        Me.GroupBox2.TabIndex = 396
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Options/Attributes Handling"
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(292, 104)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(117, 14)
        Me.Label96.TabIndex = 47
        Me.Label96.Text = "Cart Name for Attribute"
        Me._txtAttrNames_2.Location = New System.Drawing.Point(294, 120)
        Me._txtAttrNames_2.Name = "_txtAttrNames_2"
        Me._txtAttrNames_2.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_2.TabIndex = 46
        Me._txtAttrNames_2.Tag = "txtAttrNames"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(9, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(230, 14)
        Me.Label25.TabIndex = 43
        Me.Label25.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_2.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_2.Name = "_txtSizeNames_2"
        Me._txtSizeNames_2.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_2.TabIndex = 42
        Me._txtSizeNames_2.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_2.Location = New System.Drawing.Point(392, 88)
        Me._txtSizeFieldNo_2.Name = "_txtSizeFieldNo_2"
        Me._txtSizeFieldNo_2.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_2.TabIndex = 41
        Me._txtSizeFieldNo_2.Tag = "txtSizeFieldNo"
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(375, 71)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 14)
        Me.Label26.TabIndex = 40
        Me.Label26.Text = "Size is field #"
        Me._txtAttributeFieldNo_2.Location = New System.Drawing.Point(392, 37)
        Me._txtAttributeFieldNo_2.Name = "_txtAttributeFieldNo_2"
        Me._txtAttributeFieldNo_2.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_2.TabIndex = 39
        Me._txtAttributeFieldNo_2.Tag = "txtAttributeFieldNo"
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(360, 19)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(88, 14)
        Me.Label27.TabIndex = 38
        Me.Label27.Text = "Atribute is field #"
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(9, 143)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(299, 14)
        Me.Label28.TabIndex = 34
        Me.Label28.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_2.Location = New System.Drawing.Point(275, 160)
        Me._txtNameValSep_2.Name = "_txtNameValSep_2"
        Me._txtNameValSep_2.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_2.TabIndex = 32
        Me._txtNameValSep_2.Tag = "txtNameValSep"
        Me._chkPutInAttributeName_2.AutoSize = True
        Me._chkPutInAttributeName_2.Location = New System.Drawing.Point(11, 162)
        Me._chkPutInAttributeName_2.Name = "_chkPutInAttributeName_2"
        Me._chkPutInAttributeName_2.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_2.TabIndex = 31
        Me._chkPutInAttributeName_2.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_2.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_2.UseVisualStyleBackColor = True
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(134, 58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 14)
        Me.Label29.TabIndex = 30
        Me.Label29.Text = "Name / Value"
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(12, 58)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 14)
        Me.Label30.TabIndex = 29
        Me.Label30.Text = "Options (set)"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(88, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(61, 14)
        Me.Label31.TabIndex = 28
        Me.Label31.Text = "Separators"
        Me._cboOptionNameSeparator_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_2.FormattingEnabled = True
        Me._cboOptionNameSeparator_2.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_2.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_2.Name = "_cboOptionNameSeparator_2"
        Me._cboOptionNameSeparator_2.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_2.TabIndex = 3
        Me._cboOptionNameSeparator_2.Tag = "cboOptionNameSeparator \ Option names, values are specified by this"
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 20)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(103, 14)
        Me.Label32.TabIndex = 2
        Me.Label32.Text = "Remove Characters"
        Me._cboOptionsSeparator_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_2.FormattingEnabled = True
        Me._cboOptionsSeparator_2.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_2.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_2.Name = "_cboOptionsSeparator_2"
        Me._cboOptionsSeparator_2.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_2.TabIndex = 1
        Me._cboOptionsSeparator_2.Tag = "cboOptionsSeparator \ Options are specified by this"
        Me._txtOptionRemoveChars_2.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_2.Name = "_txtOptionRemoveChars_2"
        Me._txtOptionRemoveChars_2.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_2.TabIndex = 0
        Me._txtOptionRemoveChars_2.Tag = "txtOptionRemoveChars"
        Me._fraStoreTime_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraStoreTime_2.Controls.Add(Me._txtStoreTimeDiff_2)
        Me._fraStoreTime_2.Controls.Add(Me._chkStoreTimeIsGMT_2)
        Me._fraStoreTime_2.Controls.Add(Me.Label24)
        Me._fraStoreTime_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraStoreTime_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraStoreTime_2.Location = New System.Drawing.Point(526, 256)
        Me._fraStoreTime_2.Name = "_fraStoreTime_2"
        Me._fraStoreTime_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraStoreTime_2.Size = New System.Drawing.Size(225, 73)
        Me._fraStoreTime_2.TabIndex = 395
        Me._fraStoreTime_2.TabStop = False
        Me._fraStoreTime_2.Text = "Interface  Time is from Local Time"
        Me._chkStoreTimeIsGMT_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_2.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_2.Name = "_chkStoreTimeIsGMT_2"
        Me._chkStoreTimeIsGMT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_2.Size = New System.Drawing.Size(113, 17)
        Me._chkStoreTimeIsGMT_2.TabIndex = 192
        Me._chkStoreTimeIsGMT_2.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_2.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_2.UseVisualStyleBackColor = False
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(576, 336)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(235, 21)
        Me.Label19.TabIndex = 394
        Me.Label19.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_2.AcceptsReturn = True
        Me._txtStatusNotDone_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_2.Location = New System.Drawing.Point(746, 360)
        Me._txtStatusNotDone_2.MaxLength = 0
        Me._txtStatusNotDone_2.Name = "_txtStatusNotDone_2"
        Me._txtStatusNotDone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_2.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_2.TabIndex = 393
        Me._txtStatusNotDone_2.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_2.Text = "New"
        Me._txtStatusDone_2.AcceptsReturn = True
        Me._txtStatusDone_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_2.Location = New System.Drawing.Point(579, 360)
        Me._txtStatusDone_2.MaxLength = 0
        Me._txtStatusDone_2.Name = "_txtStatusDone_2"
        Me._txtStatusDone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_2.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_2.TabIndex = 392
        Me._txtStatusDone_2.Tag = "txtStatusDone"
        Me._txtStatusDone_2.Text = "LorveTor Imported To QBPOS"
        Me._lstOptsStore_2.CheckOnClick = True
        Me._lstOptsStore_2.FormattingEnabled = True
        Me._lstOptsStore_2.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
        Me._lstOptsStore_2.Location = New System.Drawing.Point(264, 19)
        Me._lstOptsStore_2.Name = "_lstOptsStore_2"
        Me._lstOptsStore_2.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_2.TabIndex = 391
        Me._lstOptsStore_2.Tag = "lstOptsStore"
        Me._txtS_2.AcceptsReturn = True
        Me._txtS_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_2.Location = New System.Drawing.Point(424, 356)
        Me._txtS_2.MaxLength = 0
        Me._txtS_2.Name = "_txtS_2"
        Me._txtS_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_2.Size = New System.Drawing.Size(41, 20)
        Me._txtS_2.TabIndex = 274
        Me._txtS_2.Tag = "txtS"
        Me._txtS_2.Text = "{TAB}"
        Me._txtS_2.Visible = False
        Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_2.Controls.Add(Me.Label106)
        Me._Frame1_2.Controls.Add(Me.Label107)
        Me._Frame1_2.Controls.Add(Me._txtCartPaymentItem_2)
        Me._Frame1_2.Controls.Add(Me._txtCartDiscountItem_2)
        Me._Frame1_2.Controls.Add(Me._txtCartShippingItem_2)
        Me._Frame1_2.Controls.Add(Me._txtCartTaxItem_2)
        Me._Frame1_2.Controls.Add(Me._lbl_21)
        Me._Frame1_2.Controls.Add(Me._lbl_20)
        Me._Frame1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_2.Location = New System.Drawing.Point(670, 16)
        Me._Frame1_2.Name = "_Frame1_2"
        Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_2.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_2.TabIndex = 269
        Me._Frame1_2.TabStop = False
        Me._Frame1_2.Text = "Interface  Items "
        Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_21.Location = New System.Drawing.Point(8, 24)
        Me._lbl_21.Name = "_lbl_21"
        Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_21.Size = New System.Drawing.Size(105, 17)
        Me._lbl_21.TabIndex = 273
        Me._lbl_21.Text = "Shipping Item"
        Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_20.Location = New System.Drawing.Point(8, 64)
        Me._lbl_20.Name = "_lbl_20"
        Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_20.Size = New System.Drawing.Size(97, 17)
        Me._lbl_20.TabIndex = 272
        Me._lbl_20.Text = "Tax Item"
        Me._Frame2_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_2.Controls.Add(Me._optDiscAreAmts_2)
        Me._Frame2_2.Controls.Add(Me._optDiscArePCLetQBCalc_2)
        Me._Frame2_2.Controls.Add(Me._optDiscArePCButCalcAmt_2)
        Me._Frame2_2.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_2)
        Me._Frame2_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_2.Location = New System.Drawing.Point(8, 16)
        Me._Frame2_2.Name = "_Frame2_2"
        Me._Frame2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_2.Size = New System.Drawing.Size(250, 121)
        Me._Frame2_2.TabIndex = 264
        Me._Frame2_2.TabStop = False
        Me._Frame2_2.Text = "Discounts"
        Me._txtRowDLM_2.AcceptsReturn = True
        Me._txtRowDLM_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_2.Location = New System.Drawing.Point(480, 356)
        Me._txtRowDLM_2.MaxLength = 0
        Me._txtRowDLM_2.Name = "_txtRowDLM_2"
        Me._txtRowDLM_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_2.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_2.TabIndex = 245
        Me._txtRowDLM_2.Tag = "txtRowDLM"
        Me._txtRowDLM_2.Text = "|"
        Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_22.Location = New System.Drawing.Point(480, 332)
        Me._lbl_22.Name = "_lbl_22"
        Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_22.Size = New System.Drawing.Size(73, 25)
        Me._lbl_22.TabIndex = 275
        Me._lbl_22.Text = "Row Delimiter for File Imports"
        Me._SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage3.Controls.Add(Me._fraBase_3)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Interface  4"
        Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_3.Controls.Add(Me._pnlUploadMultiStore_3)
        Me._fraBase_3.Controls.Add(Me._lstOptsStore_3)
        Me._fraBase_3.Controls.Add(Me._fraStoreTime_3)
        Me._fraBase_3.Controls.Add(Me.GroupBox3)
        Me._fraBase_3.Controls.Add(Me.Label20)
        Me._fraBase_3.Controls.Add(Me._txtStatusNotDone_3)
        Me._fraBase_3.Controls.Add(Me._txtStatusDone_3)
        Me._fraBase_3.Controls.Add(Me._fraOT_3)
        Me._fraBase_3.Controls.Add(Me._txtS_3)
        Me._fraBase_3.Controls.Add(Me._Frame1_3)
        Me._fraBase_3.Controls.Add(Me._Frame2_3)
        Me._fraBase_3.Controls.Add(Me._txtRowDLM_3)
        Me._fraBase_3.Controls.Add(Me._lbl_74)
        Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_3.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_3.Name = "_fraBase_3"
        Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_3.Size = New System.Drawing.Size(827, 558)
        Me._fraBase_3.TabIndex = 276
        Me._fraBase_3.TabStop = False
        Me._pnlUploadMultiStore_3.AutoScroll = True
        Me._pnlUploadMultiStore_3.Controls.Add(Me._grpUploadMultiStore_3)
        Me._pnlUploadMultiStore_3.Location = New System.Drawing.Point(410, 384)
        Me._pnlUploadMultiStore_3.Name = "_pnlUploadMultiStore_3"
        Me._pnlUploadMultiStore_3.Size = New System.Drawing.Size(411, 146)
        Me._pnlUploadMultiStore_3.TabIndex = 406
        Me._pnlUploadMultiStore_3.Visible = False
        Me._grpUploadMultiStore_3.Controls.Add(Me._grpUploadMultiStore620_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclQOH_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclude4_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclude3_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclude2_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclude1_3)
        Me._grpUploadMultiStore_3.Controls.Add(Me.Label121)
        Me._grpUploadMultiStore_3.Controls.Add(Me._chkUploadMultiStoreExclude0_3)
        Me._grpUploadMultiStore_3.Location = New System.Drawing.Point(5, 4)
        Me._grpUploadMultiStore_3.Name = "_grpUploadMultiStore_3"
        Me._grpUploadMultiStore_3.Size = New System.Drawing.Size(403, 139)
        Me._grpUploadMultiStore_3.TabIndex = 22
        Me._grpUploadMultiStore_3.TabStop = False
        Me._grpUploadMultiStore_3.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude7_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude14_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude19_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude9_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude13_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude8_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude18_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude12_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude6_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude17_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude11_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude5_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude16_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude10_3)
        Me._grpUploadMultiStore620_3.Controls.Add(Me._chkUploadMultiStoreExclude15_3)
        Me._grpUploadMultiStore620_3.Location = New System.Drawing.Point(6, 48)
        Me._grpUploadMultiStore620_3.Name = "_grpUploadMultiStore620_3"
        Me._grpUploadMultiStore620_3.Size = New System.Drawing.Size(391, 95)
        Me._grpUploadMultiStore620_3.TabIndex = 26
        Me._grpUploadMultiStore620_3.TabStop = False
        Me._grpUploadMultiStore620_3.Text = "Stores 6-20 - Diamond Edition or Better"
        Me._chkUploadMultiStoreExclude7_3.AutoSize = True
        Me._chkUploadMultiStoreExclude7_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude7_3.Location = New System.Drawing.Point(138, 19)
        Me._chkUploadMultiStoreExclude7_3.Name = "_chkUploadMultiStoreExclude7_3"
        Me._chkUploadMultiStoreExclude7_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude7_3.TabIndex = 26
        Me._chkUploadMultiStoreExclude7_3.Tag = "chkUploadMultiStoreExclude7"
        Me._chkUploadMultiStoreExclude7_3.Text = "Store 8"
        Me._chkUploadMultiStoreExclude7_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude14_3.AutoSize = True
        Me._chkUploadMultiStoreExclude14_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude14_3.Location = New System.Drawing.Point(280, 42)
        Me._chkUploadMultiStoreExclude14_3.Name = "_chkUploadMultiStoreExclude14_3"
        Me._chkUploadMultiStoreExclude14_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude14_3.TabIndex = 20
        Me._chkUploadMultiStoreExclude14_3.Tag = "chkUploadMultiStoreExclude14"
        Me._chkUploadMultiStoreExclude14_3.Text = "Store 15"
        Me._chkUploadMultiStoreExclude14_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude19_3.AutoSize = True
        Me._chkUploadMultiStoreExclude19_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude19_3.Location = New System.Drawing.Point(280, 63)
        Me._chkUploadMultiStoreExclude19_3.Name = "_chkUploadMultiStoreExclude19_3"
        Me._chkUploadMultiStoreExclude19_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude19_3.TabIndex = 25
        Me._chkUploadMultiStoreExclude19_3.Tag = "chkUploadMultiStoreExclude19"
        Me._chkUploadMultiStoreExclude19_3.Text = "Store 20"
        Me._chkUploadMultiStoreExclude19_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude9_3.AutoSize = True
        Me._chkUploadMultiStoreExclude9_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude9_3.Location = New System.Drawing.Point(279, 19)
        Me._chkUploadMultiStoreExclude9_3.Name = "_chkUploadMultiStoreExclude9_3"
        Me._chkUploadMultiStoreExclude9_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude9_3.TabIndex = 14
        Me._chkUploadMultiStoreExclude9_3.Tag = "chkUploadMultiStoreExclude9"
        Me._chkUploadMultiStoreExclude9_3.Text = "Store 10"
        Me._chkUploadMultiStoreExclude9_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude13_3.AutoSize = True
        Me._chkUploadMultiStoreExclude13_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude13_3.Location = New System.Drawing.Point(204, 42)
        Me._chkUploadMultiStoreExclude13_3.Name = "_chkUploadMultiStoreExclude13_3"
        Me._chkUploadMultiStoreExclude13_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude13_3.TabIndex = 19
        Me._chkUploadMultiStoreExclude13_3.Tag = "chkUploadMultiStoreExclude13"
        Me._chkUploadMultiStoreExclude13_3.Text = "Store 14"
        Me._chkUploadMultiStoreExclude13_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude8_3.AutoSize = True
        Me._chkUploadMultiStoreExclude8_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude8_3.Location = New System.Drawing.Point(204, 19)
        Me._chkUploadMultiStoreExclude8_3.Name = "_chkUploadMultiStoreExclude8_3"
        Me._chkUploadMultiStoreExclude8_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude8_3.TabIndex = 13
        Me._chkUploadMultiStoreExclude8_3.Tag = "chkUploadMultiStoreExclude8"
        Me._chkUploadMultiStoreExclude8_3.Text = "Store 9"
        Me._chkUploadMultiStoreExclude8_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude18_3.AutoSize = True
        Me._chkUploadMultiStoreExclude18_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude18_3.Location = New System.Drawing.Point(204, 63)
        Me._chkUploadMultiStoreExclude18_3.Name = "_chkUploadMultiStoreExclude18_3"
        Me._chkUploadMultiStoreExclude18_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude18_3.TabIndex = 24
        Me._chkUploadMultiStoreExclude18_3.Tag = "chkUploadMultiStoreExclude18"
        Me._chkUploadMultiStoreExclude18_3.Text = "Store 19"
        Me._chkUploadMultiStoreExclude18_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude12_3.AutoSize = True
        Me._chkUploadMultiStoreExclude12_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude12_3.Location = New System.Drawing.Point(138, 42)
        Me._chkUploadMultiStoreExclude12_3.Name = "_chkUploadMultiStoreExclude12_3"
        Me._chkUploadMultiStoreExclude12_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude12_3.TabIndex = 18
        Me._chkUploadMultiStoreExclude12_3.Tag = "chkUploadMultiStoreExclude12"
        Me._chkUploadMultiStoreExclude12_3.Text = "Store 13"
        Me._chkUploadMultiStoreExclude12_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude6_3.AutoSize = True
        Me._chkUploadMultiStoreExclude6_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude6_3.Location = New System.Drawing.Point(72, 19)
        Me._chkUploadMultiStoreExclude6_3.Name = "_chkUploadMultiStoreExclude6_3"
        Me._chkUploadMultiStoreExclude6_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude6_3.TabIndex = 11
        Me._chkUploadMultiStoreExclude6_3.Tag = "chkUploadMultiStoreExclude6"
        Me._chkUploadMultiStoreExclude6_3.Text = "Store 7"
        Me._chkUploadMultiStoreExclude6_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude17_3.AutoSize = True
        Me._chkUploadMultiStoreExclude17_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_3.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_3.Name = "_chkUploadMultiStoreExclude17_3"
        Me._chkUploadMultiStoreExclude17_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_3.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_3.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_3.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude11_3.AutoSize = True
        Me._chkUploadMultiStoreExclude11_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_3.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_3.Name = "_chkUploadMultiStoreExclude11_3"
        Me._chkUploadMultiStoreExclude11_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_3.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_3.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_3.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude5_3.AutoSize = True
        Me._chkUploadMultiStoreExclude5_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_3.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_3.Name = "_chkUploadMultiStoreExclude5_3"
        Me._chkUploadMultiStoreExclude5_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_3.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_3.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_3.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude16_3.AutoSize = True
        Me._chkUploadMultiStoreExclude16_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_3.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_3.Name = "_chkUploadMultiStoreExclude16_3"
        Me._chkUploadMultiStoreExclude16_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_3.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_3.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_3.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude10_3.AutoSize = True
        Me._chkUploadMultiStoreExclude10_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_3.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_3.Name = "_chkUploadMultiStoreExclude10_3"
        Me._chkUploadMultiStoreExclude10_3.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_3.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_3.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_3.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude15_3.AutoSize = True
        Me._chkUploadMultiStoreExclude15_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_3.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_3.Name = "_chkUploadMultiStoreExclude15_3"
        Me._chkUploadMultiStoreExclude15_3.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_3.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_3.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_3.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclQOH_3.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_3.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_3.Name = "_chkUploadMultiStoreExclQOH_3"
        Me._chkUploadMultiStoreExclQOH_3.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_3.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_3.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_3.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude4_3.AutoSize = True
        Me._chkUploadMultiStoreExclude4_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_3.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_3.Name = "_chkUploadMultiStoreExclude4_3"
        Me._chkUploadMultiStoreExclude4_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_3.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_3.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_3.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude3_3.AutoSize = True
        Me._chkUploadMultiStoreExclude3_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_3.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_3.Name = "_chkUploadMultiStoreExclude3_3"
        Me._chkUploadMultiStoreExclude3_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_3.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_3.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_3.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude2_3.AutoSize = True
        Me._chkUploadMultiStoreExclude2_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_3.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_3.Name = "_chkUploadMultiStoreExclude2_3"
        Me._chkUploadMultiStoreExclude2_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_3.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_3.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_3.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_3.UseVisualStyleBackColor = False
        Me._chkUploadMultiStoreExclude1_3.AutoSize = True
        Me._chkUploadMultiStoreExclude1_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_3.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_3.Name = "_chkUploadMultiStoreExclude1_3"
        Me._chkUploadMultiStoreExclude1_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_3.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_3.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_3.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_3.UseVisualStyleBackColor = False
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(4, 16)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(217, 14)
        Me.Label121.TabIndex = 5
        Me.Label121.Text = "Exclude Inventory Quantity for these stores"
        Me._chkUploadMultiStoreExclude0_3.AutoSize = True
        Me._chkUploadMultiStoreExclude0_3.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_3.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_3.Name = "_chkUploadMultiStoreExclude0_3"
        Me._chkUploadMultiStoreExclude0_3.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_3.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_3.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_3.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_3.UseVisualStyleBackColor = False
        Me._lstOptsStore_3.CheckOnClick = True
        Me._lstOptsStore_3.FormattingEnabled = True
        Me._lstOptsStore_3.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
        Me._lstOptsStore_3.Location = New System.Drawing.Point(253, 16)
        Me._lstOptsStore_3.Name = "_lstOptsStore_3"
        Me._lstOptsStore_3.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_3.TabIndex = 405
        Me._lstOptsStore_3.Tag = "lstOptsStore"
        Me._fraStoreTime_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraStoreTime_3.Controls.Add(Me._txtStoreTimeDiff_3)
        Me._fraStoreTime_3.Controls.Add(Me._chkStoreTimeIsGMT_3)
        Me._fraStoreTime_3.Controls.Add(Me.Label41)
        Me._fraStoreTime_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraStoreTime_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraStoreTime_3.Location = New System.Drawing.Point(508, 256)
        Me._fraStoreTime_3.Name = "_fraStoreTime_3"
        Me._fraStoreTime_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraStoreTime_3.Size = New System.Drawing.Size(225, 73)
        Me._fraStoreTime_3.TabIndex = 404
        Me._fraStoreTime_3.TabStop = False
        Me._fraStoreTime_3.Text = "Interface  Time is from Local Time"
        Me._chkStoreTimeIsGMT_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_3.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_3.Name = "_chkStoreTimeIsGMT_3"
        Me._chkStoreTimeIsGMT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_3.Size = New System.Drawing.Size(113, 17)
        Me._chkStoreTimeIsGMT_3.TabIndex = 249
        Me._chkStoreTimeIsGMT_3.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_3.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_3.UseVisualStyleBackColor = False
        Me.GroupBox3.Controls.Add(Me.Label97)
        Me.GroupBox3.Controls.Add(Me._txtAttrNames_3)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Controls.Add(Me._txtSizeNames_3)
        Me.GroupBox3.Controls.Add(Me._txtSizeFieldNo_3)
        Me.GroupBox3.Controls.Add(Me.Label34)
        Me.GroupBox3.Controls.Add(Me._txtAttributeFieldNo_3)
        Me.GroupBox3.Controls.Add(Me.Label35)
        Me.GroupBox3.Controls.Add(Me.Label36)
        Me.GroupBox3.Controls.Add(Me._txtNameValSep_3)
        Me.GroupBox3.Controls.Add(Me.CheckBox2)
        Me.GroupBox3.Controls.Add(Me.Label37)
        Me.GroupBox3.Controls.Add(Me.Label38)
        Me.GroupBox3.Controls.Add(Me.Label39)
        Me.GroupBox3.Controls.Add(Me._cboOptionNameSeparator_3)
        Me.GroupBox3.Controls.Add(Me.Label40)
        Me.GroupBox3.Controls.Add(Me._cboOptionsSeparator_3)
        Me.GroupBox3.Controls.Add(Me._txtOptionRemoveChars_3)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 143)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(494, 186)
        Me.GroupBox3.TabIndex = 403
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Options/Attributes Handling"
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(289, 104)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(117, 14)
        Me.Label97.TabIndex = 47
        Me.Label97.Text = "Cart Name for Attribute"
        Me._txtAttrNames_3.Location = New System.Drawing.Point(291, 120)
        Me._txtAttrNames_3.Name = "_txtAttrNames_3"
        Me._txtAttrNames_3.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_3.TabIndex = 46
        Me._txtAttrNames_3.Tag = "txtAttrNames"
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(9, 104)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(230, 14)
        Me.Label33.TabIndex = 43
        Me.Label33.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_3.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_3.Name = "_txtSizeNames_3"
        Me._txtSizeNames_3.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_3.TabIndex = 42
        Me._txtSizeNames_3.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_3.Location = New System.Drawing.Point(392, 88)
        Me._txtSizeFieldNo_3.Name = "_txtSizeFieldNo_3"
        Me._txtSizeFieldNo_3.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_3.TabIndex = 41
        Me._txtSizeFieldNo_3.Tag = "txtSizeFieldNo"
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(375, 71)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(71, 14)
        Me.Label34.TabIndex = 40
        Me.Label34.Text = "Size is field #"
        Me._txtAttributeFieldNo_3.Location = New System.Drawing.Point(392, 37)
        Me._txtAttributeFieldNo_3.Name = "_txtAttributeFieldNo_3"
        Me._txtAttributeFieldNo_3.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_3.TabIndex = 39
        Me._txtAttributeFieldNo_3.Tag = "txtAttributeFieldNo"
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(360, 19)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(88, 14)
        Me.Label35.TabIndex = 38
        Me.Label35.Text = "Atribute is field #"
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(9, 143)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(299, 14)
        Me.Label36.TabIndex = 34
        Me.Label36.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_3.Location = New System.Drawing.Point(275, 160)
        Me._txtNameValSep_3.Name = "_txtNameValSep_3"
        Me._txtNameValSep_3.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_3.TabIndex = 32
        Me._txtNameValSep_3.Tag = "txtNameValSep"
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(11, 162)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(257, 18)
        Me.CheckBox2.TabIndex = 31
        Me.CheckBox2.Tag = "chkPutInAttributeName"
        Me.CheckBox2.Text = "Put In Attribute Name - Separate from value with"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(134, 58)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(70, 14)
        Me.Label37.TabIndex = 30
        Me.Label37.Text = "Name / Value"
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(12, 58)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(70, 14)
        Me.Label38.TabIndex = 29
        Me.Label38.Text = "Options (set)"
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(88, 44)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(61, 14)
        Me.Label39.TabIndex = 28
        Me.Label39.Text = "Separators"
        Me._cboOptionNameSeparator_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_3.FormattingEnabled = True
        Me._cboOptionNameSeparator_3.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_3.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_3.Name = "_cboOptionNameSeparator_3"
        Me._cboOptionNameSeparator_3.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_3.TabIndex = 3
        Me._cboOptionNameSeparator_3.Tag = "cboOptionNameSeparator \ Option names, values are specified by this"
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 20)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(103, 14)
        Me.Label40.TabIndex = 2
        Me.Label40.Text = "Remove Characters"
        Me._cboOptionsSeparator_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_3.FormattingEnabled = True
        Me._cboOptionsSeparator_3.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_3.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_3.Name = "_cboOptionsSeparator_3"
        Me._cboOptionsSeparator_3.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_3.TabIndex = 1
        Me._cboOptionsSeparator_3.Tag = "cboOptionsSeparator \ Options are specified by this"
        Me._txtOptionRemoveChars_3.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_3.Name = "_txtOptionRemoveChars_3"
        Me._txtOptionRemoveChars_3.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_3.TabIndex = 0
        Me._txtOptionRemoveChars_3.Tag = "txtOptionRemoveChars"
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(555, 328)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(235, 21)
        Me.Label20.TabIndex = 402
        Me.Label20.Text = "Statuses Done                                   Not Done"
        Me._txtStatusNotDone_3.AcceptsReturn = True
        Me._txtStatusNotDone_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_3.Location = New System.Drawing.Point(725, 352)
        Me._txtStatusNotDone_3.MaxLength = 0
        Me._txtStatusNotDone_3.Name = "_txtStatusNotDone_3"
        Me._txtStatusNotDone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_3.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_3.TabIndex = 401
        Me._txtStatusNotDone_3.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_3.Text = "New"
        Me._txtStatusDone_3.AcceptsReturn = True
        Me._txtStatusDone_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_3.Location = New System.Drawing.Point(558, 352)
        Me._txtStatusDone_3.MaxLength = 0
        Me._txtStatusDone_3.Name = "_txtStatusDone_3"
        Me._txtStatusDone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_3.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_3.TabIndex = 400
        Me._txtStatusDone_3.Tag = "txtStatusDone"
        Me._txtStatusDone_3.Text = "LorveTor Imported To QBPOS"
        Me._txtS_3.AcceptsReturn = True
        Me._txtS_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_3.Cursor = System.Windows.Forms.Cursors.IBeam
    End Sub
#End Region 
End Class
