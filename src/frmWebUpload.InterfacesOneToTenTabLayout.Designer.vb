Partial Class frmWebUpload
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Me._chkUpdateAutoActiveItems_9.TabIndex = 24
        Me._chkUpdateAutoActiveItems_9.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_9, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_9.UseVisualStyleBackColor = True
        Me._cmdDoUpdateThisStoreItems_9.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_9.Location = New System.Drawing.Point(99, 12)
        Me._cmdDoUpdateThisStoreItems_9.Name = "_cmdDoUpdateThisStoreItems_9"
        Me._cmdDoUpdateThisStoreItems_9.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_9.TabIndex = 36
        Me._cmdDoUpdateThisStoreItems_9.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_9.Text = "U"
        Me._cmdDoUpdateThisStoreItems_9.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me._chkUpdateQtyOnly_8)
        Me.GroupBox6.Controls.Add(Me._cboQtyIfNotPositive_8)
        Me.GroupBox6.Controls.Add(Me._cboInventoryCriteriaOp_8)
        Me.GroupBox6.Controls.Add(Me._cboInventoryCriteriaFld_8)
        Me.GroupBox6.Controls.Add(Me._cboInventoryIsQty_8)
        Me.GroupBox6.Controls.Add(Me._txtInventoryCriteriaVal_8)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me._lblUpdateChannelItems_8)
        Me.GroupBox6.Controls.Add(Me._chkAddAutoActiveItems_8)
        Me.GroupBox6.Controls.Add(Me._chkUpdateAutoActiveItems_8)
        Me.GroupBox6.Controls.Add(Me._cmdDoAddThisStoreItems_8)
        Me.GroupBox6.Controls.Add(Me._cmdDoUpdateThisStoreItems_8)
        Me.GroupBox6.Location = New System.Drawing.Point(10, 324)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(844, 33)
        Me.GroupBox6.TabIndex = 47
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Visible = False
        '
        '_chkUpdateQtyOnly_8
        '
        Me._chkUpdateQtyOnly_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_8.Location = New System.Drawing.Point(625, 7)
        Me._chkUpdateQtyOnly_8.Name = "_chkUpdateQtyOnly_8"
        Me._chkUpdateQtyOnly_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_8.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_8.TabIndex = 859
        Me._chkUpdateQtyOnly_8.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_8.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_8, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_8.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_8
        '
        Me._cboQtyIfNotPositive_8.FormattingEnabled = True
        Me._cboQtyIfNotPositive_8.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_8.Location = New System.Drawing.Point(748, 6)
        Me._cboQtyIfNotPositive_8.Name = "_cboQtyIfNotPositive_8"
        Me._cboQtyIfNotPositive_8.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_8.TabIndex = 44
        Me._cboQtyIfNotPositive_8.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_8, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_8
        '
        Me._cboInventoryCriteriaOp_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_8.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_8.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_8.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_8.Name = "_cboInventoryCriteriaOp_8"
        Me._cboInventoryCriteriaOp_8.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_8.TabIndex = 41
        Me._cboInventoryCriteriaOp_8.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_8, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_8
        '
        Me._cboInventoryCriteriaFld_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_8.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_8.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_8.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_8.Name = "_cboInventoryCriteriaFld_8"
        Me._cboInventoryCriteriaFld_8.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_8.TabIndex = 40
        Me._cboInventoryCriteriaFld_8.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_8, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_8
        '
        Me._cboInventoryIsQty_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_8.FormattingEnabled = True
        Me._cboInventoryIsQty_8.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_8.Location = New System.Drawing.Point(796, 8)
        Me._cboInventoryIsQty_8.Name = "_cboInventoryIsQty_8"
        Me._cboInventoryIsQty_8.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_8.TabIndex = 39
        Me._cboInventoryIsQty_8.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_8, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_8
        '
        Me._txtInventoryCriteriaVal_8.Location = New System.Drawing.Point(495, 8)
        Me._txtInventoryCriteriaVal_8.Name = "_txtInventoryCriteriaVal_8"
        Me._txtInventoryCriteriaVal_8.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_8.TabIndex = 37
        Me._txtInventoryCriteriaVal_8.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_8, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 15)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(13, 13)
        Me.Label18.TabIndex = 36
        Me.Label18.Text = "9"
        '
        '_lblUpdateChannelItems_8
        '
        Me._lblUpdateChannelItems_8.AutoSize = True
        Me._lblUpdateChannelItems_8.Location = New System.Drawing.Point(154, 12)
        Me._lblUpdateChannelItems_8.Name = "_lblUpdateChannelItems_8"
        Me._lblUpdateChannelItems_8.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_8.TabIndex = 15
        Me._lblUpdateChannelItems_8.Text = "Label6"
        '
        '_chkAddAutoActiveItems_8
        '
        Me._chkAddAutoActiveItems_8.AutoSize = True
        Me._chkAddAutoActiveItems_8.Checked = True
        Me._chkAddAutoActiveItems_8.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_8.Location = New System.Drawing.Point(60, 12)
        Me._chkAddAutoActiveItems_8.Name = "_chkAddAutoActiveItems_8"
        Me._chkAddAutoActiveItems_8.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_8.TabIndex = 28
        Me._chkAddAutoActiveItems_8.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_8, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_8.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_8
        '
        Me._chkUpdateAutoActiveItems_8.AutoSize = True
        Me._chkUpdateAutoActiveItems_8.Checked = True
        Me._chkUpdateAutoActiveItems_8.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_8.Location = New System.Drawing.Point(133, 12)
        Me._chkUpdateAutoActiveItems_8.Name = "_chkUpdateAutoActiveItems_8"
        Me._chkUpdateAutoActiveItems_8.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_8.TabIndex = 23
        Me._chkUpdateAutoActiveItems_8.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_8, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_8.UseVisualStyleBackColor = True
        '
        '_cmdDoAddThisStoreItems_8
        '
        Me._cmdDoAddThisStoreItems_8.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_8.Location = New System.Drawing.Point(26, 12)
        Me._cmdDoAddThisStoreItems_8.Name = "_cmdDoAddThisStoreItems_8"
        Me._cmdDoAddThisStoreItems_8.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_8.TabIndex = 34
        Me._cmdDoAddThisStoreItems_8.Tag = ""
        Me._cmdDoAddThisStoreItems_8.Text = "A"
        Me._cmdDoAddThisStoreItems_8.UseVisualStyleBackColor = False
        '
        '_cmdDoUpdateThisStoreItems_8
        '
        Me._cmdDoUpdateThisStoreItems_8.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_8.Location = New System.Drawing.Point(99, 7)
        Me._cmdDoUpdateThisStoreItems_8.Name = "_cmdDoUpdateThisStoreItems_8"
        Me._cmdDoUpdateThisStoreItems_8.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_8.TabIndex = 35
        Me._cmdDoUpdateThisStoreItems_8.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_8.Text = "U"
        Me._cmdDoUpdateThisStoreItems_8.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me._chkUpdateQtyOnly_7)
        Me.GroupBox7.Controls.Add(Me._cboQtyIfNotPositive_7)
        Me.GroupBox7.Controls.Add(Me._cboInventoryCriteriaOp_7)
        Me.GroupBox7.Controls.Add(Me._cboInventoryCriteriaFld_7)
        Me.GroupBox7.Controls.Add(Me._cboInventoryIsQty_7)
        Me.GroupBox7.Controls.Add(Me._txtInventoryCriteriaVal_7)
        Me.GroupBox7.Controls.Add(Me.Label20)
        Me.GroupBox7.Controls.Add(Me._lblUpdateChannelItems_7)
        Me.GroupBox7.Controls.Add(Me._chkAddAutoActiveItems_7)
        Me.GroupBox7.Controls.Add(Me._chkUpdateAutoActiveItems_7)
        Me.GroupBox7.Controls.Add(Me._cmdDoAddThisStoreItems_7)
        Me.GroupBox7.Controls.Add(Me._cmdDoUpdateThisStoreItems_7)
        Me.GroupBox7.Location = New System.Drawing.Point(10, 290)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(844, 33)
        Me.GroupBox7.TabIndex = 46
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Visible = False
        '
        '_chkUpdateQtyOnly_7
        '
        Me._chkUpdateQtyOnly_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_7.Location = New System.Drawing.Point(625, 13)
        Me._chkUpdateQtyOnly_7.Name = "_chkUpdateQtyOnly_7"
        Me._chkUpdateQtyOnly_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_7.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_7.TabIndex = 859
        Me._chkUpdateQtyOnly_7.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_7.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_7, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_7.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_7
        '
        Me._cboQtyIfNotPositive_7.FormattingEnabled = True
        Me._cboQtyIfNotPositive_7.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_7.Location = New System.Drawing.Point(748, 6)
        Me._cboQtyIfNotPositive_7.Name = "_cboQtyIfNotPositive_7"
        Me._cboQtyIfNotPositive_7.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_7.TabIndex = 44
        Me._cboQtyIfNotPositive_7.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_7, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_7
        '
        Me._cboInventoryCriteriaOp_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_7.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_7.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_7.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_7.Name = "_cboInventoryCriteriaOp_7"
        Me._cboInventoryCriteriaOp_7.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_7.TabIndex = 40
        Me._cboInventoryCriteriaOp_7.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_7, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_7
        '
        Me._cboInventoryCriteriaFld_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_7.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_7.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_7.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_7.Name = "_cboInventoryCriteriaFld_7"
        Me._cboInventoryCriteriaFld_7.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_7.TabIndex = 39
        Me._cboInventoryCriteriaFld_7.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_7, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_7
        '
        Me._cboInventoryIsQty_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_7.FormattingEnabled = True
        Me._cboInventoryIsQty_7.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_7.Location = New System.Drawing.Point(796, 9)
        Me._cboInventoryIsQty_7.Name = "_cboInventoryIsQty_7"
        Me._cboInventoryIsQty_7.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_7.TabIndex = 38
        Me._cboInventoryIsQty_7.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_7, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_7
        '
        Me._txtInventoryCriteriaVal_7.Location = New System.Drawing.Point(495, 10)
        Me._txtInventoryCriteriaVal_7.Name = "_txtInventoryCriteriaVal_7"
        Me._txtInventoryCriteriaVal_7.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_7.TabIndex = 36
        Me._txtInventoryCriteriaVal_7.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_7, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(13, 13)
        Me.Label20.TabIndex = 35
        Me.Label20.Text = "8"
        '
        '_lblUpdateChannelItems_7
        '
        Me._lblUpdateChannelItems_7.AutoSize = True
        Me._lblUpdateChannelItems_7.Location = New System.Drawing.Point(154, 7)
        Me._lblUpdateChannelItems_7.Name = "_lblUpdateChannelItems_7"
        Me._lblUpdateChannelItems_7.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_7.TabIndex = 13
        Me._lblUpdateChannelItems_7.Text = "Label6"
        '
        '_chkAddAutoActiveItems_7
        '
        Me._chkAddAutoActiveItems_7.AutoSize = True
        Me._chkAddAutoActiveItems_7.Checked = True
        Me._chkAddAutoActiveItems_7.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_7.Location = New System.Drawing.Point(60, 8)
        Me._chkAddAutoActiveItems_7.Name = "_chkAddAutoActiveItems_7"
        Me._chkAddAutoActiveItems_7.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_7.TabIndex = 27
        Me._chkAddAutoActiveItems_7.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_7, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_7.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_7
        '
        Me._chkUpdateAutoActiveItems_7.AutoSize = True
        Me._chkUpdateAutoActiveItems_7.Checked = True
        Me._chkUpdateAutoActiveItems_7.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_7.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_7.Name = "_chkUpdateAutoActiveItems_7"
        Me._chkUpdateAutoActiveItems_7.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_7.TabIndex = 22
        Me._chkUpdateAutoActiveItems_7.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_7, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_7.UseVisualStyleBackColor = True
        '
        '_cmdDoAddThisStoreItems_7
        '
        Me._cmdDoAddThisStoreItems_7.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_7.Location = New System.Drawing.Point(25, 5)
        Me._cmdDoAddThisStoreItems_7.Name = "_cmdDoAddThisStoreItems_7"
        Me._cmdDoAddThisStoreItems_7.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_7.TabIndex = 33
        Me._cmdDoAddThisStoreItems_7.Tag = ""
        Me._cmdDoAddThisStoreItems_7.Text = "A"
        Me._cmdDoAddThisStoreItems_7.UseVisualStyleBackColor = False
        '
        '_cmdDoUpdateThisStoreItems_7
        '
        Me._cmdDoUpdateThisStoreItems_7.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_7.Location = New System.Drawing.Point(99, 5)
        Me._cmdDoUpdateThisStoreItems_7.Name = "_cmdDoUpdateThisStoreItems_7"
        Me._cmdDoUpdateThisStoreItems_7.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_7.TabIndex = 34
        Me._cmdDoUpdateThisStoreItems_7.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_7.Text = "U"
        Me._cmdDoUpdateThisStoreItems_7.UseVisualStyleBackColor = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me._chkUpdateQtyOnly_6)
        Me.GroupBox8.Controls.Add(Me._cboQtyIfNotPositive_6)
        Me.GroupBox8.Controls.Add(Me._cboInventoryCriteriaOp_6)
        Me.GroupBox8.Controls.Add(Me._cboInventoryCriteriaFld_6)
        Me.GroupBox8.Controls.Add(Me._cboInventoryIsQty_6)
        Me.GroupBox8.Controls.Add(Me._txtInventoryCriteriaVal_6)
        Me.GroupBox8.Controls.Add(Me.Label22)
        Me.GroupBox8.Controls.Add(Me._lblUpdateChannelItems_6)
        Me.GroupBox8.Controls.Add(Me._chkAddAutoActiveItems_6)
        Me.GroupBox8.Controls.Add(Me._chkUpdateAutoActiveItems_6)
        Me.GroupBox8.Controls.Add(Me._cmdDoAddThisStoreItems_6)
        Me.GroupBox8.Controls.Add(Me._cmdDoUpdateThisStoreItems_6)
        Me.GroupBox8.Location = New System.Drawing.Point(10, 256)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(844, 33)
        Me.GroupBox8.TabIndex = 45
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Visible = False
        '
        '_chkUpdateQtyOnly_6
        '
        Me._chkUpdateQtyOnly_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_6.Location = New System.Drawing.Point(625, 11)
        Me._chkUpdateQtyOnly_6.Name = "_chkUpdateQtyOnly_6"
        Me._chkUpdateQtyOnly_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_6.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_6.TabIndex = 859
        Me._chkUpdateQtyOnly_6.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_6.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_6, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_6.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_6
        '
        Me._cboQtyIfNotPositive_6.FormattingEnabled = True
        Me._cboQtyIfNotPositive_6.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_6.Location = New System.Drawing.Point(748, 6)
        Me._cboQtyIfNotPositive_6.Name = "_cboQtyIfNotPositive_6"
        Me._cboQtyIfNotPositive_6.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_6.TabIndex = 44
        Me._cboQtyIfNotPositive_6.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_6, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_6
        '
        Me._cboInventoryCriteriaOp_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_6.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_6.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_6.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_6.Name = "_cboInventoryCriteriaOp_6"
        Me._cboInventoryCriteriaOp_6.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_6.TabIndex = 40
        Me._cboInventoryCriteriaOp_6.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_6, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_6
        '
        Me._cboInventoryCriteriaFld_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_6.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_6.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_6.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_6.Name = "_cboInventoryCriteriaFld_6"
        Me._cboInventoryCriteriaFld_6.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_6.TabIndex = 39
        Me._cboInventoryCriteriaFld_6.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_6, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_6
        '
        Me._cboInventoryIsQty_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_6.FormattingEnabled = True
        Me._cboInventoryIsQty_6.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_6.Location = New System.Drawing.Point(796, 7)
        Me._cboInventoryIsQty_6.Name = "_cboInventoryIsQty_6"
        Me._cboInventoryIsQty_6.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_6.TabIndex = 38
        Me._cboInventoryIsQty_6.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_6, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_6
        '
        Me._txtInventoryCriteriaVal_6.Location = New System.Drawing.Point(495, 9)
        Me._txtInventoryCriteriaVal_6.Name = "_txtInventoryCriteriaVal_6"
        Me._txtInventoryCriteriaVal_6.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_6.TabIndex = 36
        Me._txtInventoryCriteriaVal_6.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_6, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(6, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(13, 13)
        Me.Label22.TabIndex = 34
        Me.Label22.Text = "7"
        '
        '_lblUpdateChannelItems_6
        '
        Me._lblUpdateChannelItems_6.AutoSize = True
        Me._lblUpdateChannelItems_6.Location = New System.Drawing.Point(154, 7)
        Me._lblUpdateChannelItems_6.Name = "_lblUpdateChannelItems_6"
        Me._lblUpdateChannelItems_6.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_6.TabIndex = 11
        Me._lblUpdateChannelItems_6.Text = "Label6"
        '
        '_chkAddAutoActiveItems_6
        '
        Me._chkAddAutoActiveItems_6.AutoSize = True
        Me._chkAddAutoActiveItems_6.Checked = True
        Me._chkAddAutoActiveItems_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_6.Location = New System.Drawing.Point(60, 10)
        Me._chkAddAutoActiveItems_6.Name = "_chkAddAutoActiveItems_6"
        Me._chkAddAutoActiveItems_6.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_6.TabIndex = 26
        Me._chkAddAutoActiveItems_6.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_6, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_6.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_6
        '
        Me._chkUpdateAutoActiveItems_6.AutoSize = True
        Me._chkUpdateAutoActiveItems_6.Checked = True
        Me._chkUpdateAutoActiveItems_6.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_6.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_6.Name = "_chkUpdateAutoActiveItems_6"
        Me._chkUpdateAutoActiveItems_6.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_6.TabIndex = 21
        Me._chkUpdateAutoActiveItems_6.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_6, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_6.UseVisualStyleBackColor = True
        '
        '_cmdDoAddThisStoreItems_6
        '
        Me._cmdDoAddThisStoreItems_6.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_6.Location = New System.Drawing.Point(25, 7)
        Me._cmdDoAddThisStoreItems_6.Name = "_cmdDoAddThisStoreItems_6"
        Me._cmdDoAddThisStoreItems_6.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_6.TabIndex = 32
        Me._cmdDoAddThisStoreItems_6.Tag = ""
        Me._cmdDoAddThisStoreItems_6.Text = "A"
        Me._cmdDoAddThisStoreItems_6.UseVisualStyleBackColor = False
        '
        '_cmdDoUpdateThisStoreItems_6
        '
        Me._cmdDoUpdateThisStoreItems_6.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_6.Location = New System.Drawing.Point(99, 7)
        Me._cmdDoUpdateThisStoreItems_6.Name = "_cmdDoUpdateThisStoreItems_6"
        Me._cmdDoUpdateThisStoreItems_6.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_6.TabIndex = 33
        Me._cmdDoUpdateThisStoreItems_6.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_6.Text = "U"
        Me._cmdDoUpdateThisStoreItems_6.UseVisualStyleBackColor = False
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me._chkUpdateQtyOnly_5)
        Me.GroupBox9.Controls.Add(Me._cboQtyIfNotPositive_5)
        Me.GroupBox9.Controls.Add(Me._cboInventoryCriteriaOp_5)
        Me.GroupBox9.Controls.Add(Me._cboInventoryCriteriaFld_5)
        Me.GroupBox9.Controls.Add(Me._cboInventoryIsQty_5)
        Me.GroupBox9.Controls.Add(Me._txtInventoryCriteriaVal_5)
        Me.GroupBox9.Controls.Add(Me.Label24)
        Me.GroupBox9.Controls.Add(Me._lblUpdateChannelItems_5)
        Me.GroupBox9.Controls.Add(Me._chkAddAutoActiveItems_5)
        Me.GroupBox9.Controls.Add(Me._chkUpdateAutoActiveItems_5)
        Me.GroupBox9.Controls.Add(Me._cmdDoAddThisStoreItems_5)
        Me.GroupBox9.Controls.Add(Me._cmdDoUpdateThisStoreItems_5)
        Me.GroupBox9.Location = New System.Drawing.Point(10, 222)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(844, 33)
        Me.GroupBox9.TabIndex = 44
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Visible = False
        '
        '_chkUpdateQtyOnly_5
        '
        Me._chkUpdateQtyOnly_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_5.Location = New System.Drawing.Point(625, 13)
        Me._chkUpdateQtyOnly_5.Name = "_chkUpdateQtyOnly_5"
        Me._chkUpdateQtyOnly_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_5.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_5.TabIndex = 859
        Me._chkUpdateQtyOnly_5.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_5.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_5, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_5.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_5
        '
        Me._cboQtyIfNotPositive_5.FormattingEnabled = True
        Me._cboQtyIfNotPositive_5.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_5.Location = New System.Drawing.Point(748, 6)
        Me._cboQtyIfNotPositive_5.Name = "_cboQtyIfNotPositive_5"
        Me._cboQtyIfNotPositive_5.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_5.TabIndex = 44
        Me._cboQtyIfNotPositive_5.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_5, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_5
        '
        Me._cboInventoryCriteriaOp_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_5.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_5.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_5.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_5.Name = "_cboInventoryCriteriaOp_5"
        Me._cboInventoryCriteriaOp_5.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_5.TabIndex = 39
        Me._cboInventoryCriteriaOp_5.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_5, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_5
        '
        Me._cboInventoryCriteriaFld_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_5.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_5.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_5.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_5.Name = "_cboInventoryCriteriaFld_5"
        Me._cboInventoryCriteriaFld_5.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_5.TabIndex = 38
        Me._cboInventoryCriteriaFld_5.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_5, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_5
        '
        Me._cboInventoryIsQty_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_5.FormattingEnabled = True
        Me._cboInventoryIsQty_5.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_5.Location = New System.Drawing.Point(796, 7)
        Me._cboInventoryIsQty_5.Name = "_cboInventoryIsQty_5"
        Me._cboInventoryIsQty_5.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_5.TabIndex = 36
        Me._cboInventoryIsQty_5.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_5, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_5
        '
        Me._txtInventoryCriteriaVal_5.Location = New System.Drawing.Point(495, 10)
        Me._txtInventoryCriteriaVal_5.Name = "_txtInventoryCriteriaVal_5"
        Me._txtInventoryCriteriaVal_5.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_5.TabIndex = 34
        Me._txtInventoryCriteriaVal_5.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_5, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(13, 13)
        Me.Label24.TabIndex = 33
        Me.Label24.Text = "6"
        '
        '_lblUpdateChannelItems_5
        '
        Me._lblUpdateChannelItems_5.AutoSize = True
        Me._lblUpdateChannelItems_5.Location = New System.Drawing.Point(154, 10)
        Me._lblUpdateChannelItems_5.Name = "_lblUpdateChannelItems_5"
        Me._lblUpdateChannelItems_5.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_5.TabIndex = 9
        Me._lblUpdateChannelItems_5.Text = "Label6"
        '
        '_chkAddAutoActiveItems_5
        '
        Me._chkAddAutoActiveItems_5.AutoSize = True
        Me._chkAddAutoActiveItems_5.Checked = True
        Me._chkAddAutoActiveItems_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_5.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_5.Name = "_chkAddAutoActiveItems_5"
        Me._chkAddAutoActiveItems_5.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_5.TabIndex = 25
        Me._chkAddAutoActiveItems_5.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_5, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_5.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_5
        '
        Me._chkUpdateAutoActiveItems_5.AutoSize = True
        Me._chkUpdateAutoActiveItems_5.Checked = True
        Me._chkUpdateAutoActiveItems_5.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_5.Location = New System.Drawing.Point(133, 11)
        Me._chkUpdateAutoActiveItems_5.Name = "_chkUpdateAutoActiveItems_5"
        Me._chkUpdateAutoActiveItems_5.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_5.TabIndex = 20
        Me._chkUpdateAutoActiveItems_5.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_5, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_5.UseVisualStyleBackColor = True
        '
        '_cmdDoAddThisStoreItems_5
        '
        Me._cmdDoAddThisStoreItems_5.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_5.Location = New System.Drawing.Point(25, 7)
        Me._cmdDoAddThisStoreItems_5.Name = "_cmdDoAddThisStoreItems_5"
        Me._cmdDoAddThisStoreItems_5.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_5.TabIndex = 31
        Me._cmdDoAddThisStoreItems_5.Tag = ""
        Me._cmdDoAddThisStoreItems_5.Text = "A"
        Me._cmdDoAddThisStoreItems_5.UseVisualStyleBackColor = False
        '
        '_cmdDoUpdateThisStoreItems_5
        '
        Me._cmdDoUpdateThisStoreItems_5.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_5.Location = New System.Drawing.Point(99, 6)
        Me._cmdDoUpdateThisStoreItems_5.Name = "_cmdDoUpdateThisStoreItems_5"
        Me._cmdDoUpdateThisStoreItems_5.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_5.TabIndex = 32
        Me._cmdDoUpdateThisStoreItems_5.Tag = ""
        Me._cmdDoUpdateThisStoreItems_5.Text = "U"
        Me._cmdDoUpdateThisStoreItems_5.UseVisualStyleBackColor = False
        '
        '_fraUploadItems_4
        '
        Me._fraUploadItems_4.Controls.Add(Me._chkUpdateQtyOnly_4)
        Me._fraUploadItems_4.Controls.Add(Me._cboQtyIfNotPositive_4)
        Me._fraUploadItems_4.Controls.Add(Me._cboInventoryCriteriaOp_4)
        Me._fraUploadItems_4.Controls.Add(Me._cboInventoryCriteriaFld_4)
        Me._fraUploadItems_4.Controls.Add(Me._cboInventoryIsQty_4)
        Me._fraUploadItems_4.Controls.Add(Me._txtInventoryCriteriaVal_4)
        Me._fraUploadItems_4.Controls.Add(Me.Label14)
        Me._fraUploadItems_4.Controls.Add(Me._cmdDoAddThisStoreItems_4)
        Me._fraUploadItems_4.Controls.Add(Me._lblUpdateChannelItems_4)
        Me._fraUploadItems_4.Controls.Add(Me._chkAddAutoActiveItems_4)
        Me._fraUploadItems_4.Controls.Add(Me._chkUpdateAutoActiveItems_4)
        Me._fraUploadItems_4.Controls.Add(Me._cmdDoUpdateThisStoreItems_4)
        Me._fraUploadItems_4.Location = New System.Drawing.Point(10, 182)
        Me._fraUploadItems_4.Name = "_fraUploadItems_4"
        Me._fraUploadItems_4.Size = New System.Drawing.Size(844, 34)
        Me._fraUploadItems_4.TabIndex = 43
        Me._fraUploadItems_4.TabStop = False
        Me._fraUploadItems_4.Visible = False
        '
        '_chkUpdateQtyOnly_4
        '
        Me._chkUpdateQtyOnly_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_4.Location = New System.Drawing.Point(625, 13)
        Me._chkUpdateQtyOnly_4.Name = "_chkUpdateQtyOnly_4"
        Me._chkUpdateQtyOnly_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_4.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_4.TabIndex = 859
        Me._chkUpdateQtyOnly_4.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_4.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_4, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_4.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_4
        '
        Me._cboQtyIfNotPositive_4.FormattingEnabled = True
        Me._cboQtyIfNotPositive_4.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_4.Location = New System.Drawing.Point(748, 8)
        Me._cboQtyIfNotPositive_4.Name = "_cboQtyIfNotPositive_4"
        Me._cboQtyIfNotPositive_4.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_4.TabIndex = 43
        Me._cboQtyIfNotPositive_4.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_4, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_4
        '
        Me._cboInventoryCriteriaOp_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_4.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_4.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_4.Location = New System.Drawing.Point(442, 7)
        Me._cboInventoryCriteriaOp_4.Name = "_cboInventoryCriteriaOp_4"
        Me._cboInventoryCriteriaOp_4.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_4.TabIndex = 42
        Me._cboInventoryCriteriaOp_4.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_4, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_4
        '
        Me._cboInventoryCriteriaFld_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_4.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_4.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_4.Location = New System.Drawing.Point(340, 7)
        Me._cboInventoryCriteriaFld_4.Name = "_cboInventoryCriteriaFld_4"
        Me._cboInventoryCriteriaFld_4.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_4.TabIndex = 41
        Me._cboInventoryCriteriaFld_4.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_4, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_4
        '
        Me._cboInventoryIsQty_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_4.FormattingEnabled = True
        Me._cboInventoryIsQty_4.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_4.Location = New System.Drawing.Point(796, 8)
        Me._cboInventoryIsQty_4.Name = "_cboInventoryIsQty_4"
        Me._cboInventoryIsQty_4.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_4.TabIndex = 40
        Me._cboInventoryIsQty_4.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_4, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_4
        '
        Me._txtInventoryCriteriaVal_4.Location = New System.Drawing.Point(495, 7)
        Me._txtInventoryCriteriaVal_4.Name = "_txtInventoryCriteriaVal_4"
        Me._txtInventoryCriteriaVal_4.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_4.TabIndex = 38
        Me._txtInventoryCriteriaVal_4.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_4, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 10)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "5"
        '
        '_cmdDoAddThisStoreItems_4
        '
        Me._cmdDoAddThisStoreItems_4.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_4.Location = New System.Drawing.Point(24, 10)
        Me._cmdDoAddThisStoreItems_4.Name = "_cmdDoAddThisStoreItems_4"
        Me._cmdDoAddThisStoreItems_4.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_4.TabIndex = 35
        Me._cmdDoAddThisStoreItems_4.Tag = ""
        Me._cmdDoAddThisStoreItems_4.Text = "A"
        Me._cmdDoAddThisStoreItems_4.UseVisualStyleBackColor = False
        '
        '_lblUpdateChannelItems_4
        '
        Me._lblUpdateChannelItems_4.AutoSize = True
        Me._lblUpdateChannelItems_4.Location = New System.Drawing.Point(154, 11)
        Me._lblUpdateChannelItems_4.Name = "_lblUpdateChannelItems_4"
        Me._lblUpdateChannelItems_4.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_4.TabIndex = 17
        Me._lblUpdateChannelItems_4.Text = "Label6"
        '
        '_chkAddAutoActiveItems_4
        '
        Me._chkAddAutoActiveItems_4.AutoSize = True
        Me._chkAddAutoActiveItems_4.Checked = True
        Me._chkAddAutoActiveItems_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_4.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_4.Name = "_chkAddAutoActiveItems_4"
        Me._chkAddAutoActiveItems_4.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_4.TabIndex = 29
        Me._chkAddAutoActiveItems_4.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_4, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_4.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_4
        '
        Me._chkUpdateAutoActiveItems_4.AutoSize = True
        Me._chkUpdateAutoActiveItems_4.Checked = True
        Me._chkUpdateAutoActiveItems_4.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_4.Location = New System.Drawing.Point(133, 15)
        Me._chkUpdateAutoActiveItems_4.Name = "_chkUpdateAutoActiveItems_4"
        Me._chkUpdateAutoActiveItems_4.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_4.TabIndex = 24
        Me._chkUpdateAutoActiveItems_4.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_4, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_4.UseVisualStyleBackColor = True
        '
        '_cmdDoUpdateThisStoreItems_4
        '
        Me._cmdDoUpdateThisStoreItems_4.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_4.Location = New System.Drawing.Point(99, 12)
        Me._cmdDoUpdateThisStoreItems_4.Name = "_cmdDoUpdateThisStoreItems_4"
        Me._cmdDoUpdateThisStoreItems_4.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_4.TabIndex = 36
        Me._cmdDoUpdateThisStoreItems_4.Tag = ""
        Me._cmdDoUpdateThisStoreItems_4.Text = "U"
        Me.ToolTip1.SetToolTip(Me._cmdDoUpdateThisStoreItems_4, "Update for this store")
        Me._cmdDoUpdateThisStoreItems_4.UseVisualStyleBackColor = False
        '
        '_fraUploadItems_3
        '
        Me._fraUploadItems_3.Controls.Add(Me._chkUpdateQtyOnly_3)
        Me._fraUploadItems_3.Controls.Add(Me._cboQtyIfNotPositive_3)
        Me._fraUploadItems_3.Controls.Add(Me._cboInventoryCriteriaOp_3)
        Me._fraUploadItems_3.Controls.Add(Me._cboInventoryCriteriaFld_3)
        Me._fraUploadItems_3.Controls.Add(Me._cboInventoryIsQty_3)
        Me._fraUploadItems_3.Controls.Add(Me._txtInventoryCriteriaVal_3)
        Me._fraUploadItems_3.Controls.Add(Me.Label13)
        Me._fraUploadItems_3.Controls.Add(Me._lblUpdateChannelItems_3)
        Me._fraUploadItems_3.Controls.Add(Me._chkAddAutoActiveItems_3)
        Me._fraUploadItems_3.Controls.Add(Me._chkUpdateAutoActiveItems_3)
        Me._fraUploadItems_3.Controls.Add(Me._cmdDoAddThisStoreItems_3)
        Me._fraUploadItems_3.Controls.Add(Me._cmdDoUpdateThisStoreItems_3)
        Me._fraUploadItems_3.Location = New System.Drawing.Point(10, 148)
        Me._fraUploadItems_3.Name = "_fraUploadItems_3"
        Me._fraUploadItems_3.Size = New System.Drawing.Size(844, 33)
        Me._fraUploadItems_3.TabIndex = 42
        Me._fraUploadItems_3.TabStop = False
        Me._fraUploadItems_3.Visible = False
        '
        '_chkUpdateQtyOnly_3
        '
        Me._chkUpdateQtyOnly_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_3.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_3.Name = "_chkUpdateQtyOnly_3"
        Me._chkUpdateQtyOnly_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_3.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_3.TabIndex = 859
        Me._chkUpdateQtyOnly_3.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_3.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_3, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_3.UseVisualStyleBackColor = False
        '
        '_cboQtyIfNotPositive_3
        '
        Me._cboQtyIfNotPositive_3.FormattingEnabled = True
        Me._cboQtyIfNotPositive_3.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_3.Location = New System.Drawing.Point(748, 9)
        Me._cboQtyIfNotPositive_3.Name = "_cboQtyIfNotPositive_3"
        Me._cboQtyIfNotPositive_3.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_3.TabIndex = 42
        Me._cboQtyIfNotPositive_3.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_3, "Value to use if the quantity to update is zero or negative.")
        '
        '_cboInventoryCriteriaOp_3
        '
        Me._cboInventoryCriteriaOp_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_3.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_3.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_3.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_3.Name = "_cboInventoryCriteriaOp_3"
        Me._cboInventoryCriteriaOp_3.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_3.TabIndex = 41
        Me._cboInventoryCriteriaOp_3.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_3, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_3
        '
        Me._cboInventoryCriteriaFld_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_3.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_3.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_3.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_3.Name = "_cboInventoryCriteriaFld_3"
        Me._cboInventoryCriteriaFld_3.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_3.TabIndex = 40
        Me._cboInventoryCriteriaFld_3.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_3, "Criteria Field for uploading")
        '
        '_cboInventoryIsQty_3
        '
        Me._cboInventoryIsQty_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_3.FormattingEnabled = True
        Me._cboInventoryIsQty_3.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_3.Location = New System.Drawing.Point(796, 8)
        Me._cboInventoryIsQty_3.Name = "_cboInventoryIsQty_3"
        Me._cboInventoryIsQty_3.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_3.TabIndex = 39
        Me._cboInventoryIsQty_3.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_3, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        '
        '_txtInventoryCriteriaVal_3
        '
        Me._txtInventoryCriteriaVal_3.Location = New System.Drawing.Point(495, 8)
        Me._txtInventoryCriteriaVal_3.Name = "_txtInventoryCriteriaVal_3"
        Me._txtInventoryCriteriaVal_3.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_3.TabIndex = 37
        Me._txtInventoryCriteriaVal_3.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_3, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(13, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "4"
        '
        '_lblUpdateChannelItems_3
        '
        Me._lblUpdateChannelItems_3.AutoSize = True
        Me._lblUpdateChannelItems_3.Location = New System.Drawing.Point(154, 12)
        Me._lblUpdateChannelItems_3.Name = "_lblUpdateChannelItems_3"
        Me._lblUpdateChannelItems_3.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_3.TabIndex = 15
        Me._lblUpdateChannelItems_3.Text = "Label6"
        '
        '_chkAddAutoActiveItems_3
        '
        Me._chkAddAutoActiveItems_3.AutoSize = True
        Me._chkAddAutoActiveItems_3.Checked = True
        Me._chkAddAutoActiveItems_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_3.Location = New System.Drawing.Point(60, 12)
        Me._chkAddAutoActiveItems_3.Name = "_chkAddAutoActiveItems_3"
        Me._chkAddAutoActiveItems_3.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_3.TabIndex = 28
        Me._chkAddAutoActiveItems_3.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_3, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_3.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_3
        '
        Me._chkUpdateAutoActiveItems_3.AutoSize = True
        Me._chkUpdateAutoActiveItems_3.Checked = True
        Me._chkUpdateAutoActiveItems_3.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_3.Location = New System.Drawing.Point(133, 12)
        Me._chkUpdateAutoActiveItems_3.Name = "_chkUpdateAutoActiveItems_3"
        Me._chkUpdateAutoActiveItems_3.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_3.TabIndex = 23
        Me._chkUpdateAutoActiveItems_3.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_3, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_3.UseVisualStyleBackColor = True
        '
        '_cmdDoAddThisStoreItems_3
        '
        Me._cmdDoAddThisStoreItems_3.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_3.Location = New System.Drawing.Point(26, 12)
        Me._cmdDoAddThisStoreItems_3.Name = "_cmdDoAddThisStoreItems_3"
        Me._cmdDoAddThisStoreItems_3.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_3.TabIndex = 34
        Me._cmdDoAddThisStoreItems_3.Tag = ""
        Me._cmdDoAddThisStoreItems_3.Text = "A"
        Me._cmdDoAddThisStoreItems_3.UseVisualStyleBackColor = False
        '
        '_cmdDoUpdateThisStoreItems_3
        '
        Me._cmdDoUpdateThisStoreItems_3.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_3.Location = New System.Drawing.Point(99, 7)
        Me._cmdDoUpdateThisStoreItems_3.Name = "_cmdDoUpdateThisStoreItems_3"
        Me._cmdDoUpdateThisStoreItems_3.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_3.TabIndex = 35
        Me._cmdDoUpdateThisStoreItems_3.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_3.Text = "U"
        Me._cmdDoUpdateThisStoreItems_3.UseVisualStyleBackColor = False
        '
        '_fraUploadItems_2
        '
        Me._fraUploadItems_2.Controls.Add(Me._chkUpdateQtyOnly_2)
        Me._fraUploadItems_2.Controls.Add(Me._cboQtyIfNotPositive_2)
        Me._fraUploadItems_2.Controls.Add(Me._cboInventoryCriteriaOp_2)
        Me._fraUploadItems_2.Controls.Add(Me._cboInventoryCriteriaFld_2)
        Me._fraUploadItems_2.Controls.Add(Me._cboInventoryIsQty_2)
        Me._fraUploadItems_2.Controls.Add(Me._txtInventoryCriteriaVal_2)
        Me._fraUploadItems_2.Controls.Add(Me.Label12)
        Me._fraUploadItems_2.Controls.Add(Me._lblUpdateChannelItems_2)
        Me._fraUploadItems_2.Controls.Add(Me._chkAddAutoActiveItems_2)
        Me._fraUploadItems_2.Controls.Add(Me._chkUpdateAutoActiveItems_2)
        Me._fraUploadItems_2.Controls.Add(Me._cmdDoAddThisStoreItems_2)
        Me._fraUploadItems_2.Controls.Add(Me._cmdDoUpdateThisStoreItems_2)
        Me._fraUploadItems_2.Location = New System.Drawing.Point(10, 114)
        Me._fraUploadItems_2.Name = "_fraUploadItems_2"
        Me._fraUploadItems_2.Size = New System.Drawing.Size(844, 33)
        Me._fraUploadItems_2.TabIndex = 41
        Me._fraUploadItems_2.TabStop = False
        Me._fraUploadItems_2.Visible = False
        '
        '_chkUpdateQtyOnly_2
        '
        Me._chkUpdateQtyOnly_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_2.Location = New System.Drawing.Point(625, 7)
        Me._chkUpdateQtyOnly_2.Name = "_chkUpdateQtyOnly_2"
    End Sub
End Class
