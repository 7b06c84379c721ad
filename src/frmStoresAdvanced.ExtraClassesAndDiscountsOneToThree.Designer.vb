Partial Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart2()
        Me._Frame1_6.SuspendLayout()
		Me._SSTab1_TabPage7.SuspendLayout()
		Me._fraBase_7.SuspendLayout()
		Me._pnlUploadMultiStore_7.SuspendLayout()
		Me._grpUploadMultiStore_7.SuspendLayout()
		Me._grpUploadMultiStore620_7.SuspendLayout()
		Me.GroupBox12.SuspendLayout()
		Me.GroupBox13.SuspendLayout()
		Me._Frame2_7.SuspendLayout()
		Me._Frame1_7.SuspendLayout()
		Me._SSTab1_TabPage8.SuspendLayout()
		Me._fraBase_8.SuspendLayout()
		Me.GroupBox17.SuspendLayout()
		Me.GroupBox18.SuspendLayout()
		Me._Frame2_8.SuspendLayout()
		Me._Frame1_8.SuspendLayout()
		Me._SSTab1_TabPage9.SuspendLayout()
		Me._fraBase_9.SuspendLayout()
		Me._Frame2_9.SuspendLayout()
		Me._Frame1_9.SuspendLayout()
		Me._SSTab1_TabPage10.SuspendLayout()
		Me._fraBase_10.SuspendLayout()
		Me._Frame2_10.SuspendLayout()
		Me._Frame1_10.SuspendLayout()
		Me._SSTab1_TabPage11.SuspendLayout()
		Me._fraBase_11.SuspendLayout()
		Me._Frame2_11.SuspendLayout()
		Me._Frame1_11.SuspendLayout()
		Me._SSTab1_TabPage12.SuspendLayout()
		Me._fraBase_12.SuspendLayout()
		Me._Frame1_12.SuspendLayout()
		Me._Frame2_12.SuspendLayout()
		Me._SSTab1_TabPage13.SuspendLayout()
		Me._fraBase_13.SuspendLayout()
		Me._Frame1_13.SuspendLayout()
		Me._Frame2_13.SuspendLayout()
		Me._SSTab1_TabPage14.SuspendLayout()
		Me._fraBase_14.SuspendLayout()
		Me._Frame1_14.SuspendLayout()
		Me._Frame2_14.SuspendLayout()
		Me.SuspendLayout()
		'
		'_fraOT_0
		'
		Me._fraOT_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraOT_0.Controls.Add(_fraOTClasses2_1)
		Me._fraOT_0.Controls.Add(_fraOTClasses1_0)
		Me._fraOT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOT_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOT_0.Location = New System.Drawing.Point(8, 360)
		Me._fraOT_0.Name = "_fraOT_0"
		Me._fraOT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOT_0.Size = New System.Drawing.Size(385, 121)
		Me._fraOT_0.TabIndex = 372
		Me._fraOT_0.TabStop = False
		Me._fraOT_0.Text = "OT Extra Classes (osCommerce like carts)"
		Me.ToolTip1.SetToolTip(Me._fraOT_0, "User Other Classes (Silver Edition or Better)")
		'
		'_fraOTClasses2_1
		'
		Me._fraOTClasses2_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses2_1.Controls.Add(_optStoreOTClassExtraOtherDisc2_0)
		Me._fraOTClasses2_1.Controls.Add(_optStoreOTClassExtraOtherChg2_0)
		Me._fraOTClasses2_1.Controls.Add(_txtStoreOTClassExtra2_0)
		Me._fraOTClasses2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses2_1.Location = New System.Drawing.Point(8, 64)
		Me._fraOTClasses2_1.Name = "_fraOTClasses2_1"
		Me._fraOTClasses2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses2_1.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses2_1.TabIndex = 377
		Me._fraOTClasses2_1.TabStop = False
		Me._fraOTClasses2_1.Text = "Class Name                                                    Chg Disc"
		'
		'_optStoreOTClassExtraOtherDisc2_0
		'
		Me._optStoreOTClassExtraOtherDisc2_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc2_0.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc2_0.Name = "_optStoreOTClassExtraOtherDisc2_0"
		Me._optStoreOTClassExtraOtherDisc2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc2_0.Size = New System.Drawing.Size(17, 21)
		Me._optStoreOTClassExtraOtherDisc2_0.TabIndex = 380
		Me._optStoreOTClassExtraOtherDisc2_0.TabStop = True
		Me._optStoreOTClassExtraOtherDisc2_0.Tag = "optStoreOTClassExtraDisc2"
		Me._optStoreOTClassExtraOtherDisc2_0.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc2_0, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc2_0.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherChg2_0
		'
		Me._optStoreOTClassExtraOtherChg2_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg2_0.Checked = True
		Me._optStoreOTClassExtraOtherChg2_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg2_0.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg2_0.Name = "_optStoreOTClassExtraOtherChg2_0"
		Me._optStoreOTClassExtraOtherChg2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg2_0.Size = New System.Drawing.Size(18, 21)
		Me._optStoreOTClassExtraOtherChg2_0.TabIndex = 379
		Me._optStoreOTClassExtraOtherChg2_0.TabStop = True
		Me._optStoreOTClassExtraOtherChg2_0.Tag = "optStoreOTClassExtraChg2"
		Me._optStoreOTClassExtraOtherChg2_0.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg2_0, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg2_0.UseVisualStyleBackColor = False
		'
		'_txtStoreOTClassExtra2_0
		'
		Me._txtStoreOTClassExtra2_0.AcceptsReturn = True
		Me._txtStoreOTClassExtra2_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra2_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra2_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra2_0.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra2_0.MaxLength = 0
		Me._txtStoreOTClassExtra2_0.Name = "_txtStoreOTClassExtra2_0"
		Me._txtStoreOTClassExtra2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra2_0.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra2_0.TabIndex = 378
		Me._txtStoreOTClassExtra2_0.Tag = "txtStoreOTClassExtra2"
		'
		'_fraOTClasses1_0
		'
		Me._fraOTClasses1_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses1_0.Controls.Add(_txtStoreOTClassExtra1_0)
		Me._fraOTClasses1_0.Controls.Add(_optStoreOTClassExtraOtherChg1_0)
		Me._fraOTClasses1_0.Controls.Add(_optStoreOTClassExtraOtherDisc1_0)
		Me._fraOTClasses1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses1_0.Location = New System.Drawing.Point(8, 24)
		Me._fraOTClasses1_0.Name = "_fraOTClasses1_0"
		Me._fraOTClasses1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses1_0.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses1_0.TabIndex = 373
		Me._fraOTClasses1_0.TabStop = False
		Me._fraOTClasses1_0.Text = "Class Name                                                    Chg Disc"
		'
		'_txtStoreOTClassExtra1_0
		'
		Me._txtStoreOTClassExtra1_0.AcceptsReturn = True
		Me._txtStoreOTClassExtra1_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra1_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra1_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra1_0.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra1_0.MaxLength = 0
		Me._txtStoreOTClassExtra1_0.Name = "_txtStoreOTClassExtra1_0"
		Me._txtStoreOTClassExtra1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra1_0.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra1_0.TabIndex = 376
		Me._txtStoreOTClassExtra1_0.Tag = "txtStoreOTClassExtra1"
		'
		'_optStoreOTClassExtraOtherChg1_0
		'
		Me._optStoreOTClassExtraOtherChg1_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg1_0.Checked = True
		Me._optStoreOTClassExtraOtherChg1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg1_0.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg1_0.Name = "_optStoreOTClassExtraOtherChg1_0"
		Me._optStoreOTClassExtraOtherChg1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg1_0.Size = New System.Drawing.Size(18, 21)
		Me._optStoreOTClassExtraOtherChg1_0.TabIndex = 375
		Me._optStoreOTClassExtraOtherChg1_0.TabStop = True
		Me._optStoreOTClassExtraOtherChg1_0.Tag = "optStoreOTClassExtraChg1"
		Me._optStoreOTClassExtraOtherChg1_0.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg1_0, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg1_0.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherDisc1_0
		'
		Me._optStoreOTClassExtraOtherDisc1_0.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc1_0.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc1_0.Name = "_optStoreOTClassExtraOtherDisc1_0"
		Me._optStoreOTClassExtraOtherDisc1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc1_0.Size = New System.Drawing.Size(17, 21)
		Me._optStoreOTClassExtraOtherDisc1_0.TabIndex = 374
		Me._optStoreOTClassExtraOtherDisc1_0.TabStop = True
		Me._optStoreOTClassExtraOtherDisc1_0.Tag = "optStoreOTClassExtraDisc1"
		Me._optStoreOTClassExtraOtherDisc1_0.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc1_0, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc1_0.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalcSubtotal_0
		'
		Me._optDiscArePCLetQBCalcSubtotal_0.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalcSubtotal_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalcSubtotal_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalcSubtotal_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalcSubtotal_0.Location = New System.Drawing.Point(8, 59)
		Me._optDiscArePCLetQBCalcSubtotal_0.Name = "_optDiscArePCLetQBCalcSubtotal_0"
		Me._optDiscArePCLetQBCalcSubtotal_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalcSubtotal_0.Size = New System.Drawing.Size(249, 21)
		Me._optDiscArePCLetQBCalcSubtotal_0.TabIndex = 18
		Me._optDiscArePCLetQBCalcSubtotal_0.TabStop = True
		Me._optDiscArePCLetQBCalcSubtotal_0.Tag = "optDiscArePCLetQBCalcSubtotal"
		Me._optDiscArePCLetQBCalcSubtotal_0.Text = "Are % and needs subtotal item,then let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_0, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
		Me._optDiscArePCLetQBCalcSubtotal_0.UseVisualStyleBackColor = False
		'
		'_optDiscArePCButCalcAmt_0
		'
		Me._optDiscArePCButCalcAmt_0.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCButCalcAmt_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCButCalcAmt_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCButCalcAmt_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCButCalcAmt_0.Location = New System.Drawing.Point(8, 80)
		Me._optDiscArePCButCalcAmt_0.Name = "_optDiscArePCButCalcAmt_0"
		Me._optDiscArePCButCalcAmt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCButCalcAmt_0.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCButCalcAmt_0.TabIndex = 17
		Me._optDiscArePCButCalcAmt_0.TabStop = True
		Me._optDiscArePCButCalcAmt_0.Tag = "optDiscArePCButCalcAmt"
		Me._optDiscArePCButCalcAmt_0.Text = "Are % but calculate and use amount"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_0, "Discount is a % andbut let the program calculate amount not QB")
		Me._optDiscArePCButCalcAmt_0.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalc_0
		'
		Me._optDiscArePCLetQBCalc_0.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalc_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalc_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalc_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalc_0.Location = New System.Drawing.Point(8, 36)
		Me._optDiscArePCLetQBCalc_0.Name = "_optDiscArePCLetQBCalc_0"
		Me._optDiscArePCLetQBCalc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalc_0.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCLetQBCalc_0.TabIndex = 16
		Me._optDiscArePCLetQBCalc_0.TabStop = True
		Me._optDiscArePCLetQBCalc_0.Tag = "optDiscArePCLetQBCalc"
		Me._optDiscArePCLetQBCalc_0.Text = "Are % - Let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_0, "Discount is a % and let QB calculate amount")
		Me._optDiscArePCLetQBCalc_0.UseVisualStyleBackColor = False
		'
		'_optDiscAreAmts_0
		'
		Me._optDiscAreAmts_0.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscAreAmts_0.Checked = True
		Me._optDiscAreAmts_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscAreAmts_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscAreAmts_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscAreAmts_0.Location = New System.Drawing.Point(8, 16)
		Me._optDiscAreAmts_0.Name = "_optDiscAreAmts_0"
		Me._optDiscAreAmts_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscAreAmts_0.Size = New System.Drawing.Size(161, 21)
		Me._optDiscAreAmts_0.TabIndex = 15
		Me._optDiscAreAmts_0.TabStop = True
		Me._optDiscAreAmts_0.Tag = "optDiscAreAmts"
		Me._optDiscAreAmts_0.Text = "Amounts NOT %"
		Me.ToolTip1.SetToolTip(Me._optDiscAreAmts_0, "Check if discounts ARE amounts and not percentages")
		Me._optDiscAreAmts_0.UseVisualStyleBackColor = False
		'
		'_txtCartTaxItem_0
		'
		Me._txtCartTaxItem_0.AcceptsReturn = True
		Me._txtCartTaxItem_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartTaxItem_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartTaxItem_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartTaxItem_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartTaxItem_0.Location = New System.Drawing.Point(6, 78)
		Me._txtCartTaxItem_0.MaxLength = 0
		Me._txtCartTaxItem_0.Name = "_txtCartTaxItem_0"
		Me._txtCartTaxItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartTaxItem_0.Size = New System.Drawing.Size(136, 20)
		Me._txtCartTaxItem_0.TabIndex = 11
		Me._txtCartTaxItem_0.Tag = "txtCartTaxItem"
		Me._txtCartTaxItem_0.Text = "Tax"
		Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_0, "For carts that have special tax items")
		'
		'_txtCartShippingItem_0
		'
		Me._txtCartShippingItem_0.AcceptsReturn = True
		Me._txtCartShippingItem_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartShippingItem_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartShippingItem_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartShippingItem_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartShippingItem_0.Location = New System.Drawing.Point(6, 36)
		Me._txtCartShippingItem_0.MaxLength = 0
		Me._txtCartShippingItem_0.Name = "_txtCartShippingItem_0"
		Me._txtCartShippingItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartShippingItem_0.Size = New System.Drawing.Size(136, 20)
		Me._txtCartShippingItem_0.TabIndex = 10
		Me._txtCartShippingItem_0.Tag = "txtCartShippingItem"
		Me._txtCartShippingItem_0.Text = "Shipping"
		Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_0, "For carts that have special shipping items")
		'
		'_fraOT_1
		'
		Me._fraOT_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOT_1.Controls.Add(_fraOTClasses1_1)
		Me._fraOT_1.Controls.Add(_fraOTClasses2_0)
		Me._fraOT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOT_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOT_1.Location = New System.Drawing.Point(2, 335)
		Me._fraOT_1.Name = "_fraOT_1"
		Me._fraOT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOT_1.Size = New System.Drawing.Size(385, 121)
		Me._fraOT_1.TabIndex = 381
		Me._fraOT_1.TabStop = False
		Me._fraOT_1.Text = "OT Extra Classes (osCommerce like carts)"
		Me.ToolTip1.SetToolTip(Me._fraOT_1, "User Other Classes (Silver Edition or Better)")
		'
		'_fraOTClasses1_1
		'
		Me._fraOTClasses1_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses1_1.Controls.Add(_optStoreOTClassExtraOtherDisc1_1)
		Me._fraOTClasses1_1.Controls.Add(_optStoreOTClassExtraOtherChg1_1)
		Me._fraOTClasses1_1.Controls.Add(_txtStoreOTClassExtra1_1)
		Me._fraOTClasses1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses1_1.Location = New System.Drawing.Point(8, 24)
		Me._fraOTClasses1_1.Name = "_fraOTClasses1_1"
		Me._fraOTClasses1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses1_1.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses1_1.TabIndex = 386
		Me._fraOTClasses1_1.TabStop = False
		Me._fraOTClasses1_1.Text = "Class Name                                                    Chg Disc"
		'
		'_optStoreOTClassExtraOtherDisc1_1
		'
		Me._optStoreOTClassExtraOtherDisc1_1.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc1_1.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc1_1.Name = "_optStoreOTClassExtraOtherDisc1_1"
		Me._optStoreOTClassExtraOtherDisc1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc1_1.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherDisc1_1.TabIndex = 389
		Me._optStoreOTClassExtraOtherDisc1_1.TabStop = True
		Me._optStoreOTClassExtraOtherDisc1_1.Tag = "optStoreOTClassExtraDisc1"
		Me._optStoreOTClassExtraOtherDisc1_1.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc1_1, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc1_1.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherChg1_1
		'
		Me._optStoreOTClassExtraOtherChg1_1.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg1_1.Checked = True
		Me._optStoreOTClassExtraOtherChg1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg1_1.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg1_1.Name = "_optStoreOTClassExtraOtherChg1_1"
		Me._optStoreOTClassExtraOtherChg1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg1_1.Size = New System.Drawing.Size(14, 21)
		Me._optStoreOTClassExtraOtherChg1_1.TabIndex = 388
		Me._optStoreOTClassExtraOtherChg1_1.TabStop = True
		Me._optStoreOTClassExtraOtherChg1_1.Tag = "optStoreOTClassExtraChg1"
		Me._optStoreOTClassExtraOtherChg1_1.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg1_1, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg1_1.UseVisualStyleBackColor = False
		'
		'_txtStoreOTClassExtra1_1
		'
		Me._txtStoreOTClassExtra1_1.AcceptsReturn = True
		Me._txtStoreOTClassExtra1_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra1_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra1_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra1_1.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra1_1.MaxLength = 0
		Me._txtStoreOTClassExtra1_1.Name = "_txtStoreOTClassExtra1_1"
		Me._txtStoreOTClassExtra1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra1_1.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra1_1.TabIndex = 387
		Me._txtStoreOTClassExtra1_1.Tag = "txtStoreOTClassExtra1"
		'
		'_fraOTClasses2_0
		'
		Me._fraOTClasses2_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses2_0.Controls.Add(_txtStoreOTClassExtra2_1)
		Me._fraOTClasses2_0.Controls.Add(_optStoreOTClassExtraOtherChg2_1)
		Me._fraOTClasses2_0.Controls.Add(_optStoreOTClassExtraOtherDisc2_1)
		Me._fraOTClasses2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses2_0.Location = New System.Drawing.Point(8, 64)
		Me._fraOTClasses2_0.Name = "_fraOTClasses2_0"
		Me._fraOTClasses2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses2_0.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses2_0.TabIndex = 382
		Me._fraOTClasses2_0.TabStop = False
		Me._fraOTClasses2_0.Text = "Class Name                                                    Chg Disc"
		'
		'_txtStoreOTClassExtra2_1
		'
		Me._txtStoreOTClassExtra2_1.AcceptsReturn = True
		Me._txtStoreOTClassExtra2_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra2_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra2_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra2_1.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra2_1.MaxLength = 0
		Me._txtStoreOTClassExtra2_1.Name = "_txtStoreOTClassExtra2_1"
		Me._txtStoreOTClassExtra2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra2_1.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra2_1.TabIndex = 385
		Me._txtStoreOTClassExtra2_1.Tag = "txtStoreOTClassExtra2"
		'
		'_optStoreOTClassExtraOtherChg2_1
		'
		Me._optStoreOTClassExtraOtherChg2_1.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg2_1.Checked = True
		Me._optStoreOTClassExtraOtherChg2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg2_1.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg2_1.Name = "_optStoreOTClassExtraOtherChg2_1"
		Me._optStoreOTClassExtraOtherChg2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg2_1.Size = New System.Drawing.Size(18, 21)
		Me._optStoreOTClassExtraOtherChg2_1.TabIndex = 384
		Me._optStoreOTClassExtraOtherChg2_1.TabStop = True
		Me._optStoreOTClassExtraOtherChg2_1.Tag = "optStoreOTClassExtraChg2"
		Me._optStoreOTClassExtraOtherChg2_1.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg2_1, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg2_1.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherDisc2_1
		'
		Me._optStoreOTClassExtraOtherDisc2_1.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc2_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc2_1.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc2_1.Name = "_optStoreOTClassExtraOtherDisc2_1"
		Me._optStoreOTClassExtraOtherDisc2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc2_1.Size = New System.Drawing.Size(17, 21)
		Me._optStoreOTClassExtraOtherDisc2_1.TabIndex = 383
		Me._optStoreOTClassExtraOtherDisc2_1.TabStop = True
		Me._optStoreOTClassExtraOtherDisc2_1.Tag = "optStoreOTClassExtraDisc2"
		Me._optStoreOTClassExtraOtherDisc2_1.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc2_1, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc2_1.UseVisualStyleBackColor = False
		'
		'_txtCartShippingItem_1
		'
		Me._txtCartShippingItem_1.AcceptsReturn = True
		Me._txtCartShippingItem_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartShippingItem_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartShippingItem_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartShippingItem_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartShippingItem_1.Location = New System.Drawing.Point(4, 35)
		Me._txtCartShippingItem_1.MaxLength = 0
		Me._txtCartShippingItem_1.Name = "_txtCartShippingItem_1"
		Me._txtCartShippingItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartShippingItem_1.Size = New System.Drawing.Size(97, 20)
		Me._txtCartShippingItem_1.TabIndex = 239
		Me._txtCartShippingItem_1.Tag = "txtCartShippingItem"
		Me._txtCartShippingItem_1.Text = "Shipping"
		Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_1, "For carts that have special shipping items")
		'
		'_txtCartTaxItem_1
		'
		Me._txtCartTaxItem_1.AcceptsReturn = True
		Me._txtCartTaxItem_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartTaxItem_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartTaxItem_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartTaxItem_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartTaxItem_1.Location = New System.Drawing.Point(6, 77)
		Me._txtCartTaxItem_1.MaxLength = 0
		Me._txtCartTaxItem_1.Name = "_txtCartTaxItem_1"
		Me._txtCartTaxItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartTaxItem_1.Size = New System.Drawing.Size(95, 20)
		Me._txtCartTaxItem_1.TabIndex = 238
		Me._txtCartTaxItem_1.Tag = "txtCartTaxItem"
		Me._txtCartTaxItem_1.Text = "Tax"
		Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_1, "For carts that have special tax items")
		'
		'_optDiscAreAmts_1
		'
		Me._optDiscAreAmts_1.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscAreAmts_1.Checked = True
		Me._optDiscAreAmts_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscAreAmts_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscAreAmts_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscAreAmts_1.Location = New System.Drawing.Point(8, 16)
		Me._optDiscAreAmts_1.Name = "_optDiscAreAmts_1"
		Me._optDiscAreAmts_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscAreAmts_1.Size = New System.Drawing.Size(161, 21)
		Me._optDiscAreAmts_1.TabIndex = 236
		Me._optDiscAreAmts_1.TabStop = True
		Me._optDiscAreAmts_1.Tag = "optDiscAreAmts"
		Me._optDiscAreAmts_1.Text = "Amounts NOT %"
		Me.ToolTip1.SetToolTip(Me._optDiscAreAmts_1, "Check if discounts ARE amounts and not percentages")
		Me._optDiscAreAmts_1.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalc_1
		'
		Me._optDiscArePCLetQBCalc_1.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalc_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalc_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalc_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalc_1.Location = New System.Drawing.Point(8, 32)
		Me._optDiscArePCLetQBCalc_1.Name = "_optDiscArePCLetQBCalc_1"
		Me._optDiscArePCLetQBCalc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalc_1.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCLetQBCalc_1.TabIndex = 235
		Me._optDiscArePCLetQBCalc_1.TabStop = True
		Me._optDiscArePCLetQBCalc_1.Tag = "optDiscArePCLetQBCalc"
		Me._optDiscArePCLetQBCalc_1.Text = "Are % - Let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_1, "Discount is a % and let QB calculate amount")
		Me._optDiscArePCLetQBCalc_1.UseVisualStyleBackColor = False
		'
		'_optDiscArePCButCalcAmt_1
		'
		Me._optDiscArePCButCalcAmt_1.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCButCalcAmt_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCButCalcAmt_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCButCalcAmt_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCButCalcAmt_1.Location = New System.Drawing.Point(8, 77)
		Me._optDiscArePCButCalcAmt_1.Name = "_optDiscArePCButCalcAmt_1"
		Me._optDiscArePCButCalcAmt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCButCalcAmt_1.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCButCalcAmt_1.TabIndex = 234
		Me._optDiscArePCButCalcAmt_1.TabStop = True
		Me._optDiscArePCButCalcAmt_1.Tag = "optDiscArePCButCalcAmt"
		Me._optDiscArePCButCalcAmt_1.Text = "Are % but calculate and use amount"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_1, "Discount is a % andbut let the program calculate amount not QB")
		Me._optDiscArePCButCalcAmt_1.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalcSubtotal_1
		'
		Me._optDiscArePCLetQBCalcSubtotal_1.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalcSubtotal_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalcSubtotal_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalcSubtotal_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalcSubtotal_1.Location = New System.Drawing.Point(8, 59)
		Me._optDiscArePCLetQBCalcSubtotal_1.Name = "_optDiscArePCLetQBCalcSubtotal_1"
		Me._optDiscArePCLetQBCalcSubtotal_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalcSubtotal_1.Size = New System.Drawing.Size(249, 21)
		Me._optDiscArePCLetQBCalcSubtotal_1.TabIndex = 233
		Me._optDiscArePCLetQBCalcSubtotal_1.TabStop = True
		Me._optDiscArePCLetQBCalcSubtotal_1.Tag = "optDiscArePCLetQBCalcSubtotal"
		Me._optDiscArePCLetQBCalcSubtotal_1.Text = "Are % and needs subtotal item,then let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_1, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
		Me._optDiscArePCLetQBCalcSubtotal_1.UseVisualStyleBackColor = False
		'
		'_fraOT_2
		'
		Me._fraOT_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOT_2.Controls.Add(_fraOTClasses1_2)
		Me._fraOT_2.Controls.Add(_fraOTClasses2_2)
		Me._fraOT_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOT_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOT_2.Location = New System.Drawing.Point(16, 350)
		Me._fraOT_2.Name = "_fraOT_2"
		Me._fraOT_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOT_2.Size = New System.Drawing.Size(385, 121)
		Me._fraOT_2.TabIndex = 390
		Me._fraOT_2.TabStop = False
		Me._fraOT_2.Text = "OT Extra Classes (osCommerce like carts)"
		Me.ToolTip1.SetToolTip(Me._fraOT_2, "User Other Classes (Silver Edition or Better)")
		'
		'_fraOTClasses1_2
		'
		Me._fraOTClasses1_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses1_2.Controls.Add(_optStoreOTClassExtraOtherDisc1_2)
		Me._fraOTClasses1_2.Controls.Add(_optStoreOTClassExtraOtherChg1_2)
		Me._fraOTClasses1_2.Controls.Add(_txtStoreOTClassExtra1_2)
		Me._fraOTClasses1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses1_2.Location = New System.Drawing.Point(8, 24)
		Me._fraOTClasses1_2.Name = "_fraOTClasses1_2"
		Me._fraOTClasses1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses1_2.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses1_2.TabIndex = 395
		Me._fraOTClasses1_2.TabStop = False
		Me._fraOTClasses1_2.Text = "Class Name                                                    Chg Disc"
		'
		'_optStoreOTClassExtraOtherDisc1_2
		'
		Me._optStoreOTClassExtraOtherDisc1_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc1_2.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc1_2.Name = "_optStoreOTClassExtraOtherDisc1_2"
		Me._optStoreOTClassExtraOtherDisc1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc1_2.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherDisc1_2.TabIndex = 398
		Me._optStoreOTClassExtraOtherDisc1_2.TabStop = True
		Me._optStoreOTClassExtraOtherDisc1_2.Tag = "optStoreOTClassExtraDisc1"
		Me._optStoreOTClassExtraOtherDisc1_2.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc1_2, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc1_2.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherChg1_2
		'
		Me._optStoreOTClassExtraOtherChg1_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg1_2.Checked = True
		Me._optStoreOTClassExtraOtherChg1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg1_2.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg1_2.Name = "_optStoreOTClassExtraOtherChg1_2"
		Me._optStoreOTClassExtraOtherChg1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg1_2.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherChg1_2.TabIndex = 397
		Me._optStoreOTClassExtraOtherChg1_2.TabStop = True
		Me._optStoreOTClassExtraOtherChg1_2.Tag = "optStoreOTClassExtraChg1"
		Me._optStoreOTClassExtraOtherChg1_2.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg1_2, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg1_2.UseVisualStyleBackColor = False
		'
		'_txtStoreOTClassExtra1_2
		'
		Me._txtStoreOTClassExtra1_2.AcceptsReturn = True
		Me._txtStoreOTClassExtra1_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra1_2.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra1_2.MaxLength = 0
		Me._txtStoreOTClassExtra1_2.Name = "_txtStoreOTClassExtra1_2"
		Me._txtStoreOTClassExtra1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra1_2.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra1_2.TabIndex = 396
		Me._txtStoreOTClassExtra1_2.Tag = "txtStoreOTClassExtra1"
		'
		'_fraOTClasses2_2
		'
		Me._fraOTClasses2_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses2_2.Controls.Add(_txtStoreOTClassExtra2_2)
		Me._fraOTClasses2_2.Controls.Add(_optStoreOTClassExtraOtherChg2_2)
		Me._fraOTClasses2_2.Controls.Add(_optStoreOTClassExtraOtherDisc2_2)
		Me._fraOTClasses2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses2_2.Location = New System.Drawing.Point(8, 64)
		Me._fraOTClasses2_2.Name = "_fraOTClasses2_2"
		Me._fraOTClasses2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses2_2.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses2_2.TabIndex = 391
		Me._fraOTClasses2_2.TabStop = False
		Me._fraOTClasses2_2.Text = "Class Name                                                    Chg Disc"
		'
		'_txtStoreOTClassExtra2_2
		'
		Me._txtStoreOTClassExtra2_2.AcceptsReturn = True
		Me._txtStoreOTClassExtra2_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreOTClassExtra2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreOTClassExtra2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreOTClassExtra2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreOTClassExtra2_2.Location = New System.Drawing.Point(8, 16)
		Me._txtStoreOTClassExtra2_2.MaxLength = 0
		Me._txtStoreOTClassExtra2_2.Name = "_txtStoreOTClassExtra2_2"
		Me._txtStoreOTClassExtra2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreOTClassExtra2_2.Size = New System.Drawing.Size(201, 20)
		Me._txtStoreOTClassExtra2_2.TabIndex = 394
		Me._txtStoreOTClassExtra2_2.Tag = "txtStoreOTClassExtra2"
		'
		'_optStoreOTClassExtraOtherChg2_2
		'
		Me._optStoreOTClassExtraOtherChg2_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg2_2.Checked = True
		Me._optStoreOTClassExtraOtherChg2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg2_2.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg2_2.Name = "_optStoreOTClassExtraOtherChg2_2"
		Me._optStoreOTClassExtraOtherChg2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg2_2.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherChg2_2.TabIndex = 393
		Me._optStoreOTClassExtraOtherChg2_2.TabStop = True
		Me._optStoreOTClassExtraOtherChg2_2.Tag = "optStoreOTClassExtraChg2"
		Me._optStoreOTClassExtraOtherChg2_2.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherChg2_2, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherChg2_2.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherDisc2_2
		'
		Me._optStoreOTClassExtraOtherDisc2_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc2_2.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc2_2.Name = "_optStoreOTClassExtraOtherDisc2_2"
		Me._optStoreOTClassExtraOtherDisc2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc2_2.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherDisc2_2.TabIndex = 392
		Me._optStoreOTClassExtraOtherDisc2_2.TabStop = True
		Me._optStoreOTClassExtraOtherDisc2_2.Tag = "optStoreOTClassExtraDisc2"
		Me._optStoreOTClassExtraOtherDisc2_2.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc2_2, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc2_2.UseVisualStyleBackColor = False
		'
		'_txtCartShippingItem_2
		'
		Me._txtCartShippingItem_2.AcceptsReturn = True
		Me._txtCartShippingItem_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartShippingItem_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartShippingItem_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartShippingItem_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartShippingItem_2.Location = New System.Drawing.Point(8, 40)
		Me._txtCartShippingItem_2.MaxLength = 0
		Me._txtCartShippingItem_2.Name = "_txtCartShippingItem_2"
		Me._txtCartShippingItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartShippingItem_2.Size = New System.Drawing.Size(97, 20)
		Me._txtCartShippingItem_2.TabIndex = 271
		Me._txtCartShippingItem_2.Tag = "txtCartShippingItem"
		Me._txtCartShippingItem_2.Text = "Shipping"
		Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_2, "For carts that have special shipping items")
		'
		'_txtCartTaxItem_2
		'
		Me._txtCartTaxItem_2.AcceptsReturn = True
		Me._txtCartTaxItem_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtCartTaxItem_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtCartTaxItem_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtCartTaxItem_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtCartTaxItem_2.Location = New System.Drawing.Point(8, 80)
		Me._txtCartTaxItem_2.MaxLength = 0
		Me._txtCartTaxItem_2.Name = "_txtCartTaxItem_2"
		Me._txtCartTaxItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtCartTaxItem_2.Size = New System.Drawing.Size(81, 20)
		Me._txtCartTaxItem_2.TabIndex = 270
		Me._txtCartTaxItem_2.Tag = "txtCartTaxItem"
		Me._txtCartTaxItem_2.Text = "Tax"
		Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_2, "For carts that have special tax items")
		'
		'_optDiscAreAmts_2
		'
		Me._optDiscAreAmts_2.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscAreAmts_2.Checked = True
		Me._optDiscAreAmts_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscAreAmts_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscAreAmts_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscAreAmts_2.Location = New System.Drawing.Point(8, 16)
		Me._optDiscAreAmts_2.Name = "_optDiscAreAmts_2"
		Me._optDiscAreAmts_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscAreAmts_2.Size = New System.Drawing.Size(161, 21)
		Me._optDiscAreAmts_2.TabIndex = 268
		Me._optDiscAreAmts_2.TabStop = True
		Me._optDiscAreAmts_2.Tag = "optDiscAreAmts"
		Me._optDiscAreAmts_2.Text = "Amounts NOT %"
		Me.ToolTip1.SetToolTip(Me._optDiscAreAmts_2, "Check if discounts ARE amounts and not percentages")
		Me._optDiscAreAmts_2.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalc_2
		'
		Me._optDiscArePCLetQBCalc_2.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalc_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalc_2.Location = New System.Drawing.Point(8, 32)
		Me._optDiscArePCLetQBCalc_2.Name = "_optDiscArePCLetQBCalc_2"
		Me._optDiscArePCLetQBCalc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalc_2.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCLetQBCalc_2.TabIndex = 267
		Me._optDiscArePCLetQBCalc_2.TabStop = True
		Me._optDiscArePCLetQBCalc_2.Tag = "optDiscArePCLetQBCalc"
		Me._optDiscArePCLetQBCalc_2.Text = "Are % - Let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_2, "Discount is a % and let QB calculate amount")
		Me._optDiscArePCLetQBCalc_2.UseVisualStyleBackColor = False
		'
		'_optDiscArePCButCalcAmt_2
		'
		Me._optDiscArePCButCalcAmt_2.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCButCalcAmt_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCButCalcAmt_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCButCalcAmt_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCButCalcAmt_2.Location = New System.Drawing.Point(8, 80)
		Me._optDiscArePCButCalcAmt_2.Name = "_optDiscArePCButCalcAmt_2"
		Me._optDiscArePCButCalcAmt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCButCalcAmt_2.Size = New System.Drawing.Size(201, 21)
		Me._optDiscArePCButCalcAmt_2.TabIndex = 266
		Me._optDiscArePCButCalcAmt_2.TabStop = True
		Me._optDiscArePCButCalcAmt_2.Tag = "optDiscArePCButCalcAmt"
		Me._optDiscArePCButCalcAmt_2.Text = "Are % but calculate and use amount"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_2, "Discount is a % andbut let the program calculate amount not QB")
		Me._optDiscArePCButCalcAmt_2.UseVisualStyleBackColor = False
		'
		'_optDiscArePCLetQBCalcSubtotal_2
		'
		Me._optDiscArePCLetQBCalcSubtotal_2.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscArePCLetQBCalcSubtotal_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscArePCLetQBCalcSubtotal_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscArePCLetQBCalcSubtotal_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscArePCLetQBCalcSubtotal_2.Location = New System.Drawing.Point(8, 53)
		Me._optDiscArePCLetQBCalcSubtotal_2.Name = "_optDiscArePCLetQBCalcSubtotal_2"
		Me._optDiscArePCLetQBCalcSubtotal_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscArePCLetQBCalcSubtotal_2.Size = New System.Drawing.Size(249, 21)
		Me._optDiscArePCLetQBCalcSubtotal_2.TabIndex = 265
		Me._optDiscArePCLetQBCalcSubtotal_2.TabStop = True
		Me._optDiscArePCLetQBCalcSubtotal_2.Tag = "optDiscArePCLetQBCalcSubtotal"
		Me._optDiscArePCLetQBCalcSubtotal_2.Text = "Are % and needs subtotal item,then let QB calculate"
		Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_2, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
		Me._optDiscArePCLetQBCalcSubtotal_2.UseVisualStyleBackColor = False
		'
		'_fraOT_3
		'
		Me._fraOT_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraOT_3.Controls.Add(_fraOTClasses1_3)
		Me._fraOT_3.Controls.Add(_fraOTClasses2_3)
		Me._fraOT_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOT_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOT_3.Location = New System.Drawing.Point(16, 344)
		Me._fraOT_3.Name = "_fraOT_3"
		Me._fraOT_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOT_3.Size = New System.Drawing.Size(385, 121)
		Me._fraOT_3.TabIndex = 399
		Me._fraOT_3.TabStop = False
		Me._fraOT_3.Text = "OT Extra Classes (osCommerce like carts)"
		Me.ToolTip1.SetToolTip(Me._fraOT_3, "User Other Classes (Silver Edition or Better)")
		'
		'_fraOTClasses1_3
		'
		Me._fraOTClasses1_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraOTClasses1_3.Controls.Add(_optStoreOTClassExtraOtherDisc1_3)
		Me._fraOTClasses1_3.Controls.Add(_optStoreOTClassExtraOtherChg1_3)
		Me._fraOTClasses1_3.Controls.Add(_txtStoreOTClassExtra1_3)
		Me._fraOTClasses1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOTClasses1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOTClasses1_3.Location = New System.Drawing.Point(8, 24)
		Me._fraOTClasses1_3.Name = "_fraOTClasses1_3"
		Me._fraOTClasses1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOTClasses1_3.Size = New System.Drawing.Size(361, 41)
		Me._fraOTClasses1_3.TabIndex = 404
		Me._fraOTClasses1_3.TabStop = False
		Me._fraOTClasses1_3.Text = "Class Name                                                    Chg Disc"
		'
		'_optStoreOTClassExtraOtherDisc1_3
		'
		Me._optStoreOTClassExtraOtherDisc1_3.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherDisc1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherDisc1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherDisc1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherDisc1_3.Location = New System.Drawing.Point(248, 16)
		Me._optStoreOTClassExtraOtherDisc1_3.Name = "_optStoreOTClassExtraOtherDisc1_3"
		Me._optStoreOTClassExtraOtherDisc1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherDisc1_3.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherDisc1_3.TabIndex = 407
		Me._optStoreOTClassExtraOtherDisc1_3.TabStop = True
		Me._optStoreOTClassExtraOtherDisc1_3.Tag = "optStoreOTClassExtraDisc1"
		Me._optStoreOTClassExtraOtherDisc1_3.Text = "Option1"
		Me.ToolTip1.SetToolTip(Me._optStoreOTClassExtraOtherDisc1_3, "This is an Other Charge")
		Me._optStoreOTClassExtraOtherDisc1_3.UseVisualStyleBackColor = False
		'
		'_optStoreOTClassExtraOtherChg1_3
		'
		Me._optStoreOTClassExtraOtherChg1_3.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreOTClassExtraOtherChg1_3.Checked = True
		Me._optStoreOTClassExtraOtherChg1_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreOTClassExtraOtherChg1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreOTClassExtraOtherChg1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreOTClassExtraOtherChg1_3.Location = New System.Drawing.Point(224, 16)
		Me._optStoreOTClassExtraOtherChg1_3.Name = "_optStoreOTClassExtraOtherChg1_3"
		Me._optStoreOTClassExtraOtherChg1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreOTClassExtraOtherChg1_3.Size = New System.Drawing.Size(13, 21)
		Me._optStoreOTClassExtraOtherChg1_3.TabIndex = 406
		Me._optStoreOTClassExtraOtherChg1_3.TabStop = True
		Me._optStoreOTClassExtraOtherChg1_3.Tag = "optStoreOTClassExtraChg1"
		Me._optStoreOTClassExtraOtherChg1_3.Text = "Option1"
	End Sub
#End Region
End Class
