Partial Class frmWebUpload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me._chkUpdateQtyOnly_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_2.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_2.TabIndex = 859
        Me._chkUpdateQtyOnly_2.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_2.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_2, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_2.UseVisualStyleBackColor = False
        Me._cboQtyIfNotPositive_2.FormattingEnabled = True
        Me._cboQtyIfNotPositive_2.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_2.Location = New System.Drawing.Point(748, 8)
        Me._cboQtyIfNotPositive_2.Name = "_cboQtyIfNotPositive_2"
        Me._cboQtyIfNotPositive_2.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_2.TabIndex = 41
        Me._cboQtyIfNotPositive_2.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_2, "Value to use if the quantity to update is zero or negative.")
        Me._cboInventoryCriteriaOp_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_2.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_2.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_2.Location = New System.Drawing.Point(442, 6)
        Me._cboInventoryCriteriaOp_2.Name = "_cboInventoryCriteriaOp_2"
        Me._cboInventoryCriteriaOp_2.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_2.TabIndex = 40
        Me._cboInventoryCriteriaOp_2.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_2, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_2.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_2.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_2.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_2.Name = "_cboInventoryCriteriaFld_2"
        Me._cboInventoryCriteriaFld_2.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_2.TabIndex = 39
        Me._cboInventoryCriteriaFld_2.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_2, "Criteria Field for uploading")
        Me._cboInventoryIsQty_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_2.FormattingEnabled = True
        Me._cboInventoryIsQty_2.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_2.Location = New System.Drawing.Point(796, 9)
        Me._cboInventoryIsQty_2.Name = "_cboInventoryIsQty_2"
        Me._cboInventoryIsQty_2.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_2.TabIndex = 38
        Me._cboInventoryIsQty_2.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_2, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me._txtInventoryCriteriaVal_2.Location = New System.Drawing.Point(495, 10)
        Me._txtInventoryCriteriaVal_2.Name = "_txtInventoryCriteriaVal_2"
        Me._txtInventoryCriteriaVal_2.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_2.TabIndex = 36
        Me._txtInventoryCriteriaVal_2.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_2, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 35
        Me.Label12.Text = "3"
        Me._lblUpdateChannelItems_2.AutoSize = True
        Me._lblUpdateChannelItems_2.Location = New System.Drawing.Point(154, 7)
        Me._lblUpdateChannelItems_2.Name = "_lblUpdateChannelItems_2"
        Me._lblUpdateChannelItems_2.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_2.TabIndex = 13
        Me._lblUpdateChannelItems_2.Text = "Label6"
        Me._chkAddAutoActiveItems_2.AutoSize = True
        Me._chkAddAutoActiveItems_2.Checked = True
        Me._chkAddAutoActiveItems_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_2.Location = New System.Drawing.Point(60, 8)
        Me._chkAddAutoActiveItems_2.Name = "_chkAddAutoActiveItems_2"
        Me._chkAddAutoActiveItems_2.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_2.TabIndex = 27
        Me._chkAddAutoActiveItems_2.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_2, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_2.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_2.AutoSize = True
        Me._chkUpdateAutoActiveItems_2.Checked = True
        Me._chkUpdateAutoActiveItems_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_2.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_2.Name = "_chkUpdateAutoActiveItems_2"
        Me._chkUpdateAutoActiveItems_2.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_2.TabIndex = 22
        Me._chkUpdateAutoActiveItems_2.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_2, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_2.UseVisualStyleBackColor = True
        Me._cmdDoAddThisStoreItems_2.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_2.Location = New System.Drawing.Point(25, 5)
        Me._cmdDoAddThisStoreItems_2.Name = "_cmdDoAddThisStoreItems_2"
        Me._cmdDoAddThisStoreItems_2.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_2.TabIndex = 33
        Me._cmdDoAddThisStoreItems_2.Tag = ""
        Me._cmdDoAddThisStoreItems_2.Text = "A"
        Me._cmdDoAddThisStoreItems_2.UseVisualStyleBackColor = False
        Me._cmdDoUpdateThisStoreItems_2.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_2.Location = New System.Drawing.Point(99, 5)
        Me._cmdDoUpdateThisStoreItems_2.Name = "_cmdDoUpdateThisStoreItems_2"
        Me._cmdDoUpdateThisStoreItems_2.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_2.TabIndex = 34
        Me._cmdDoUpdateThisStoreItems_2.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_2.Text = "U"
        Me._cmdDoUpdateThisStoreItems_2.UseVisualStyleBackColor = False
        Me._fraUploadItems_1.Controls.Add(Me._chkUpdateQtyOnly_1)
        Me._fraUploadItems_1.Controls.Add(Me._cboQtyIfNotPositive_1)
        Me._fraUploadItems_1.Controls.Add(Me._cboInventoryCriteriaOp_1)
        Me._fraUploadItems_1.Controls.Add(Me._cboInventoryCriteriaFld_1)
        Me._fraUploadItems_1.Controls.Add(Me._cboInventoryIsQty_1)
        Me._fraUploadItems_1.Controls.Add(Me._txtInventoryCriteriaVal_1)
        Me._fraUploadItems_1.Controls.Add(Me.Label10)
        Me._fraUploadItems_1.Controls.Add(Me._lblUpdateChannelItems_1)
        Me._fraUploadItems_1.Controls.Add(Me._chkAddAutoActiveItems_1)
        Me._fraUploadItems_1.Controls.Add(Me._chkUpdateAutoActiveItems_1)
        Me._fraUploadItems_1.Controls.Add(Me._cmdDoAddThisStoreItems_1)
        Me._fraUploadItems_1.Controls.Add(Me._cmdDoUpdateThisStoreItems_1)
        Me._fraUploadItems_1.Location = New System.Drawing.Point(10, 80)
        Me._fraUploadItems_1.Name = "_fraUploadItems_1"
        Me._fraUploadItems_1.Size = New System.Drawing.Size(844, 33)
        Me._fraUploadItems_1.TabIndex = 40
        Me._fraUploadItems_1.TabStop = False
        Me._fraUploadItems_1.Visible = False
        Me._chkUpdateQtyOnly_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_1.Location = New System.Drawing.Point(625, 11)
        Me._chkUpdateQtyOnly_1.Name = "_chkUpdateQtyOnly_1"
        Me._chkUpdateQtyOnly_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_1.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_1.TabIndex = 859
        Me._chkUpdateQtyOnly_1.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_1.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_1, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_1.UseVisualStyleBackColor = False
        Me._cboQtyIfNotPositive_1.FormattingEnabled = True
        Me._cboQtyIfNotPositive_1.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboQtyIfNotPositive_1.Location = New System.Drawing.Point(748, 8)
        Me._cboQtyIfNotPositive_1.Name = "_cboQtyIfNotPositive_1"
        Me._cboQtyIfNotPositive_1.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_1.TabIndex = 41
        Me._cboQtyIfNotPositive_1.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_1, "Value to use if the quantity to update is zero or negative.")
        Me._cboInventoryCriteriaOp_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_1.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_1.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaOp_1.Location = New System.Drawing.Point(442, 7)
        Me._cboInventoryCriteriaOp_1.Name = "_cboInventoryCriteriaOp_1"
        Me._cboInventoryCriteriaOp_1.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_1.TabIndex = 40
        Me._cboInventoryCriteriaOp_1.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_1, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_1.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_1.Items.AddRange(New Object() {"", "Vendor"})
        Me._cboInventoryCriteriaFld_1.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_1.Name = "_cboInventoryCriteriaFld_1"
        Me._cboInventoryCriteriaFld_1.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_1.TabIndex = 39
        Me._cboInventoryCriteriaFld_1.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_1, "Criteria Field for uploading")
        Me._cboInventoryIsQty_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_1.FormattingEnabled = True
        Me._cboInventoryIsQty_1.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_1.Location = New System.Drawing.Point(796, 7)
        Me._cboInventoryIsQty_1.Name = "_cboInventoryIsQty_1"
        Me._cboInventoryIsQty_1.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_1.TabIndex = 38
        Me._cboInventoryIsQty_1.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_1, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me._txtInventoryCriteriaVal_1.Location = New System.Drawing.Point(495, 9)
        Me._txtInventoryCriteriaVal_1.Name = "_txtInventoryCriteriaVal_1"
        Me._txtInventoryCriteriaVal_1.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_1.TabIndex = 36
        Me._txtInventoryCriteriaVal_1.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_1, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "2"
        Me._lblUpdateChannelItems_1.AutoSize = True
        Me._lblUpdateChannelItems_1.Location = New System.Drawing.Point(154, 7)
        Me._lblUpdateChannelItems_1.Name = "_lblUpdateChannelItems_1"
        Me._lblUpdateChannelItems_1.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_1.TabIndex = 11
        Me._lblUpdateChannelItems_1.Text = "Label6"
        Me._chkAddAutoActiveItems_1.AutoSize = True
        Me._chkAddAutoActiveItems_1.Checked = True
        Me._chkAddAutoActiveItems_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_1.Location = New System.Drawing.Point(60, 10)
        Me._chkAddAutoActiveItems_1.Name = "_chkAddAutoActiveItems_1"
        Me._chkAddAutoActiveItems_1.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_1.TabIndex = 26
        Me._chkAddAutoActiveItems_1.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_1, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_1.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_1.AutoSize = True
        Me._chkUpdateAutoActiveItems_1.Checked = True
        Me._chkUpdateAutoActiveItems_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_1.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_1.Name = "_chkUpdateAutoActiveItems_1"
        Me._chkUpdateAutoActiveItems_1.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_1.TabIndex = 21
        Me._chkUpdateAutoActiveItems_1.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_1, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_1.UseVisualStyleBackColor = True
        Me._cmdDoAddThisStoreItems_1.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_1.Location = New System.Drawing.Point(25, 7)
        Me._cmdDoAddThisStoreItems_1.Name = "_cmdDoAddThisStoreItems_1"
        Me._cmdDoAddThisStoreItems_1.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_1.TabIndex = 32
        Me._cmdDoAddThisStoreItems_1.Tag = ""
        Me._cmdDoAddThisStoreItems_1.Text = "A"
        Me._cmdDoAddThisStoreItems_1.UseVisualStyleBackColor = False
        Me._cmdDoUpdateThisStoreItems_1.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_1.Location = New System.Drawing.Point(99, 7)
        Me._cmdDoUpdateThisStoreItems_1.Name = "_cmdDoUpdateThisStoreItems_1"
        Me._cmdDoUpdateThisStoreItems_1.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_1.TabIndex = 33
        Me._cmdDoUpdateThisStoreItems_1.Tag = "\Update for this store"
        Me._cmdDoUpdateThisStoreItems_1.Text = "U"
        Me._cmdDoUpdateThisStoreItems_1.UseVisualStyleBackColor = False
        Me._fraUploadItems_0.Controls.Add(Me._chkUpdateQtyOnly_0)
        Me._fraUploadItems_0.Controls.Add(Me._cboQtyIfNotPositive_0)
        Me._fraUploadItems_0.Controls.Add(Me._cboInventoryCriteriaOp_0)
        Me._fraUploadItems_0.Controls.Add(Me._cboInventoryCriteriaFld_0)
        Me._fraUploadItems_0.Controls.Add(Me._cboInventoryIsQty_0)
        Me._fraUploadItems_0.Controls.Add(Me._txtInventoryCriteriaVal_0)
        Me._fraUploadItems_0.Controls.Add(Me.Label9)
        Me._fraUploadItems_0.Controls.Add(Me._lblUpdateChannelItems_0)
        Me._fraUploadItems_0.Controls.Add(Me._chkAddAutoActiveItems_0)
        Me._fraUploadItems_0.Controls.Add(Me._chkUpdateAutoActiveItems_0)
        Me._fraUploadItems_0.Controls.Add(Me._cmdDoAddThisStoreItems_0)
        Me._fraUploadItems_0.Controls.Add(Me._cmdDoUpdateThisStoreItems_0)
        Me._fraUploadItems_0.Location = New System.Drawing.Point(10, 46)
        Me._fraUploadItems_0.Name = "_fraUploadItems_0"
        Me._fraUploadItems_0.Size = New System.Drawing.Size(844, 33)
        Me._fraUploadItems_0.TabIndex = 39
        Me._fraUploadItems_0.TabStop = False
        Me._chkUpdateQtyOnly_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_0.Location = New System.Drawing.Point(625, 13)
        Me._chkUpdateQtyOnly_0.Name = "_chkUpdateQtyOnly_0"
        Me._chkUpdateQtyOnly_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_0.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_0.TabIndex = 858
        Me._chkUpdateQtyOnly_0.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_0.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_0, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_0.UseVisualStyleBackColor = False
        Me._cboQtyIfNotPositive_0.FormattingEnabled = True
        Me._cboQtyIfNotPositive_0.Items.AddRange(New Object() {"", "0", "--Put in value to use--"})
        Me._cboQtyIfNotPositive_0.Location = New System.Drawing.Point(748, 8)
        Me._cboQtyIfNotPositive_0.Name = "_cboQtyIfNotPositive_0"
        Me._cboQtyIfNotPositive_0.Size = New System.Drawing.Size(42, 21)
        Me._cboQtyIfNotPositive_0.TabIndex = 39
        Me._cboQtyIfNotPositive_0.Tag = "cboQtyIfNotPositive"
        Me.ToolTip1.SetToolTip(Me._cboQtyIfNotPositive_0, "Value to use if the quantity to update is zero or negative.")
        Me._cboInventoryCriteriaOp_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_0.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_0.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_0.Location = New System.Drawing.Point(441, 8)
        Me._cboInventoryCriteriaOp_0.Name = "_cboInventoryCriteriaOp_0"
        Me._cboInventoryCriteriaOp_0.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_0.TabIndex = 38
        Me._cboInventoryCriteriaOp_0.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_0, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboInventoryCriteriaFld_0.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_0.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Qty", "Vendor Code", "Vendor Company", "Customer Field (--Put in Name--)"})
        Me._cboInventoryCriteriaFld_0.Location = New System.Drawing.Point(340, 6)
        Me._cboInventoryCriteriaFld_0.Name = "_cboInventoryCriteriaFld_0"
        Me._cboInventoryCriteriaFld_0.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_0.TabIndex = 37
        Me._cboInventoryCriteriaFld_0.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_0, "Criteria Field for uploading")
        Me._cboInventoryIsQty_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryIsQty_0.FormattingEnabled = True
        Me._cboInventoryIsQty_0.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me._cboInventoryIsQty_0.Location = New System.Drawing.Point(796, 6)
        Me._cboInventoryIsQty_0.Name = "_cboInventoryIsQty_0"
        Me._cboInventoryIsQty_0.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryIsQty_0.TabIndex = 36
        Me._cboInventoryIsQty_0.Tag = ""
        Me.ToolTip1.SetToolTip(Me._cboInventoryIsQty_0, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me._txtInventoryCriteriaVal_0.Location = New System.Drawing.Point(495, 10)
        Me._txtInventoryCriteriaVal_0.Name = "_txtInventoryCriteriaVal_0"
        Me._txtInventoryCriteriaVal_0.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_0.TabIndex = 34
        Me._txtInventoryCriteriaVal_0.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_0, "Value to compare to.  Multiples can be separated with a comma, Wildcards (i.e. *," &
        "?) Supported)")
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "1"
        Me._lblUpdateChannelItems_0.AutoSize = True
        Me._lblUpdateChannelItems_0.Location = New System.Drawing.Point(154, 10)
        Me._lblUpdateChannelItems_0.Name = "_lblUpdateChannelItems_0"
        Me._lblUpdateChannelItems_0.Size = New System.Drawing.Size(39, 13)
        Me._lblUpdateChannelItems_0.TabIndex = 9
        Me._lblUpdateChannelItems_0.Text = "Label6"
        Me._chkAddAutoActiveItems_0.AutoSize = True
        Me._chkAddAutoActiveItems_0.Checked = True
        Me._chkAddAutoActiveItems_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_0.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_0.Name = "_chkAddAutoActiveItems_0"
        Me._chkAddAutoActiveItems_0.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_0.TabIndex = 25
        Me._chkAddAutoActiveItems_0.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_0, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_0.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_0.AutoSize = True
        Me._chkUpdateAutoActiveItems_0.Checked = True
        Me._chkUpdateAutoActiveItems_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_0.Location = New System.Drawing.Point(133, 11)
        Me._chkUpdateAutoActiveItems_0.Name = "_chkUpdateAutoActiveItems_0"
        Me._chkUpdateAutoActiveItems_0.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_0.TabIndex = 20
        Me._chkUpdateAutoActiveItems_0.Tag = "chkUpdateAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkUpdateAutoActiveItems_0, "Check if updating is part of polling for this channel (store)")
        Me._chkUpdateAutoActiveItems_0.UseVisualStyleBackColor = True
        Me._cmdDoAddThisStoreItems_0.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoAddThisStoreItems_0.Location = New System.Drawing.Point(25, 7)
        Me._cmdDoAddThisStoreItems_0.Name = "_cmdDoAddThisStoreItems_0"
        Me._cmdDoAddThisStoreItems_0.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoAddThisStoreItems_0.TabIndex = 31
        Me._cmdDoAddThisStoreItems_0.Text = "A"
        Me._cmdDoAddThisStoreItems_0.UseVisualStyleBackColor = False
        Me._cmdDoUpdateThisStoreItems_0.BackColor = System.Drawing.Color.Chartreuse
        Me._cmdDoUpdateThisStoreItems_0.Location = New System.Drawing.Point(99, 6)
        Me._cmdDoUpdateThisStoreItems_0.Name = "_cmdDoUpdateThisStoreItems_0"
        Me._cmdDoUpdateThisStoreItems_0.Size = New System.Drawing.Size(28, 19)
        Me._cmdDoUpdateThisStoreItems_0.TabIndex = 32
        Me._cmdDoUpdateThisStoreItems_0.Tag = ""
        Me._cmdDoUpdateThisStoreItems_0.Text = "U"
        Me.ToolTip1.SetToolTip(Me._cmdDoUpdateThisStoreItems_0, "Update for this store")
        Me._cmdDoUpdateThisStoreItems_0.UseVisualStyleBackColor = False
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(27, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Tag = ""
        Me.Label8.Text = "Add  Active      Update  Active   Interface"
        Me.ToolTip1.SetToolTip(Me.Label8, "Check if updating is part of polling for this Interface")
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 401)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(618, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "Commands (i.e SQL) are in nnnItemUpdate in the CMD/SQL folder) where nnn=StoreName" &
    " or CartName, etc. See documentation."
        Me.Label7.Visible = False
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(15, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(181, 13)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Update (U) or Add (A) This store now"
        Me.TabPage13.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage13.Controls.Add(Me.GroupBox10)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(879, 461)
        Me.TabPage13.TabIndex = 1
        Me.TabPage13.Text = "Interfaces 11-20"
        Me.GroupBox10.Controls.Add(Me.Label54)
        Me.GroupBox10.Controls.Add(Me.Label25)
        Me.GroupBox10.Controls.Add(Me.Label49)
        Me.GroupBox10.Controls.Add(Me.Label50)
        Me.GroupBox10.Controls.Add(Me.GroupBox11)
        Me.GroupBox10.Controls.Add(Me.GroupBox12)
        Me.GroupBox10.Controls.Add(Me.GroupBox13)
        Me.GroupBox10.Controls.Add(Me.GroupBox14)
        Me.GroupBox10.Controls.Add(Me.GroupBox15)
        Me.GroupBox10.Controls.Add(Me.GroupBox16)
        Me.GroupBox10.Controls.Add(Me.GroupBox17)
        Me.GroupBox10.Controls.Add(Me.GroupBox18)
        Me.GroupBox10.Controls.Add(Me.GroupBox19)
        Me.GroupBox10.Controls.Add(Me.GroupBox20)
        Me.GroupBox10.Controls.Add(Me.Label46)
        Me.GroupBox10.Controls.Add(Me.Label47)
        Me.GroupBox10.Controls.Add(Me.Label48)
        Me.GroupBox10.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(856, 417)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Update Command (SQL) for EACH  Interfaces - U = Update that store, Check if activ" &
    "e for Automatic updating"
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(611, 28)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(67, 13)
        Me.Label54.TabIndex = 55
        Me.Label54.Tag = ""
        Me.Label54.Text = "Quantiy Only"
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(724, 30)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(120, 13)
        Me.Label25.TabIndex = 54
        Me.Label25.Tag = ""
        Me.Label25.Text = "If QBPOS Qty is Not > 0"
        Me.ToolTip1.SetToolTip(Me.Label25, "If the QBPOS Item Qty is not positive use this value.")
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(348, 9)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(211, 13)
        Me.Label49.TabIndex = 53
        Me.Label49.Text = "|------------ Eligibilty Selection Criteria--------------|"
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(348, 28)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(213, 13)
        Me.Label50.TabIndex = 52
        Me.Label50.Tag = ""
        Me.Label50.Text = "Field in item              Operation   Compare to"
        Me.ToolTip1.SetToolTip(Me.Label50, "Selection criteria to see if item is elibible for update by Interface")
        Me.GroupBox11.Controls.Add(Me._chkUpdateQtyOnly_19)
        Me.GroupBox11.Controls.Add(Me._cboInventoryCriteriaOp_19)
        Me.GroupBox11.Controls.Add(Me._cboInventoryCriteriaFld_19)
        Me.GroupBox11.Controls.Add(Me.ComboBox6)
        Me.GroupBox11.Controls.Add(Me._txtInventoryCriteriaVal_19)
        Me.GroupBox11.Controls.Add(Me.Label26)
        Me.GroupBox11.Controls.Add(Me.Button11)
        Me.GroupBox11.Controls.Add(Me.Label27)
        Me.GroupBox11.Controls.Add(Me._chkAddAutoActiveItems_19)
        Me.GroupBox11.Controls.Add(Me._chkUpdateAutoActiveItems_19)
        Me.GroupBox11.Controls.Add(Me.Button12)
        Me.GroupBox11.Location = New System.Drawing.Point(10, 358)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(840, 34)
        Me.GroupBox11.TabIndex = 48
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Visible = False
        Me._chkUpdateQtyOnly_19.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_19.Location = New System.Drawing.Point(625, 9)
        Me._chkUpdateQtyOnly_19.Name = "_chkUpdateQtyOnly_19"
        Me._chkUpdateQtyOnly_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_19.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_19.TabIndex = 860
        Me._chkUpdateQtyOnly_19.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_19.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_19, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_19.UseVisualStyleBackColor = False
        Me._cboInventoryCriteriaOp_19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_19.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_19.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_19.Location = New System.Drawing.Point(450, 8)
        Me._cboInventoryCriteriaOp_19.Name = "_cboInventoryCriteriaOp_19"
        Me._cboInventoryCriteriaOp_19.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_19.TabIndex = 42
        Me._cboInventoryCriteriaOp_19.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_19, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_19.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_19.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_19.Location = New System.Drawing.Point(349, 6)
        Me._cboInventoryCriteriaFld_19.Name = "_cboInventoryCriteriaFld_19"
        Me._cboInventoryCriteriaFld_19.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_19.TabIndex = 41
        Me._cboInventoryCriteriaFld_19.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_19, "Criteria for uploading (For Testing Only)")
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox6.Location = New System.Drawing.Point(800, 8)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox6.TabIndex = 40
        Me.ComboBox6.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox6, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox6.Visible = False
        Me._txtInventoryCriteriaVal_19.Location = New System.Drawing.Point(492, 7)
        Me._txtInventoryCriteriaVal_19.Name = "_txtInventoryCriteriaVal_19"
        Me._txtInventoryCriteriaVal_19.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_19.TabIndex = 38
        Me._txtInventoryCriteriaVal_19.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_19, " (For Testing Only)")
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(19, 13)
        Me.Label26.TabIndex = 37
        Me.Label26.Text = "20"
        Me.Button11.BackColor = System.Drawing.Color.Chartreuse
        Me.Button11.Location = New System.Drawing.Point(24, 10)
        Me.Button11.Name = "_cmdDoAddThisStoreItems_19"
        Me.Button11.Size = New System.Drawing.Size(28, 19)
        Me.Button11.TabIndex = 35
        Me.Button11.Tag = ""
        Me.Button11.Text = "A"
        Me.Button11.UseVisualStyleBackColor = False
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(154, 11)
        Me.Label27.Name = "_lblUpdateChannelItems_19"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 17
        Me.Label27.Text = "Label6"
        Me._chkAddAutoActiveItems_19.AutoSize = True
        Me._chkAddAutoActiveItems_19.Checked = True
        Me._chkAddAutoActiveItems_19.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_19.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_19.Name = "_chkAddAutoActiveItems_19"
        Me._chkAddAutoActiveItems_19.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_19.TabIndex = 29
        Me._chkAddAutoActiveItems_19.Tag = "chkAddAutoActiveItems\Check if Adding is part of polling for this channel (store)"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_19, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_19.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_19.AutoSize = True
        Me._chkUpdateAutoActiveItems_19.Checked = True
        Me._chkUpdateAutoActiveItems_19.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_19.Location = New System.Drawing.Point(133, 15)
        Me._chkUpdateAutoActiveItems_19.Name = "_chkUpdateAutoActiveItems_19"
        Me._chkUpdateAutoActiveItems_19.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_19.TabIndex = 24
        Me._chkUpdateAutoActiveItems_19.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (st" &
    "ore)"
        Me._chkUpdateAutoActiveItems_19.UseVisualStyleBackColor = True
        Me.Button12.BackColor = System.Drawing.Color.Chartreuse
        Me.Button12.Location = New System.Drawing.Point(99, 12)
        Me.Button12.Name = "_cmdDoUpdateThisStoreItems_19"
        Me.Button12.Size = New System.Drawing.Size(28, 19)
        Me.Button12.TabIndex = 36
        Me.Button12.Tag = "\Update for this store"
        Me.Button12.Text = "U"
        Me.Button12.UseVisualStyleBackColor = False
        Me.GroupBox12.Controls.Add(Me._chkUpdateQtyOnly_18)
        Me.GroupBox12.Controls.Add(Me._cboInventoryCriteriaOp_18)
        Me.GroupBox12.Controls.Add(Me._cboInventoryCriteriaFld_18)
        Me.GroupBox12.Controls.Add(Me.ComboBox7)
        Me.GroupBox12.Controls.Add(Me._txtInventoryCriteriaVal_18)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.Label29)
        Me.GroupBox12.Controls.Add(Me._chkAddAutoActiveItems_18)
        Me.GroupBox12.Controls.Add(Me._chkUpdateAutoActiveItems_18)
        Me.GroupBox12.Controls.Add(Me.Button13)
        Me.GroupBox12.Controls.Add(Me.Button14)
        Me.GroupBox12.Location = New System.Drawing.Point(10, 324)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox12.TabIndex = 47
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Visible = False
        Me._chkUpdateQtyOnly_18.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_18.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_18.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_18.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_18.Name = "_chkUpdateQtyOnly_18"
        Me._chkUpdateQtyOnly_18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_18.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_18.TabIndex = 860
        Me._chkUpdateQtyOnly_18.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_18.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_18, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_18.UseVisualStyleBackColor = False
        Me._cboInventoryCriteriaOp_18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_18.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_18.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_18.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_18.Name = "_cboInventoryCriteriaOp_18"
        Me._cboInventoryCriteriaOp_18.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_18.TabIndex = 41
        Me._cboInventoryCriteriaOp_18.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_18, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_18.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_18.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_18.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_18.Name = "_cboInventoryCriteriaFld_18"
        Me._cboInventoryCriteriaFld_18.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_18.TabIndex = 40
        Me._cboInventoryCriteriaFld_18.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_18, "Criteria for uploading (For Testing Only)")
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox7.Location = New System.Drawing.Point(800, 8)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox7.TabIndex = 39
        Me.ComboBox7.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox7, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox7.Visible = False
        Me._txtInventoryCriteriaVal_18.Location = New System.Drawing.Point(492, 8)
        Me._txtInventoryCriteriaVal_18.Name = "_txtInventoryCriteriaVal_18"
        Me._txtInventoryCriteriaVal_18.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_18.TabIndex = 37
        Me._txtInventoryCriteriaVal_18.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_18, " (For Testing Only)")
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 15)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(19, 13)
        Me.Label28.TabIndex = 36
        Me.Label28.Text = "19"
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(154, 12)
        Me.Label29.Name = "_lblUpdateChannelItems_18"
        Me.Label29.Size = New System.Drawing.Size(39, 13)
        Me.Label29.TabIndex = 15
        Me.Label29.Text = "Label6"
        Me._chkAddAutoActiveItems_18.AutoSize = True
        Me._chkAddAutoActiveItems_18.Checked = True
        Me._chkAddAutoActiveItems_18.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_18.Location = New System.Drawing.Point(60, 12)
        Me._chkAddAutoActiveItems_18.Name = "_chkAddAutoActiveItems_18"
        Me._chkAddAutoActiveItems_18.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_18.TabIndex = 28
        Me._chkAddAutoActiveItems_18.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_18, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_18.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_18.AutoSize = True
        Me._chkUpdateAutoActiveItems_18.Checked = True
        Me._chkUpdateAutoActiveItems_18.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_18.Location = New System.Drawing.Point(133, 12)
        Me._chkUpdateAutoActiveItems_18.Name = "_chkUpdateAutoActiveItems_18"
        Me._chkUpdateAutoActiveItems_18.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_18.TabIndex = 23
        Me._chkUpdateAutoActiveItems_18.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (st" &
    "ore)"
        Me._chkUpdateAutoActiveItems_18.UseVisualStyleBackColor = True
        Me.Button13.BackColor = System.Drawing.Color.Chartreuse
        Me.Button13.Location = New System.Drawing.Point(26, 12)
        Me.Button13.Name = "_cmdDoAddThisStoreItems_18"
        Me.Button13.Size = New System.Drawing.Size(28, 19)
        Me.Button13.TabIndex = 34
        Me.Button13.Tag = ""
        Me.Button13.Text = "A"
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button14.BackColor = System.Drawing.Color.Chartreuse
        Me.Button14.Location = New System.Drawing.Point(99, 7)
        Me.Button14.Name = "_cmdDoUpdateThisStoreItems_18"
        Me.Button14.Size = New System.Drawing.Size(28, 19)
        Me.Button14.TabIndex = 35
        Me.Button14.Tag = "\Update for this store"
        Me.Button14.Text = "U"
        Me.Button14.UseVisualStyleBackColor = False
        Me.GroupBox13.Controls.Add(Me._chkUpdateQtyOnly_17)
        Me.GroupBox13.Controls.Add(Me._cboInventoryCriteriaOp_17)
        Me.GroupBox13.Controls.Add(Me._cboInventoryCriteriaFld_17)
        Me.GroupBox13.Controls.Add(Me.ComboBox8)
        Me.GroupBox13.Controls.Add(Me._txtInventoryCriteriaVal_17)
        Me.GroupBox13.Controls.Add(Me.Label30)
        Me.GroupBox13.Controls.Add(Me.Label31)
        Me.GroupBox13.Controls.Add(Me._chkAddAutoActiveItems_17)
        Me.GroupBox13.Controls.Add(Me._chkUpdateAutoActiveItems_17)
        Me.GroupBox13.Controls.Add(Me.Button15)
        Me.GroupBox13.Controls.Add(Me.Button16)
        Me.GroupBox13.Location = New System.Drawing.Point(10, 290)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox13.TabIndex = 46
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Visible = False
        Me._chkUpdateQtyOnly_17.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_17.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_17.Name = "_chkUpdateQtyOnly_17"
        Me._chkUpdateQtyOnly_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_17.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_17.TabIndex = 860
        Me._chkUpdateQtyOnly_17.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_17.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_17, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_17.UseVisualStyleBackColor = False
        Me._cboInventoryCriteriaOp_17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_17.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_17.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_17.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_17.Name = "_cboInventoryCriteriaOp_17"
        Me._cboInventoryCriteriaOp_17.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_17.TabIndex = 40
        Me._cboInventoryCriteriaOp_17.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_17, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_17.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_17.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_17.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_17.Name = "_cboInventoryCriteriaFld_17"
        Me._cboInventoryCriteriaFld_17.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_17.TabIndex = 39
        Me._cboInventoryCriteriaFld_17.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_17, "Criteria for uploading (For Testing Only)")
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox8.Location = New System.Drawing.Point(800, 9)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox8.TabIndex = 38
        Me.ComboBox8.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox8, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" &
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox8.Visible = False
        Me._txtInventoryCriteriaVal_17.Location = New System.Drawing.Point(492, 10)
        Me._txtInventoryCriteriaVal_17.Name = "_txtInventoryCriteriaVal_17"
        Me._txtInventoryCriteriaVal_17.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_17.TabIndex = 36
        Me._txtInventoryCriteriaVal_17.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_17, " (For Testing Only)")
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 8)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(19, 13)
        Me.Label30.TabIndex = 35
        Me.Label30.Text = "18"
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(154, 7)
        Me.Label31.Name = "_lblUpdateChannelItems_17"
        Me.Label31.Size = New System.Drawing.Size(39, 13)
        Me.Label31.TabIndex = 13
        Me.Label31.Text = "Label6"
        Me._chkAddAutoActiveItems_17.AutoSize = True
        Me._chkAddAutoActiveItems_17.Checked = True
        Me._chkAddAutoActiveItems_17.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_17.Location = New System.Drawing.Point(60, 8)
        Me._chkAddAutoActiveItems_17.Name = "_chkAddAutoActiveItems_17"
        Me._chkAddAutoActiveItems_17.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_17.TabIndex = 27
        Me._chkAddAutoActiveItems_17.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_17, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_17.UseVisualStyleBackColor = True
        Me._chkUpdateAutoActiveItems_17.AutoSize = True
        Me._chkUpdateAutoActiveItems_17.Checked = True
        Me._chkUpdateAutoActiveItems_17.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_17.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_17.Name = "_chkUpdateAutoActiveItems_17"
        Me._chkUpdateAutoActiveItems_17.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_17.TabIndex = 22
        Me._chkUpdateAutoActiveItems_17.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (st" &
    "ore)"
        Me._chkUpdateAutoActiveItems_17.UseVisualStyleBackColor = True
        Me.Button15.BackColor = System.Drawing.Color.Chartreuse
        Me.Button15.Location = New System.Drawing.Point(25, 5)
        Me.Button15.Name = "_cmdDoAddThisStoreItems_17"
        Me.Button15.Size = New System.Drawing.Size(28, 19)
        Me.Button15.TabIndex = 33
        Me.Button15.Tag = ""
        Me.Button15.Text = "A"
        Me.Button15.UseVisualStyleBackColor = False
        Me.Button16.BackColor = System.Drawing.Color.Chartreuse
        Me.Button16.Location = New System.Drawing.Point(99, 5)
        Me.Button16.Name = "_cmdDoUpdateThisStoreItems_17"
        Me.Button16.Size = New System.Drawing.Size(28, 19)
        Me.Button16.TabIndex = 34
        Me.Button16.Tag = "\Update for this store"
        Me.Button16.Text = "U"
        Me.Button16.UseVisualStyleBackColor = False
        Me.GroupBox14.Controls.Add(Me._chkUpdateQtyOnly_16)
        Me.GroupBox14.Controls.Add(Me._cboInventoryCriteriaOp_16)
        Me.GroupBox14.Controls.Add(Me._cboInventoryCriteriaFld_16)
        Me.GroupBox14.Controls.Add(Me.ComboBox9)
        Me.GroupBox14.Controls.Add(Me._txtInventoryCriteriaVal_16)
        Me.GroupBox14.Controls.Add(Me.Label32)
        Me.GroupBox14.Controls.Add(Me.Label33)
        Me.GroupBox14.Controls.Add(Me._chkAddAutoActiveItems_16)
        Me.GroupBox14.Controls.Add(Me._chkUpdateAutoActiveItems_16)
        Me.GroupBox14.Controls.Add(Me.Button17)
        Me.GroupBox14.Controls.Add(Me.Button18)
        Me.GroupBox14.Location = New System.Drawing.Point(10, 256)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox14.TabIndex = 45
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Visible = False
        Me._chkUpdateQtyOnly_16.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_16.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_16.Name = "_chkUpdateQtyOnly_16"
        Me._chkUpdateQtyOnly_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_16.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_16.TabIndex = 860
        Me._chkUpdateQtyOnly_16.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_16.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_16, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_16.UseVisualStyleBackColor = False
        Me._cboInventoryCriteriaOp_16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_16.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_16.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_16.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_16.Name = "_cboInventoryCriteriaOp_16"
        Me._cboInventoryCriteriaOp_16.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_16.TabIndex = 40
        Me._cboInventoryCriteriaOp_16.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_16, "Operation i.e. EQ, NE,...")
        Me._cboInventoryCriteriaFld_16.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_16.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_16.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_16.Name = "_cboInventoryCriteriaFld_16"
        Me._cboInventoryCriteriaFld_16.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_16.TabIndex = 39
        Me._cboInventoryCriteriaFld_16.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_16, "Criteria for uploading (For Testing Only)")
        Me.ComboBox9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox9.FormattingEnabled = True
        Me.ComboBox9.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox9.Location = New System.Drawing.Point(800, 7)
        Me.ComboBox9.Name = "ComboBox9"
        Me.ComboBox9.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox9.TabIndex = 38
        Me.ComboBox9.Tag = ""
    End Sub
End Class
