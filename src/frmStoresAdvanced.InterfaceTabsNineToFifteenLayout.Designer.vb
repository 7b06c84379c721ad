Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(230, 14)
        Me.Label85.TabIndex = 39
        Me.Label85.Text = "Cart Name for Size (separated by semicolon ;)"
        Me._txtSizeNames_8.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_8.Name = "_txtSizeNames_8"
        Me._txtSizeNames_8.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_8.TabIndex = 38
        Me._txtSizeNames_8.Tag = "txtSizeNames"
        Me._txtSizeFieldNo_8.Location = New System.Drawing.Point(365, 79)
        Me._txtSizeFieldNo_8.Name = "_txtSizeFieldNo_8"
        Me._txtSizeFieldNo_8.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_8.TabIndex = 37
        Me._txtSizeFieldNo_8.Tag = "txtSizeFieldNo"
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(354, 62)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(71, 14)
        Me.Label86.TabIndex = 36
        Me.Label86.Text = "Size is field #"
        Me._txtAttributeFieldNo_8.Location = New System.Drawing.Point(365, 35)
        Me._txtAttributeFieldNo_8.Name = "_txtAttributeFieldNo_8"
        Me._txtAttributeFieldNo_8.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_8.TabIndex = 35
        Me._txtAttributeFieldNo_8.Tag = "txtAttributeFieldNo"
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(337, 20)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(88, 14)
        Me.Label87.TabIndex = 34
        Me.Label87.Text = "Atribute is field #"
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(7, 152)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(299, 14)
        Me.Label88.TabIndex = 33
        Me.Label88.Text = "----------------------  During Download ----------------------------"
        Me._txtNameValSep_8.Location = New System.Drawing.Point(270, 170)
        Me._txtNameValSep_8.Name = "_txtNameValSep_8"
        Me._txtNameValSep_8.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_8.TabIndex = 32
        Me._txtNameValSep_8.Tag = "txtNameValSep"
        Me._chkPutInAttributeName_8.AutoSize = True
        Me._chkPutInAttributeName_8.Location = New System.Drawing.Point(6, 172)
        Me._chkPutInAttributeName_8.Name = "_chkPutInAttributeName_8"
        Me._chkPutInAttributeName_8.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_8.TabIndex = 31
        Me._chkPutInAttributeName_8.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_8.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_8.UseVisualStyleBackColor = True
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(134, 58)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(70, 14)
        Me.Label89.TabIndex = 30
        Me.Label89.Text = "Name / Value"
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(12, 58)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(70, 14)
        Me.Label90.TabIndex = 29
        Me.Label90.Text = "Options (set)"
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(88, 44)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(61, 14)
        Me.Label91.TabIndex = 28
        Me.Label91.Text = "Separators"
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(11, 20)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(103, 14)
        Me.Label92.TabIndex = 2
        Me.Label92.Text = "Remove Characters"
        Me._txtOptionRemoveChars_8.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_8.Name = "_txtOptionRemoveChars_8"
        Me._txtOptionRemoveChars_8.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_8.TabIndex = 0
        Me._txtOptionRemoveChars_8.Tag = "txtOptionRemoveChars"
        Me._txtRowDLM_8.AcceptsReturn = True
        Me._txtRowDLM_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_8.Location = New System.Drawing.Point(485, 379)
        Me._txtRowDLM_8.MaxLength = 0
        Me._txtRowDLM_8.Name = "_txtRowDLM_8"
        Me._txtRowDLM_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_8.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_8.TabIndex = 380
        Me._txtRowDLM_8.Tag = "txtRowDLM"
        Me._txtRowDLM_8.Text = "|"
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label93.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label93.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label93.Location = New System.Drawing.Point(482, 355)
        Me.Label93.Name = "Label93"
        Me.Label93.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label93.Size = New System.Drawing.Size(85, 25)
        Me.Label93.TabIndex = 381
        Me.Label93.Text = "Row Delimiter for File Imports"
        Me._Frame2_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_8.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_8)
        Me._Frame2_8.Controls.Add(Me._optDiscArePCButCalcAmt_8)
        Me._Frame2_8.Controls.Add(Me._optDiscArePCLetQBCalc_8)
        Me._Frame2_8.Controls.Add(Me._optDiscAreAmts_8)
        Me._Frame2_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_8.Location = New System.Drawing.Point(8, 6)
        Me._Frame2_8.Name = "_Frame2_8"
        Me._Frame2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_8.Size = New System.Drawing.Size(250, 121)
        Me._Frame2_8.TabIndex = 80
        Me._Frame2_8.TabStop = False
        Me._Frame2_8.Text = "Discounts"
        Me._optDiscAreAmts_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_8.Checked = True
        Me._optDiscAreAmts_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_8.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_8.Name = "_optDiscAreAmts_8"
        Me._optDiscAreAmts_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_8.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_8.TabIndex = 81
        Me._optDiscAreAmts_8.TabStop = True
        Me._optDiscAreAmts_8.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_8.Text = "Are Amounts not %"
        Me._optDiscAreAmts_8.UseVisualStyleBackColor = False
        Me._Frame1_8.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_8.Controls.Add(Me._txtCartTaxItem_8)
        Me._Frame1_8.Controls.Add(Me._txtCartShippingItem_8)
        Me._Frame1_8.Controls.Add(Me._lbl_34)
        Me._Frame1_8.Controls.Add(Me._lbl_33)
        Me._Frame1_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_8.Location = New System.Drawing.Point(677, 16)
        Me._Frame1_8.Name = "_Frame1_8"
        Me._Frame1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_8.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_8.TabIndex = 75
        Me._Frame1_8.TabStop = False
        Me._Frame1_8.Text = "Interface  Items "
        Me._lbl_34.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_34.Location = New System.Drawing.Point(8, 64)
        Me._lbl_34.Name = "_lbl_34"
        Me._lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_34.Size = New System.Drawing.Size(97, 17)
        Me._lbl_34.TabIndex = 79
        Me._lbl_34.Text = "Tax Item"
        Me._lbl_33.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_33.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_33.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_33.Location = New System.Drawing.Point(8, 24)
        Me._lbl_33.Name = "_lbl_33"
        Me._lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_33.Size = New System.Drawing.Size(105, 17)
        Me._lbl_33.TabIndex = 78
        Me._lbl_33.Text = "Shipping Item"
        Me._txtS_8.AcceptsReturn = True
        Me._txtS_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_8.Location = New System.Drawing.Point(415, 380)
        Me._txtS_8.MaxLength = 0
        Me._txtS_8.Name = "_txtS_8"
        Me._txtS_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_8.Size = New System.Drawing.Size(41, 20)
        Me._txtS_8.TabIndex = 74
        Me._txtS_8.Tag = "txtS"
        Me._txtS_8.Text = "{TAB}"
        Me._txtS_8.Visible = False
        Me._SSTab1_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage9.Controls.Add(Me._fraBase_9)
        Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
        Me._SSTab1_TabPage9.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage9.TabIndex = 9
        Me._SSTab1_TabPage9.Text = "Tab 9"
        Me._fraBase_9.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_9.Controls.Add(Me._lstOptsStore_9)
        Me._fraBase_9.Controls.Add(Me._Frame2_9)
        Me._fraBase_9.Controls.Add(Me._Frame1_9)
        Me._fraBase_9.Controls.Add(Me._txtS_9)
        Me._fraBase_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_9.Location = New System.Drawing.Point(5, 3)
        Me._fraBase_9.Name = "_fraBase_9"
        Me._fraBase_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_9.Size = New System.Drawing.Size(828, 513)
        Me._fraBase_9.TabIndex = 85
        Me._fraBase_9.TabStop = False
        Me._lstOptsStore_9.CheckOnClick = True
        Me._lstOptsStore_9.FormattingEnabled = True
        Me._lstOptsStore_9.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "DON'T Flag Order if IGNORED", "Ignore Tax Difference warning msg", "Do NOT get COST (for some carts)", "Do SKU Query in Store First"})
        Me._lstOptsStore_9.Location = New System.Drawing.Point(285, 10)
        Me._lstOptsStore_9.Name = "_lstOptsStore_9"
        Me._lstOptsStore_9.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_9.TabIndex = 389
        Me._lstOptsStore_9.Tag = "lstOptsStore"
        Me._Frame2_9.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_9.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_9)
        Me._Frame2_9.Controls.Add(Me._optDiscArePCButCalcAmt_9)
        Me._Frame2_9.Controls.Add(Me._optDiscArePCLetQBCalc_9)
        Me._Frame2_9.Controls.Add(Me._optDiscAreAmts_9)
        Me._Frame2_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_9.Location = New System.Drawing.Point(6, 7)
        Me._Frame2_9.Name = "_Frame2_9"
        Me._Frame2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_9.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_9.TabIndex = 99
        Me._Frame2_9.TabStop = False
        Me._Frame2_9.Text = "Discounts"
        Me._optDiscAreAmts_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_9.Checked = True
        Me._optDiscAreAmts_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_9.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_9.Name = "_optDiscAreAmts_9"
        Me._optDiscAreAmts_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_9.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_9.TabIndex = 100
        Me._optDiscAreAmts_9.TabStop = True
        Me._optDiscAreAmts_9.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_9.Text = "Are Amounts not %"
        Me._optDiscAreAmts_9.UseVisualStyleBackColor = False
        Me._Frame1_9.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_9.Controls.Add(Me._txtCartTaxItem_9)
        Me._Frame1_9.Controls.Add(Me._txtCartShippingItem_9)
        Me._Frame1_9.Controls.Add(Me._lbl_38)
        Me._Frame1_9.Controls.Add(Me._lbl_37)
        Me._Frame1_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_9.Location = New System.Drawing.Point(685, 19)
        Me._Frame1_9.Name = "_Frame1_9"
        Me._Frame1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_9.Size = New System.Drawing.Size(137, 124)
        Me._Frame1_9.TabIndex = 94
        Me._Frame1_9.TabStop = False
        Me._Frame1_9.Text = "Interface  Items "
        Me._lbl_38.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_38.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_38.Location = New System.Drawing.Point(8, 64)
        Me._lbl_38.Name = "_lbl_38"
        Me._lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_38.Size = New System.Drawing.Size(97, 17)
        Me._lbl_38.TabIndex = 98
        Me._lbl_38.Text = "Tax Item"
        Me._lbl_37.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_37.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_37.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_37.Location = New System.Drawing.Point(8, 24)
        Me._lbl_37.Name = "_lbl_37"
        Me._lbl_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_37.Size = New System.Drawing.Size(105, 17)
        Me._lbl_37.TabIndex = 97
        Me._lbl_37.Text = "Shipping Item"
        Me._txtS_9.AcceptsReturn = True
        Me._txtS_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_9.Location = New System.Drawing.Point(664, 336)
        Me._txtS_9.MaxLength = 0
        Me._txtS_9.Name = "_txtS_9"
        Me._txtS_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_9.Size = New System.Drawing.Size(41, 20)
        Me._txtS_9.TabIndex = 93
        Me._txtS_9.Tag = "txtS"
        Me._txtS_9.Text = "{TAB}"
        Me._txtS_9.Visible = False
        Me._SSTab1_TabPage10.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage10.Controls.Add(Me._fraBase_10)
        Me._SSTab1_TabPage10.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage10.Name = "_SSTab1_TabPage10"
        Me._SSTab1_TabPage10.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage10.TabIndex = 10
        Me._SSTab1_TabPage10.Text = "Tab 10"
        Me._SSTab1_TabPage10.UseVisualStyleBackColor = True
        Me._fraBase_10.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_10.Controls.Add(Me._Frame2_10)
        Me._fraBase_10.Controls.Add(Me._Frame1_10)
        Me._fraBase_10.Controls.Add(Me._txtS_10)
        Me._fraBase_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_10.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_10.Name = "_fraBase_10"
        Me._fraBase_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_10.Size = New System.Drawing.Size(745, 417)
        Me._fraBase_10.TabIndex = 104
        Me._fraBase_10.TabStop = False
        Me._Frame2_10.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_10.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_10)
        Me._Frame2_10.Controls.Add(Me._optDiscArePCButCalcAmt_10)
        Me._Frame2_10.Controls.Add(Me._optDiscArePCLetQBCalc_10)
        Me._Frame2_10.Controls.Add(Me._optDiscAreAmts_10)
        Me._Frame2_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_10.Location = New System.Drawing.Point(24, 32)
        Me._Frame2_10.Name = "_Frame2_10"
        Me._Frame2_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_10.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_10.TabIndex = 118
        Me._Frame2_10.TabStop = False
        Me._Frame2_10.Text = "Discounts"
        Me._optDiscAreAmts_10.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_10.Checked = True
        Me._optDiscAreAmts_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_10.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_10.Name = "_optDiscAreAmts_10"
        Me._optDiscAreAmts_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_10.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_10.TabIndex = 119
        Me._optDiscAreAmts_10.TabStop = True
        Me._optDiscAreAmts_10.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_10.Text = "Are Amounts not %"
        Me._optDiscAreAmts_10.UseVisualStyleBackColor = False
        Me._Frame1_10.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_10.Controls.Add(Me._txtCartTaxItem_10)
        Me._Frame1_10.Controls.Add(Me._txtCartShippingItem_10)
        Me._Frame1_10.Controls.Add(Me._lbl_43)
        Me._Frame1_10.Controls.Add(Me._lbl_41)
        Me._Frame1_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_10.Location = New System.Drawing.Point(488, 24)
        Me._Frame1_10.Name = "_Frame1_10"
        Me._Frame1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_10.Size = New System.Drawing.Size(217, 121)
        Me._Frame1_10.TabIndex = 113
        Me._Frame1_10.TabStop = False
        Me._Frame1_10.Text = "Interface  Items "
        Me._lbl_43.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_43.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_43.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_43.Location = New System.Drawing.Point(8, 64)
        Me._lbl_43.Name = "_lbl_43"
        Me._lbl_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_43.Size = New System.Drawing.Size(97, 17)
        Me._lbl_43.TabIndex = 117
        Me._lbl_43.Text = "Tax Item"
        Me._lbl_41.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_41.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_41.Location = New System.Drawing.Point(8, 24)
        Me._lbl_41.Name = "_lbl_41"
        Me._lbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_41.Size = New System.Drawing.Size(105, 17)
        Me._lbl_41.TabIndex = 116
        Me._lbl_41.Text = "Shipping Item"
        Me._txtS_10.AcceptsReturn = True
        Me._txtS_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_10.Location = New System.Drawing.Point(664, 336)
        Me._txtS_10.MaxLength = 0
        Me._txtS_10.Name = "_txtS_10"
        Me._txtS_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_10.Size = New System.Drawing.Size(41, 20)
        Me._txtS_10.TabIndex = 112
        Me._txtS_10.Tag = "txtS"
        Me._txtS_10.Text = "{TAB}"
        Me._txtS_10.Visible = False
        Me._SSTab1_TabPage11.Controls.Add(Me._fraBase_11)
        Me._SSTab1_TabPage11.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage11.Name = "_SSTab1_TabPage11"
        Me._SSTab1_TabPage11.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage11.TabIndex = 11
        Me._SSTab1_TabPage11.Text = "Tab 11"
        Me._SSTab1_TabPage11.UseVisualStyleBackColor = True
        Me._fraBase_11.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_11.Controls.Add(Me._Frame2_11)
        Me._fraBase_11.Controls.Add(Me._Frame1_11)
        Me._fraBase_11.Controls.Add(Me._txtS_11)
        Me._fraBase_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_11.Location = New System.Drawing.Point(16, 116)
        Me._fraBase_11.Name = "_fraBase_11"
        Me._fraBase_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_11.Size = New System.Drawing.Size(745, 417)
        Me._fraBase_11.TabIndex = 123
        Me._fraBase_11.TabStop = False
        Me._Frame2_11.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_11.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_11)
        Me._Frame2_11.Controls.Add(Me._optDiscArePCButCalcAmt_11)
        Me._Frame2_11.Controls.Add(Me._optDiscArePCLetQBCalc_11)
        Me._Frame2_11.Controls.Add(Me._optDiscAreAmts_11)
        Me._Frame2_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_11.Location = New System.Drawing.Point(24, 32)
        Me._Frame2_11.Name = "_Frame2_11"
        Me._Frame2_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_11.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_11.TabIndex = 137
        Me._Frame2_11.TabStop = False
        Me._Frame2_11.Text = "Discounts"
        Me._optDiscAreAmts_11.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_11.Checked = True
        Me._optDiscAreAmts_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_11.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_11.Name = "_optDiscAreAmts_11"
        Me._optDiscAreAmts_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_11.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_11.TabIndex = 138
        Me._optDiscAreAmts_11.TabStop = True
        Me._optDiscAreAmts_11.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_11.Text = "Are Amounts not %"
        Me._optDiscAreAmts_11.UseVisualStyleBackColor = False
        Me._Frame1_11.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_11.Controls.Add(Me._txtCartTaxItem_11)
        Me._Frame1_11.Controls.Add(Me._txtCartShippingItem_11)
        Me._Frame1_11.Controls.Add(Me._lbl_47)
        Me._Frame1_11.Controls.Add(Me._lbl_46)
        Me._Frame1_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_11.Location = New System.Drawing.Point(488, 24)
        Me._Frame1_11.Name = "_Frame1_11"
        Me._Frame1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_11.Size = New System.Drawing.Size(217, 121)
        Me._Frame1_11.TabIndex = 132
        Me._Frame1_11.TabStop = False
        Me._Frame1_11.Text = "Interface  Items "
        Me._lbl_47.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_47.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_47.Location = New System.Drawing.Point(8, 64)
        Me._lbl_47.Name = "_lbl_47"
        Me._lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_47.Size = New System.Drawing.Size(97, 17)
        Me._lbl_47.TabIndex = 136
        Me._lbl_47.Text = "Tax Item"
        Me._lbl_46.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_46.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_46.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_46.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_46.Location = New System.Drawing.Point(8, 24)
        Me._lbl_46.Name = "_lbl_46"
        Me._lbl_46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_46.Size = New System.Drawing.Size(105, 17)
        Me._lbl_46.TabIndex = 135
        Me._lbl_46.Text = "Shipping Item"
        Me._txtS_11.AcceptsReturn = True
        Me._txtS_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_11.Location = New System.Drawing.Point(664, 336)
        Me._txtS_11.MaxLength = 0
        Me._txtS_11.Name = "_txtS_11"
        Me._txtS_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_11.Size = New System.Drawing.Size(41, 20)
        Me._txtS_11.TabIndex = 131
        Me._txtS_11.Tag = "txtS"
        Me._txtS_11.Text = "{TAB}"
        Me._txtS_11.Visible = False
        Me._SSTab1_TabPage12.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage12.Controls.Add(Me._fraBase_12)
        Me._SSTab1_TabPage12.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage12.Name = "_SSTab1_TabPage12"
        Me._SSTab1_TabPage12.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage12.TabIndex = 12
        Me._SSTab1_TabPage12.Text = "Tab 12"
        Me._SSTab1_TabPage12.UseVisualStyleBackColor = True
        Me._fraBase_12.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_12.Controls.Add(Me._txtS_12)
        Me._fraBase_12.Controls.Add(Me._Frame1_12)
        Me._fraBase_12.Controls.Add(Me._Frame2_12)
        Me._fraBase_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_12.Location = New System.Drawing.Point(16, 112)
        Me._fraBase_12.Name = "_fraBase_12"
        Me._fraBase_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_12.Size = New System.Drawing.Size(745, 417)
        Me._fraBase_12.TabIndex = 142
        Me._fraBase_12.TabStop = False
        Me._txtS_12.AcceptsReturn = True
        Me._txtS_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_12.Location = New System.Drawing.Point(664, 336)
        Me._txtS_12.MaxLength = 0
        Me._txtS_12.Name = "_txtS_12"
        Me._txtS_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_12.Size = New System.Drawing.Size(41, 20)
        Me._txtS_12.TabIndex = 160
        Me._txtS_12.Tag = "txtS"
        Me._txtS_12.Text = "{TAB}"
        Me._txtS_12.Visible = False
        Me._Frame1_12.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_12.Controls.Add(Me._txtCartShippingItem_12)
        Me._Frame1_12.Controls.Add(Me._txtCartTaxItem_12)
        Me._Frame1_12.Controls.Add(Me._lbl_51)
        Me._Frame1_12.Controls.Add(Me._lbl_50)
        Me._Frame1_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_12.Location = New System.Drawing.Point(488, 24)
        Me._Frame1_12.Name = "_Frame1_12"
        Me._Frame1_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_12.Size = New System.Drawing.Size(217, 121)
        Me._Frame1_12.TabIndex = 155
        Me._Frame1_12.TabStop = False
        Me._Frame1_12.Text = "Interface  Items "
        Me._lbl_51.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_51.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_51.Location = New System.Drawing.Point(8, 24)
        Me._lbl_51.Name = "_lbl_51"
        Me._lbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_51.Size = New System.Drawing.Size(105, 17)
        Me._lbl_51.TabIndex = 159
        Me._lbl_51.Text = "Shipping Item"
        Me._lbl_50.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_50.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_50.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_50.Location = New System.Drawing.Point(8, 64)
        Me._lbl_50.Name = "_lbl_50"
        Me._lbl_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_50.Size = New System.Drawing.Size(97, 17)
        Me._lbl_50.TabIndex = 158
        Me._lbl_50.Text = "Tax Item"
        Me._Frame2_12.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_12.Controls.Add(Me._optDiscAreAmts_12)
        Me._Frame2_12.Controls.Add(Me._optDiscArePCLetQBCalc_12)
        Me._Frame2_12.Controls.Add(Me._optDiscArePCButCalcAmt_12)
        Me._Frame2_12.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_12)
        Me._Frame2_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_12.Location = New System.Drawing.Point(24, 32)
        Me._Frame2_12.Name = "_Frame2_12"
        Me._Frame2_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_12.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_12.TabIndex = 150
        Me._Frame2_12.TabStop = False
        Me._Frame2_12.Text = "Discounts"
        Me._optDiscAreAmts_12.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_12.Checked = True
        Me._optDiscAreAmts_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_12.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_12.Name = "_optDiscAreAmts_12"
        Me._optDiscAreAmts_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_12.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_12.TabIndex = 154
        Me._optDiscAreAmts_12.TabStop = True
        Me._optDiscAreAmts_12.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_12.Text = "Are Amounts not %"
        Me._optDiscAreAmts_12.UseVisualStyleBackColor = False
        Me._SSTab1_TabPage13.Controls.Add(Me._fraBase_13)
        Me._SSTab1_TabPage13.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage13.Name = "_SSTab1_TabPage13"
        Me._SSTab1_TabPage13.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage13.TabIndex = 13
        Me._SSTab1_TabPage13.Text = "Tab 13"
        Me._SSTab1_TabPage13.UseVisualStyleBackColor = True
        Me._fraBase_13.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_13.Controls.Add(Me._txtS_13)
        Me._fraBase_13.Controls.Add(Me._Frame1_13)
        Me._fraBase_13.Controls.Add(Me._Frame2_13)
        Me._fraBase_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_13.Location = New System.Drawing.Point(8, 112)
        Me._fraBase_13.Name = "_fraBase_13"
        Me._fraBase_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_13.Size = New System.Drawing.Size(745, 417)
        Me._fraBase_13.TabIndex = 161
        Me._fraBase_13.TabStop = False
        Me._txtS_13.AcceptsReturn = True
        Me._txtS_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_13.Location = New System.Drawing.Point(664, 336)
        Me._txtS_13.MaxLength = 0
        Me._txtS_13.Name = "_txtS_13"
        Me._txtS_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_13.Size = New System.Drawing.Size(41, 20)
        Me._txtS_13.TabIndex = 179
        Me._txtS_13.Tag = "txtS"
        Me._txtS_13.Text = "{TAB}"
        Me._txtS_13.Visible = False
        Me._Frame1_13.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_13.Controls.Add(Me._txtCartShippingItem_13)
        Me._Frame1_13.Controls.Add(Me._txtCartTaxItem_13)
        Me._Frame1_13.Controls.Add(Me._lbl_55)
        Me._Frame1_13.Controls.Add(Me._lbl_54)
        Me._Frame1_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_13.Location = New System.Drawing.Point(488, 24)
        Me._Frame1_13.Name = "_Frame1_13"
        Me._Frame1_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_13.Size = New System.Drawing.Size(217, 121)
        Me._Frame1_13.TabIndex = 174
        Me._Frame1_13.TabStop = False
        Me._Frame1_13.Text = "Interface  Items "
        Me._lbl_55.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_55.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_55.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_55.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_55.Location = New System.Drawing.Point(8, 24)
        Me._lbl_55.Name = "_lbl_55"
        Me._lbl_55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_55.Size = New System.Drawing.Size(105, 17)
        Me._lbl_55.TabIndex = 178
        Me._lbl_55.Text = "Shipping Item"
        Me._lbl_54.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_54.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_54.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_54.Location = New System.Drawing.Point(8, 64)
        Me._lbl_54.Name = "_lbl_54"
        Me._lbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_54.Size = New System.Drawing.Size(97, 17)
        Me._lbl_54.TabIndex = 177
        Me._lbl_54.Text = "Tax Item"
        Me._Frame2_13.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_13.Controls.Add(Me._optDiscAreAmts_13)
        Me._Frame2_13.Controls.Add(Me._optDiscArePCLetQBCalc_13)
        Me._Frame2_13.Controls.Add(Me._optDiscArePCButCalcAmt_13)
        Me._Frame2_13.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_13)
        Me._Frame2_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_13.Location = New System.Drawing.Point(24, 32)
        Me._Frame2_13.Name = "_Frame2_13"
        Me._Frame2_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_13.Size = New System.Drawing.Size(273, 121)
        Me._Frame2_13.TabIndex = 169
        Me._Frame2_13.TabStop = False
        Me._Frame2_13.Text = "Discounts"
        Me._optDiscAreAmts_13.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscAreAmts_13.Checked = True
        Me._optDiscAreAmts_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscAreAmts_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscAreAmts_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscAreAmts_13.Location = New System.Drawing.Point(8, 16)
        Me._optDiscAreAmts_13.Name = "_optDiscAreAmts_13"
        Me._optDiscAreAmts_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscAreAmts_13.Size = New System.Drawing.Size(161, 21)
        Me._optDiscAreAmts_13.TabIndex = 173
        Me._optDiscAreAmts_13.TabStop = True
        Me._optDiscAreAmts_13.Tag = "optDiscAreAmts"
        Me._optDiscAreAmts_13.Text = "Are Amounts not %"
        Me._optDiscAreAmts_13.UseVisualStyleBackColor = False
        Me._SSTab1_TabPage14.Controls.Add(Me._fraBase_14)
        Me._SSTab1_TabPage14.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage14.Name = "_SSTab1_TabPage14"
        Me._SSTab1_TabPage14.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage14.TabIndex = 14
        Me._SSTab1_TabPage14.Text = "Tab 14"
        Me._SSTab1_TabPage14.UseVisualStyleBackColor = True
        Me._fraBase_14.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_14.Controls.Add(Me._txtS_14)
        Me._fraBase_14.Controls.Add(Me._Frame1_14)
        Me._fraBase_14.Controls.Add(Me._Frame2_14)
        Me._fraBase_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_14.Location = New System.Drawing.Point(16, 112)
        Me._fraBase_14.Name = "_fraBase_14"
        Me._fraBase_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_14.Size = New System.Drawing.Size(745, 417)
        Me._fraBase_14.TabIndex = 180
        Me._fraBase_14.TabStop = False
        Me._txtS_14.AcceptsReturn = True
        Me._txtS_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_14.Location = New System.Drawing.Point(664, 336)
        Me._txtS_14.MaxLength = 0
        Me._txtS_14.Name = "_txtS_14"
        Me._txtS_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_14.Size = New System.Drawing.Size(41, 20)
        Me._txtS_14.TabIndex = 198
        Me._txtS_14.Tag = "txtS"
        Me._txtS_14.Text = "{TAB}"
        Me._txtS_14.Visible = False
        Me._Frame1_14.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_14.Controls.Add(Me._txtCartShippingItem_14)
        Me._Frame1_14.Controls.Add(Me._txtCartTaxItem_14)
        Me._Frame1_14.Controls.Add(Me._lbl_59)
        Me._Frame1_14.Controls.Add(Me._lbl_58)
        Me._Frame1_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_14.Location = New System.Drawing.Point(488, 24)
        Me._Frame1_14.Name = "_Frame1_14"
        Me._Frame1_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_14.Size = New System.Drawing.Size(217, 121)
        Me._Frame1_14.TabIndex = 193
        Me._Frame1_14.TabStop = False
        Me._Frame1_14.Text = "Interface  Items "
        Me._lbl_59.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_59.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_59.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_59.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_59.Location = New System.Drawing.Point(8, 24)
        Me._lbl_59.Name = "_lbl_59"
        Me._lbl_59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_59.Size = New System.Drawing.Size(105, 17)
        Me._lbl_59.TabIndex = 197
        Me._lbl_59.Text = "Shipping Item"
        Me._lbl_58.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_58.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_58.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_58.Location = New System.Drawing.Point(8, 64)
        Me._lbl_58.Name = "_lbl_58"
        Me._lbl_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_58.Size = New System.Drawing.Size(97, 17)
        Me._lbl_58.TabIndex = 196
    End Sub
#End Region 
End Class
