Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_7, "For carts that have special tax items")
        Me._txtCartShippingItem_7.AcceptsReturn = True
        Me._txtCartShippingItem_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_7.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_7.MaxLength = 0
        Me._txtCartShippingItem_7.Name = "_txtCartShippingItem_7"
        Me._txtCartShippingItem_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_7.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_7.TabIndex = 57
        Me._txtCartShippingItem_7.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_7.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_7, "For carts that have special shipping items")
        Me._optDiscArePCLetQBCalcSubtotal_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_8.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_8.Name = "_optDiscArePCLetQBCalcSubtotal_8"
        Me._optDiscArePCLetQBCalcSubtotal_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_8.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_8.TabIndex = 84
        Me._optDiscArePCLetQBCalcSubtotal_8.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_8.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_8.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_8, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_8.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_8.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_8.Name = "_optDiscArePCButCalcAmt_8"
        Me._optDiscArePCButCalcAmt_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_8.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_8.TabIndex = 83
        Me._optDiscArePCButCalcAmt_8.TabStop = True
        Me._optDiscArePCButCalcAmt_8.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_8.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_8, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_8.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalc_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_8.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_8.Name = "_optDiscArePCLetQBCalc_8"
        Me._optDiscArePCLetQBCalc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_8.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_8.TabIndex = 82
        Me._optDiscArePCLetQBCalc_8.TabStop = True
        Me._optDiscArePCLetQBCalc_8.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_8.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_8, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_8.UseVisualStyleBackColor = False
        Me._txtCartTaxItem_8.AcceptsReturn = True
        Me._txtCartTaxItem_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_8.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_8.MaxLength = 0
        Me._txtCartTaxItem_8.Name = "_txtCartTaxItem_8"
        Me._txtCartTaxItem_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_8.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_8.TabIndex = 77
        Me._txtCartTaxItem_8.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_8.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_8, "For carts that have special tax items")
        Me._txtCartShippingItem_8.AcceptsReturn = True
        Me._txtCartShippingItem_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_8.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_8.MaxLength = 0
        Me._txtCartShippingItem_8.Name = "_txtCartShippingItem_8"
        Me._txtCartShippingItem_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_8.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_8.TabIndex = 76
        Me._txtCartShippingItem_8.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_8.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_8, "For carts that have special shipping items")
        Me._optDiscArePCLetQBCalcSubtotal_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_9.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_9.Name = "_optDiscArePCLetQBCalcSubtotal_9"
        Me._optDiscArePCLetQBCalcSubtotal_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_9.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_9.TabIndex = 103
        Me._optDiscArePCLetQBCalcSubtotal_9.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_9.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_9.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_9, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_9.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_9.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_9.Name = "_optDiscArePCButCalcAmt_9"
        Me._optDiscArePCButCalcAmt_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_9.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_9.TabIndex = 102
        Me._optDiscArePCButCalcAmt_9.TabStop = True
        Me._optDiscArePCButCalcAmt_9.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_9.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_9, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_9.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalc_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_9.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_9.Name = "_optDiscArePCLetQBCalc_9"
        Me._optDiscArePCLetQBCalc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_9.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_9.TabIndex = 101
        Me._optDiscArePCLetQBCalc_9.TabStop = True
        Me._optDiscArePCLetQBCalc_9.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_9.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_9, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_9.UseVisualStyleBackColor = False
        Me._txtCartTaxItem_9.AcceptsReturn = True
        Me._txtCartTaxItem_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_9.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_9.MaxLength = 0
        Me._txtCartTaxItem_9.Name = "_txtCartTaxItem_9"
        Me._txtCartTaxItem_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_9.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_9.TabIndex = 96
        Me._txtCartTaxItem_9.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_9.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_9, "For carts that have special tax items")
        Me._txtCartShippingItem_9.AcceptsReturn = True
        Me._txtCartShippingItem_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_9.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_9.MaxLength = 0
        Me._txtCartShippingItem_9.Name = "_txtCartShippingItem_9"
        Me._txtCartShippingItem_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_9.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_9.TabIndex = 95
        Me._txtCartShippingItem_9.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_9.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_9, "For carts that have special shipping items")
        Me._optDiscArePCLetQBCalcSubtotal_10.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_10.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_10.Name = "_optDiscArePCLetQBCalcSubtotal_10"
        Me._optDiscArePCLetQBCalcSubtotal_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_10.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_10.TabIndex = 122
        Me._optDiscArePCLetQBCalcSubtotal_10.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_10.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_10.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_10, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_10.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_10.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_10.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_10.Name = "_optDiscArePCButCalcAmt_10"
        Me._optDiscArePCButCalcAmt_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_10.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_10.TabIndex = 121
        Me._optDiscArePCButCalcAmt_10.TabStop = True
        Me._optDiscArePCButCalcAmt_10.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_10.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_10, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_10.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalc_10.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_10.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_10.Name = "_optDiscArePCLetQBCalc_10"
        Me._optDiscArePCLetQBCalc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_10.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_10.TabIndex = 120
        Me._optDiscArePCLetQBCalc_10.TabStop = True
        Me._optDiscArePCLetQBCalc_10.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_10.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_10, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_10.UseVisualStyleBackColor = False
        Me._txtCartTaxItem_10.AcceptsReturn = True
        Me._txtCartTaxItem_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_10.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_10.MaxLength = 0
        Me._txtCartTaxItem_10.Name = "_txtCartTaxItem_10"
        Me._txtCartTaxItem_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_10.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_10.TabIndex = 115
        Me._txtCartTaxItem_10.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_10.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_10, "For carts that have special tax items")
        Me._txtCartShippingItem_10.AcceptsReturn = True
        Me._txtCartShippingItem_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_10.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_10.MaxLength = 0
        Me._txtCartShippingItem_10.Name = "_txtCartShippingItem_10"
        Me._txtCartShippingItem_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_10.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_10.TabIndex = 114
        Me._txtCartShippingItem_10.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_10.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_10, "For carts that have special shipping items")
        Me._optDiscArePCLetQBCalcSubtotal_11.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_11.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_11.Name = "_optDiscArePCLetQBCalcSubtotal_11"
        Me._optDiscArePCLetQBCalcSubtotal_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_11.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_11.TabIndex = 141
        Me._optDiscArePCLetQBCalcSubtotal_11.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_11.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_11.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_11, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_11.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_11.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_11.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_11.Name = "_optDiscArePCButCalcAmt_11"
        Me._optDiscArePCButCalcAmt_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_11.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_11.TabIndex = 140
        Me._optDiscArePCButCalcAmt_11.TabStop = True
        Me._optDiscArePCButCalcAmt_11.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_11.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_11, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_11.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalc_11.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_11.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_11.Name = "_optDiscArePCLetQBCalc_11"
        Me._optDiscArePCLetQBCalc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_11.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_11.TabIndex = 139
        Me._optDiscArePCLetQBCalc_11.TabStop = True
        Me._optDiscArePCLetQBCalc_11.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_11.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_11, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_11.UseVisualStyleBackColor = False
        Me._txtCartTaxItem_11.AcceptsReturn = True
        Me._txtCartTaxItem_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_11.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_11.MaxLength = 0
        Me._txtCartTaxItem_11.Name = "_txtCartTaxItem_11"
        Me._txtCartTaxItem_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_11.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_11.TabIndex = 134
        Me._txtCartTaxItem_11.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_11.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_11, "For carts that have special tax items")
        Me._txtCartShippingItem_11.AcceptsReturn = True
        Me._txtCartShippingItem_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_11.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_11.MaxLength = 0
        Me._txtCartShippingItem_11.Name = "_txtCartShippingItem_11"
        Me._txtCartShippingItem_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_11.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_11.TabIndex = 133
        Me._txtCartShippingItem_11.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_11.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_11, "For carts that have special shipping items")
        Me._txtCartShippingItem_12.AcceptsReturn = True
        Me._txtCartShippingItem_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_12.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_12.MaxLength = 0
        Me._txtCartShippingItem_12.Name = "_txtCartShippingItem_12"
        Me._txtCartShippingItem_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_12.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_12.TabIndex = 157
        Me._txtCartShippingItem_12.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_12.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_12, "For carts that have special shipping items")
        Me._txtCartTaxItem_12.AcceptsReturn = True
        Me._txtCartTaxItem_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_12.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_12.MaxLength = 0
        Me._txtCartTaxItem_12.Name = "_txtCartTaxItem_12"
        Me._txtCartTaxItem_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_12.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_12.TabIndex = 156
        Me._txtCartTaxItem_12.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_12.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_12, "For carts that have special tax items")
        Me._optDiscArePCLetQBCalc_12.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_12.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_12.Name = "_optDiscArePCLetQBCalc_12"
        Me._optDiscArePCLetQBCalc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_12.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_12.TabIndex = 153
        Me._optDiscArePCLetQBCalc_12.TabStop = True
        Me._optDiscArePCLetQBCalc_12.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_12.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_12, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_12.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_12.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_12.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_12.Name = "_optDiscArePCButCalcAmt_12"
        Me._optDiscArePCButCalcAmt_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_12.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_12.TabIndex = 152
        Me._optDiscArePCButCalcAmt_12.TabStop = True
        Me._optDiscArePCButCalcAmt_12.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_12.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_12, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_12.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalcSubtotal_12.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_12.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_12.Name = "_optDiscArePCLetQBCalcSubtotal_12"
        Me._optDiscArePCLetQBCalcSubtotal_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_12.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_12.TabIndex = 151
        Me._optDiscArePCLetQBCalcSubtotal_12.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_12.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_12.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_12, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_12.UseVisualStyleBackColor = False
        Me._txtCartShippingItem_13.AcceptsReturn = True
        Me._txtCartShippingItem_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_13.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_13.MaxLength = 0
        Me._txtCartShippingItem_13.Name = "_txtCartShippingItem_13"
        Me._txtCartShippingItem_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_13.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_13.TabIndex = 176
        Me._txtCartShippingItem_13.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_13.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_13, "For carts that have special shipping items")
        Me._txtCartTaxItem_13.AcceptsReturn = True
        Me._txtCartTaxItem_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_13.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_13.MaxLength = 0
        Me._txtCartTaxItem_13.Name = "_txtCartTaxItem_13"
        Me._txtCartTaxItem_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_13.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_13.TabIndex = 175
        Me._txtCartTaxItem_13.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_13.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_13, "For carts that have special tax items")
        Me._optDiscArePCLetQBCalc_13.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_13.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_13.Name = "_optDiscArePCLetQBCalc_13"
        Me._optDiscArePCLetQBCalc_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_13.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_13.TabIndex = 172
        Me._optDiscArePCLetQBCalc_13.TabStop = True
        Me._optDiscArePCLetQBCalc_13.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_13.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_13, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_13.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_13.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_13.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_13.Name = "_optDiscArePCButCalcAmt_13"
        Me._optDiscArePCButCalcAmt_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_13.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_13.TabIndex = 171
        Me._optDiscArePCButCalcAmt_13.TabStop = True
        Me._optDiscArePCButCalcAmt_13.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_13.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_13, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_13.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalcSubtotal_13.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_13.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_13.Name = "_optDiscArePCLetQBCalcSubtotal_13"
        Me._optDiscArePCLetQBCalcSubtotal_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_13.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_13.TabIndex = 170
        Me._optDiscArePCLetQBCalcSubtotal_13.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_13.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_13.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_13, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_13.UseVisualStyleBackColor = False
        Me._txtCartShippingItem_14.AcceptsReturn = True
        Me._txtCartShippingItem_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartShippingItem_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartShippingItem_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartShippingItem_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartShippingItem_14.Location = New System.Drawing.Point(8, 40)
        Me._txtCartShippingItem_14.MaxLength = 0
        Me._txtCartShippingItem_14.Name = "_txtCartShippingItem_14"
        Me._txtCartShippingItem_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartShippingItem_14.Size = New System.Drawing.Size(97, 20)
        Me._txtCartShippingItem_14.TabIndex = 195
        Me._txtCartShippingItem_14.Tag = "txtCartShippingItem"
        Me._txtCartShippingItem_14.Text = "Shipping"
        Me.ToolTip1.SetToolTip(Me._txtCartShippingItem_14, "For carts that have special shipping items")
        Me._txtCartTaxItem_14.AcceptsReturn = True
        Me._txtCartTaxItem_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartTaxItem_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartTaxItem_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartTaxItem_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartTaxItem_14.Location = New System.Drawing.Point(8, 80)
        Me._txtCartTaxItem_14.MaxLength = 0
        Me._txtCartTaxItem_14.Name = "_txtCartTaxItem_14"
        Me._txtCartTaxItem_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartTaxItem_14.Size = New System.Drawing.Size(81, 20)
        Me._txtCartTaxItem_14.TabIndex = 194
        Me._txtCartTaxItem_14.Tag = "txtCartTaxItem"
        Me._txtCartTaxItem_14.Text = "Tax"
        Me.ToolTip1.SetToolTip(Me._txtCartTaxItem_14, "For carts that have special tax items")
        Me._optDiscArePCLetQBCalc_14.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalc_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalc_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalc_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalc_14.Location = New System.Drawing.Point(8, 35)
        Me._optDiscArePCLetQBCalc_14.Name = "_optDiscArePCLetQBCalc_14"
        Me._optDiscArePCLetQBCalc_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalc_14.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCLetQBCalc_14.TabIndex = 191
        Me._optDiscArePCLetQBCalc_14.TabStop = True
        Me._optDiscArePCLetQBCalc_14.Tag = "optDiscArePCLetQBCalc"
        Me._optDiscArePCLetQBCalc_14.Text = "Are % let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalc_14, "Discount is a % and let QB calculate amount")
        Me._optDiscArePCLetQBCalc_14.UseVisualStyleBackColor = False
        Me._optDiscArePCButCalcAmt_14.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCButCalcAmt_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCButCalcAmt_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCButCalcAmt_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCButCalcAmt_14.Location = New System.Drawing.Point(8, 72)
        Me._optDiscArePCButCalcAmt_14.Name = "_optDiscArePCButCalcAmt_14"
        Me._optDiscArePCButCalcAmt_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCButCalcAmt_14.Size = New System.Drawing.Size(201, 21)
        Me._optDiscArePCButCalcAmt_14.TabIndex = 190
        Me._optDiscArePCButCalcAmt_14.TabStop = True
        Me._optDiscArePCButCalcAmt_14.Tag = "optDiscArePCButCalcAmt"
        Me._optDiscArePCButCalcAmt_14.Text = "Are % but calculate and use amount"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCButCalcAmt_14, "Discount is a % andbut let the program calculate amount not QB")
        Me._optDiscArePCButCalcAmt_14.UseVisualStyleBackColor = False
        Me._optDiscArePCLetQBCalcSubtotal_14.BackColor = System.Drawing.SystemColors.Control
        Me._optDiscArePCLetQBCalcSubtotal_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDiscArePCLetQBCalcSubtotal_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDiscArePCLetQBCalcSubtotal_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDiscArePCLetQBCalcSubtotal_14.Location = New System.Drawing.Point(8, 53)
        Me._optDiscArePCLetQBCalcSubtotal_14.Name = "_optDiscArePCLetQBCalcSubtotal_14"
        Me._optDiscArePCLetQBCalcSubtotal_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDiscArePCLetQBCalcSubtotal_14.Size = New System.Drawing.Size(249, 21)
        Me._optDiscArePCLetQBCalcSubtotal_14.TabIndex = 189
        Me._optDiscArePCLetQBCalcSubtotal_14.TabStop = True
        Me._optDiscArePCLetQBCalcSubtotal_14.Tag = "optDiscArePCLetQBCalcSubtotal"
        Me._optDiscArePCLetQBCalcSubtotal_14.Text = "Are % and subtotal item then let QB calculate"
        Me.ToolTip1.SetToolTip(Me._optDiscArePCLetQBCalcSubtotal_14, "Discount is a %,  let QB calculate from subtotal (Silver Edition or Better)")
        Me._optDiscArePCLetQBCalcSubtotal_14.UseVisualStyleBackColor = False
        Me._txtStoreTimeDiff_0.AcceptsReturn = True
        Me._txtStoreTimeDiff_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_0.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_0.MaxLength = 0
        Me._txtStoreTimeDiff_0.Name = "_txtStoreTimeDiff_0"
        Me._txtStoreTimeDiff_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_0.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_0.TabIndex = 79
        Me._txtStoreTimeDiff_0.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_0, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(8, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(129, 25)
        Me.Label22.TabIndex = 80
        Me.Label22.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label22, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._txtStoreTimeDiff_1.AcceptsReturn = True
        Me._txtStoreTimeDiff_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_1.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_1.MaxLength = 0
        Me._txtStoreTimeDiff_1.Name = "_txtStoreTimeDiff_1"
        Me._txtStoreTimeDiff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_1.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_1.TabIndex = 136
        Me._txtStoreTimeDiff_1.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_1, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(8, 16)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(129, 25)
        Me.Label23.TabIndex = 137
        Me.Label23.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label23, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._txtStoreTimeDiff_2.AcceptsReturn = True
        Me._txtStoreTimeDiff_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_2.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_2.MaxLength = 0
        Me._txtStoreTimeDiff_2.Name = "_txtStoreTimeDiff_2"
        Me._txtStoreTimeDiff_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_2.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_2.TabIndex = 193
        Me._txtStoreTimeDiff_2.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_2, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(8, 16)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(129, 25)
        Me.Label24.TabIndex = 194
        Me.Label24.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label24, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._txtStoreTimeDiff_4.AcceptsReturn = True
        Me._txtStoreTimeDiff_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_4.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_4.MaxLength = 0
        Me._txtStoreTimeDiff_4.Name = "_txtStoreTimeDiff_4"
        Me._txtStoreTimeDiff_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_4.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_4.TabIndex = 48
        Me._txtStoreTimeDiff_4.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_4, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(8, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(129, 25)
        Me.Label50.TabIndex = 50
        Me.Label50.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label50, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._txtStoreTimeDiff_3.AcceptsReturn = True
        Me._txtStoreTimeDiff_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_3.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_3.MaxLength = 0
        Me._txtStoreTimeDiff_3.Name = "_txtStoreTimeDiff_3"
        Me._txtStoreTimeDiff_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_3.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_3.TabIndex = 250
        Me._txtStoreTimeDiff_3.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_3, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(8, 16)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(129, 25)
        Me.Label41.TabIndex = 251
        Me.Label41.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label41, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._cboOptionNameSeparator_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_5.FormattingEnabled = True
        Me._cboOptionNameSeparator_5.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_5.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_5.Name = "_cboOptionNameSeparator_5"
        Me._cboOptionNameSeparator_5.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_5.TabIndex = 3
        Me._cboOptionNameSeparator_5.Tag = "cboOptionNameSeparator"
        Me.ToolTip1.SetToolTip(Me._cboOptionNameSeparator_5, "Option names, values are specified by this")
        Me._cboOptionsSeparator_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_5.FormattingEnabled = True
        Me._cboOptionsSeparator_5.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_5.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_5.Name = "_cboOptionsSeparator_5"
        Me._cboOptionsSeparator_5.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_5.TabIndex = 1
        Me._cboOptionsSeparator_5.Tag = "cboOptionsSeparator"
        Me.ToolTip1.SetToolTip(Me._cboOptionsSeparator_5, "Options are specified by this")
        Me._txtStoreTimeDiff_5.AcceptsReturn = True
        Me._txtStoreTimeDiff_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_5.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_5.MaxLength = 0
        Me._txtStoreTimeDiff_5.Name = "_txtStoreTimeDiff_5"
        Me._txtStoreTimeDiff_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_5.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_5.TabIndex = 79
        Me._txtStoreTimeDiff_5.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_5, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(8, 16)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(129, 25)
        Me.Label59.TabIndex = 80
        Me.Label59.Text = "Interface  - Local Time in Mins   OR"
        Me.ToolTip1.SetToolTip(Me.Label59, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me._txtStoreTimeDiff_6.AcceptsReturn = True
        Me._txtStoreTimeDiff_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_6.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_6.MaxLength = 0
        Me._txtStoreTimeDiff_6.Name = "_txtStoreTimeDiff_6"
        Me._txtStoreTimeDiff_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_6.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_6.TabIndex = 79
        Me._txtStoreTimeDiff_6.Tag = "txtStoreTimeDiff"
        Me.ToolTip1.SetToolTip(Me._txtStoreTimeDiff_6, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" & _
                "ific this is set to -3")
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(8, 16)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(129, 25)
        Me.Label62.TabIndex = 80
        Me.Label62.Text = "Interface  - Local Time in Mins   OR"

    End Sub
#End Region 
End Class
