Partial Class frmWebUpload
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.ToolTip1.SetToolTip(Me.ComboBox9, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")

        Me.ComboBox9.Visible = False
        '
        '_txtInventoryCriteriaVal_16
        '
        Me._txtInventoryCriteriaVal_16.Location = New System.Drawing.Point(492, 9)
        Me._txtInventoryCriteriaVal_16.Name = "_txtInventoryCriteriaVal_16"
        Me._txtInventoryCriteriaVal_16.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_16.TabIndex = 36
        Me._txtInventoryCriteriaVal_16.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_16, " (For Testing Only)")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(6, 8)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(19, 13)
        Me.Label32.TabIndex = 34
        Me.Label32.Text = "17"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(154, 7)
        Me.Label33.Name = "_lblUpdateChannelItems_16"
        Me.Label33.Size = New System.Drawing.Size(39, 13)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "Label6"
        '
        '_chkAddAutoActiveItems_16
        '
        Me._chkAddAutoActiveItems_16.AutoSize = True
        Me._chkAddAutoActiveItems_16.Checked = True
        Me._chkAddAutoActiveItems_16.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_16.Location = New System.Drawing.Point(60, 10)
        Me._chkAddAutoActiveItems_16.Name = "_chkAddAutoActiveItems_16"
        Me._chkAddAutoActiveItems_16.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_16.TabIndex = 26
        Me._chkAddAutoActiveItems_16.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_16, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_16.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_16
        '
        Me._chkUpdateAutoActiveItems_16.AutoSize = True
        Me._chkUpdateAutoActiveItems_16.Checked = True
        Me._chkUpdateAutoActiveItems_16.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_16.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_16.Name = "_chkUpdateAutoActiveItems_16"
        Me._chkUpdateAutoActiveItems_16.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_16.TabIndex = 21
        Me._chkUpdateAutoActiveItems_16.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_16.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.BackColor = System.Drawing.Color.Chartreuse
        Me.Button17.Location = New System.Drawing.Point(25, 7)
        Me.Button17.Name = "_cmdDoAddThisStoreItems_16"
        Me.Button17.Size = New System.Drawing.Size(28, 19)
        Me.Button17.TabIndex = 32
        Me.Button17.Tag = ""
        Me.Button17.Text = "A"
        Me.Button17.UseVisualStyleBackColor = False
        '
        'Button18
        '
        Me.Button18.BackColor = System.Drawing.Color.Chartreuse
        Me.Button18.Location = New System.Drawing.Point(99, 7)
        Me.Button18.Name = "_cmdDoUpdateThisStoreItems_16"
        Me.Button18.Size = New System.Drawing.Size(28, 19)
        Me.Button18.TabIndex = 33
        Me.Button18.Tag = "\Update for this store"
        Me.Button18.Text = "U"
        Me.Button18.UseVisualStyleBackColor = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me._chkUpdateQtyOnly_15)
        Me.GroupBox15.Controls.Add(Me._cboInventoryCriteriaOp_15)
        Me.GroupBox15.Controls.Add(Me._cboInventoryCriteriaFld_15)
        Me.GroupBox15.Controls.Add(Me.ComboBox10)
        Me.GroupBox15.Controls.Add(Me._txtInventoryCriteriaVal_15)
        Me.GroupBox15.Controls.Add(Me.Label34)
        Me.GroupBox15.Controls.Add(Me.Label35)
        Me.GroupBox15.Controls.Add(Me._chkAddAutoActiveItems_15)
        Me.GroupBox15.Controls.Add(Me._chkUpdateAutoActiveItems_15)
        Me.GroupBox15.Controls.Add(Me.Button19)
        Me.GroupBox15.Controls.Add(Me.Button20)
        Me.GroupBox15.Location = New System.Drawing.Point(10, 222)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox15.TabIndex = 44
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Visible = False
        '
        '_chkUpdateQtyOnly_15
        '
        Me._chkUpdateQtyOnly_15.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_15.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_15.Name = "_chkUpdateQtyOnly_15"
        Me._chkUpdateQtyOnly_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_15.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_15.TabIndex = 860
        Me._chkUpdateQtyOnly_15.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_15.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_15, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_15.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_15
        '
        Me._cboInventoryCriteriaOp_15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_15.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_15.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_15.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_15.Name = "_cboInventoryCriteriaOp_15"
        Me._cboInventoryCriteriaOp_15.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_15.TabIndex = 40
        Me._cboInventoryCriteriaOp_15.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_15, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_15
        '
        Me._cboInventoryCriteriaFld_15.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_15.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_15.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_15.Name = "_cboInventoryCriteriaFld_15"
        Me._cboInventoryCriteriaFld_15.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_15.TabIndex = 39
        Me._cboInventoryCriteriaFld_15.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_15, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox10
        '
        Me.ComboBox10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox10.FormattingEnabled = True
        Me.ComboBox10.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox10.Location = New System.Drawing.Point(800, 7)
        Me.ComboBox10.Name = "ComboBox10"
        Me.ComboBox10.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox10.TabIndex = 36
        Me.ComboBox10.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox10, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox10.Visible = False
        '
        '_txtInventoryCriteriaVal_15
        '
        Me._txtInventoryCriteriaVal_15.Location = New System.Drawing.Point(492, 10)
        Me._txtInventoryCriteriaVal_15.Name = "_txtInventoryCriteriaVal_15"
        Me._txtInventoryCriteriaVal_15.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_15.TabIndex = 34
        Me._txtInventoryCriteriaVal_15.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_15, " (For Testing Only)")
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 8)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(19, 13)
        Me.Label34.TabIndex = 33
        Me.Label34.Text = "16"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(154, 10)
        Me.Label35.Name = "_lblUpdateChannelItems_15"
        Me.Label35.Size = New System.Drawing.Size(39, 13)
        Me.Label35.TabIndex = 9
        Me.Label35.Text = "Label6"
        '
        '_chkAddAutoActiveItems_15
        '
        Me._chkAddAutoActiveItems_15.AutoSize = True
        Me._chkAddAutoActiveItems_15.Checked = True
        Me._chkAddAutoActiveItems_15.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_15.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_15.Name = "_chkAddAutoActiveItems_15"
        Me._chkAddAutoActiveItems_15.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_15.TabIndex = 25
        Me._chkAddAutoActiveItems_15.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_15, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_15.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_15
        '
        Me._chkUpdateAutoActiveItems_15.AutoSize = True
        Me._chkUpdateAutoActiveItems_15.Checked = True
        Me._chkUpdateAutoActiveItems_15.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_15.Location = New System.Drawing.Point(133, 11)
        Me._chkUpdateAutoActiveItems_15.Name = "_chkUpdateAutoActiveItems_15"
        Me._chkUpdateAutoActiveItems_15.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_15.TabIndex = 20
        Me._chkUpdateAutoActiveItems_15.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_15.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.BackColor = System.Drawing.Color.Chartreuse
        Me.Button19.Location = New System.Drawing.Point(25, 7)
        Me.Button19.Name = "_cmdDoAddThisStoreItems_15"
        Me.Button19.Size = New System.Drawing.Size(28, 19)
        Me.Button19.TabIndex = 31
        Me.Button19.Tag = ""
        Me.Button19.Text = "A"
        Me.Button19.UseVisualStyleBackColor = False
        '
        'Button20
        '
        Me.Button20.BackColor = System.Drawing.Color.Chartreuse
        Me.Button20.Location = New System.Drawing.Point(99, 6)
        Me.Button20.Name = "_cmdDoUpdateThisStoreItems_15"
        Me.Button20.Size = New System.Drawing.Size(28, 19)
        Me.Button20.TabIndex = 32
        Me.Button20.Tag = "\Update for this store"
        Me.Button20.Text = "U"
        Me.Button20.UseVisualStyleBackColor = False
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me._chkUpdateQtyOnly_14)
        Me.GroupBox16.Controls.Add(Me._cboInventoryCriteriaOp_14)
        Me.GroupBox16.Controls.Add(Me._cboInventoryCriteriaFld_14)
        Me.GroupBox16.Controls.Add(Me.ComboBox11)
        Me.GroupBox16.Controls.Add(Me._txtInventoryCriteriaVal_14)
        Me.GroupBox16.Controls.Add(Me.Label36)
        Me.GroupBox16.Controls.Add(Me.Button21)
        Me.GroupBox16.Controls.Add(Me.Label37)
        Me.GroupBox16.Controls.Add(Me._chkAddAutoActiveItems_14)
        Me.GroupBox16.Controls.Add(Me._chkUpdateAutoActiveItems_14)
        Me.GroupBox16.Controls.Add(Me.Button22)
        Me.GroupBox16.Location = New System.Drawing.Point(10, 182)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(840, 34)
        Me.GroupBox16.TabIndex = 43
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Visible = False
        '
        '_chkUpdateQtyOnly_14
        '
        Me._chkUpdateQtyOnly_14.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_14.Location = New System.Drawing.Point(625, 9)
        Me._chkUpdateQtyOnly_14.Name = "_chkUpdateQtyOnly_14"
        Me._chkUpdateQtyOnly_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_14.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_14.TabIndex = 860
        Me._chkUpdateQtyOnly_14.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_14.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_14, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_14.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_14
        '
        Me._cboInventoryCriteriaOp_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_14.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_14.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_14.Location = New System.Drawing.Point(450, 8)
        Me._cboInventoryCriteriaOp_14.Name = "_cboInventoryCriteriaOp_14"
        Me._cboInventoryCriteriaOp_14.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_14.TabIndex = 42
        Me._cboInventoryCriteriaOp_14.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_14, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_14
        '
        Me._cboInventoryCriteriaFld_14.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_14.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_14.Location = New System.Drawing.Point(349, 6)
        Me._cboInventoryCriteriaFld_14.Name = "_cboInventoryCriteriaFld_14"
        Me._cboInventoryCriteriaFld_14.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_14.TabIndex = 41
        Me._cboInventoryCriteriaFld_14.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_14, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox11
        '
        Me.ComboBox11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox11.FormattingEnabled = True
        Me.ComboBox11.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox11.Location = New System.Drawing.Point(800, 8)
        Me.ComboBox11.Name = "ComboBox11"
        Me.ComboBox11.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox11.TabIndex = 40
        Me.ComboBox11.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox11, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox11.Visible = False
        '
        '_txtInventoryCriteriaVal_14
        '
        Me._txtInventoryCriteriaVal_14.Location = New System.Drawing.Point(492, 7)
        Me._txtInventoryCriteriaVal_14.Name = "_txtInventoryCriteriaVal_14"
        Me._txtInventoryCriteriaVal_14.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_14.TabIndex = 38
        Me._txtInventoryCriteriaVal_14.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_14, " (For Testing Only)")
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 10)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(19, 13)
        Me.Label36.TabIndex = 37
        Me.Label36.Text = "15"
        '
        'Button21
        '
        Me.Button21.BackColor = System.Drawing.Color.Chartreuse
        Me.Button21.Location = New System.Drawing.Point(24, 10)
        Me.Button21.Name = "_cmdDoAddThisStoreItems_14"
        Me.Button21.Size = New System.Drawing.Size(28, 19)
        Me.Button21.TabIndex = 35
        Me.Button21.Tag = ""
        Me.Button21.Text = "A"
        Me.Button21.UseVisualStyleBackColor = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(154, 11)
        Me.Label37.Name = "_lblUpdateChannelItems_14"
        Me.Label37.Size = New System.Drawing.Size(39, 13)
        Me.Label37.TabIndex = 17
        Me.Label37.Text = "Label6"
        '
        '_chkAddAutoActiveItems_14
        '
        Me._chkAddAutoActiveItems_14.AutoSize = True
        Me._chkAddAutoActiveItems_14.Checked = True
        Me._chkAddAutoActiveItems_14.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_14.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_14.Name = "_chkAddAutoActiveItems_14"
        Me._chkAddAutoActiveItems_14.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_14.TabIndex = 29
        Me._chkAddAutoActiveItems_14.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_14, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_14.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_14
        '
        Me._chkUpdateAutoActiveItems_14.AutoSize = True
        Me._chkUpdateAutoActiveItems_14.Checked = True
        Me._chkUpdateAutoActiveItems_14.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_14.Location = New System.Drawing.Point(133, 15)
        Me._chkUpdateAutoActiveItems_14.Name = "_chkUpdateAutoActiveItems_14"
        Me._chkUpdateAutoActiveItems_14.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_14.TabIndex = 24
        Me._chkUpdateAutoActiveItems_14.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_14.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.BackColor = System.Drawing.Color.Chartreuse
        Me.Button22.Location = New System.Drawing.Point(99, 12)
        Me.Button22.Name = "_cmdDoUpdateThisStoreItems_14"
        Me.Button22.Size = New System.Drawing.Size(28, 19)
        Me.Button22.TabIndex = 36
        Me.Button22.Tag = "\Update for this store"
        Me.Button22.Text = "U"
        Me.Button22.UseVisualStyleBackColor = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me._chkUpdateQtyOnly_13)
        Me.GroupBox17.Controls.Add(Me._cboInventoryCriteriaOp_13)
        Me.GroupBox17.Controls.Add(Me._cboInventoryCriteriaFld_13)
        Me.GroupBox17.Controls.Add(Me.ComboBox12)
        Me.GroupBox17.Controls.Add(Me._txtInventoryCriteriaVal_13)
        Me.GroupBox17.Controls.Add(Me.Label38)
        Me.GroupBox17.Controls.Add(Me.Label39)
        Me.GroupBox17.Controls.Add(Me._chkAddAutoActiveItems_13)
        Me.GroupBox17.Controls.Add(Me._chkUpdateAutoActiveItems_13)
        Me.GroupBox17.Controls.Add(Me.Button23)
        Me.GroupBox17.Controls.Add(Me.Button24)
        Me.GroupBox17.Location = New System.Drawing.Point(10, 148)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox17.TabIndex = 42
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Visible = False
        '
        '_chkUpdateQtyOnly_13
        '
        Me._chkUpdateQtyOnly_13.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_13.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_13.Name = "_chkUpdateQtyOnly_13"
        Me._chkUpdateQtyOnly_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_13.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_13.TabIndex = 860
        Me._chkUpdateQtyOnly_13.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_13.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_13, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_13.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_13
        '
        Me._cboInventoryCriteriaOp_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_13.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_13.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_13.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_13.Name = "_cboInventoryCriteriaOp_13"
        Me._cboInventoryCriteriaOp_13.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_13.TabIndex = 41
        Me._cboInventoryCriteriaOp_13.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_13, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_13
        '
        Me._cboInventoryCriteriaFld_13.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_13.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_13.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_13.Name = "_cboInventoryCriteriaFld_13"
        Me._cboInventoryCriteriaFld_13.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_13.TabIndex = 40
        Me._cboInventoryCriteriaFld_13.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_13, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox12
        '
        Me.ComboBox12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox12.FormattingEnabled = True
        Me.ComboBox12.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox12.Location = New System.Drawing.Point(800, 8)
        Me.ComboBox12.Name = "ComboBox12"
        Me.ComboBox12.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox12.TabIndex = 39
        Me.ComboBox12.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox12, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox12.Visible = False
        '
        '_txtInventoryCriteriaVal_13
        '
        Me._txtInventoryCriteriaVal_13.Location = New System.Drawing.Point(492, 8)
        Me._txtInventoryCriteriaVal_13.Name = "_txtInventoryCriteriaVal_13"
        Me._txtInventoryCriteriaVal_13.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_13.TabIndex = 37
        Me._txtInventoryCriteriaVal_13.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_13, " (For Testing Only)")
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 15)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 13)
        Me.Label38.TabIndex = 36
        Me.Label38.Text = "14"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(154, 12)
        Me.Label39.Name = "_lblUpdateChannelItems_13"
        Me.Label39.Size = New System.Drawing.Size(39, 13)
        Me.Label39.TabIndex = 15
        Me.Label39.Text = "Label6"
        '
        '_chkAddAutoActiveItems_13
        '
        Me._chkAddAutoActiveItems_13.AutoSize = True
        Me._chkAddAutoActiveItems_13.Checked = True
        Me._chkAddAutoActiveItems_13.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_13.Location = New System.Drawing.Point(60, 12)
        Me._chkAddAutoActiveItems_13.Name = "_chkAddAutoActiveItems_13"
        Me._chkAddAutoActiveItems_13.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_13.TabIndex = 28
        Me._chkAddAutoActiveItems_13.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_13, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_13.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_13
        '
        Me._chkUpdateAutoActiveItems_13.AutoSize = True
        Me._chkUpdateAutoActiveItems_13.Checked = True
        Me._chkUpdateAutoActiveItems_13.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_13.Location = New System.Drawing.Point(133, 12)
        Me._chkUpdateAutoActiveItems_13.Name = "_chkUpdateAutoActiveItems_13"
        Me._chkUpdateAutoActiveItems_13.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_13.TabIndex = 23
        Me._chkUpdateAutoActiveItems_13.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_13.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.BackColor = System.Drawing.Color.Chartreuse
        Me.Button23.Location = New System.Drawing.Point(26, 12)
        Me.Button23.Name = "_cmdDoAddThisStoreItems_13"
        Me.Button23.Size = New System.Drawing.Size(28, 19)
        Me.Button23.TabIndex = 34
        Me.Button23.Tag = ""
        Me.Button23.Text = "A"
        Me.Button23.UseVisualStyleBackColor = False
        '
        'Button24
        '
        Me.Button24.BackColor = System.Drawing.Color.Chartreuse
        Me.Button24.Location = New System.Drawing.Point(99, 7)
        Me.Button24.Name = "_cmdDoUpdateThisStoreItems_13"
        Me.Button24.Size = New System.Drawing.Size(28, 19)
        Me.Button24.TabIndex = 35
        Me.Button24.Tag = "\Update for this store"
        Me.Button24.Text = "U"
        Me.Button24.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me._chkUpdateQtyOnly_12)
        Me.GroupBox18.Controls.Add(Me._cboInventoryCriteriaOp_12)
        Me.GroupBox18.Controls.Add(Me._cboInventoryCriteriaFld_12)
        Me.GroupBox18.Controls.Add(Me.ComboBox13)
        Me.GroupBox18.Controls.Add(Me._txtInventoryCriteriaVal_12)
        Me.GroupBox18.Controls.Add(Me.Label40)
        Me.GroupBox18.Controls.Add(Me.Label41)
        Me.GroupBox18.Controls.Add(Me._chkAddAutoActiveItems_12)
        Me.GroupBox18.Controls.Add(Me._chkUpdateAutoActiveItems_12)
        Me.GroupBox18.Controls.Add(Me.Button25)
        Me.GroupBox18.Controls.Add(Me.Button26)
        Me.GroupBox18.Location = New System.Drawing.Point(10, 114)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox18.TabIndex = 41
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Visible = False
        '
        '_chkUpdateQtyOnly_12
        '
        Me._chkUpdateQtyOnly_12.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_12.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_12.Name = "_chkUpdateQtyOnly_12"
        Me._chkUpdateQtyOnly_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_12.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_12.TabIndex = 860
        Me._chkUpdateQtyOnly_12.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_12.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_12, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_12.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_12
        '
        Me._cboInventoryCriteriaOp_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_12.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_12.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_12.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_12.Name = "_cboInventoryCriteriaOp_12"
        Me._cboInventoryCriteriaOp_12.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_12.TabIndex = 40
        Me._cboInventoryCriteriaOp_12.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_12, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_12
        '
        Me._cboInventoryCriteriaFld_12.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_12.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_12.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_12.Name = "_cboInventoryCriteriaFld_12"
        Me._cboInventoryCriteriaFld_12.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_12.TabIndex = 39
        Me._cboInventoryCriteriaFld_12.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_12, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox13
        '
        Me.ComboBox13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox13.FormattingEnabled = True
        Me.ComboBox13.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox13.Location = New System.Drawing.Point(800, 9)
        Me.ComboBox13.Name = "ComboBox13"
        Me.ComboBox13.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox13.TabIndex = 38
        Me.ComboBox13.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox13, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox13.Visible = False
        '
        '_txtInventoryCriteriaVal_12
        '
        Me._txtInventoryCriteriaVal_12.Location = New System.Drawing.Point(492, 10)
        Me._txtInventoryCriteriaVal_12.Name = "_txtInventoryCriteriaVal_12"
        Me._txtInventoryCriteriaVal_12.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_12.TabIndex = 36
        Me._txtInventoryCriteriaVal_12.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_12, " (For Testing Only)")
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(6, 8)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(19, 13)
        Me.Label40.TabIndex = 35
        Me.Label40.Text = "13"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(154, 7)
        Me.Label41.Name = "_lblUpdateChannelItems_12"
        Me.Label41.Size = New System.Drawing.Size(39, 13)
        Me.Label41.TabIndex = 13
        Me.Label41.Text = "Label6"
        '
        '_chkAddAutoActiveItems_12
        '
        Me._chkAddAutoActiveItems_12.AutoSize = True
        Me._chkAddAutoActiveItems_12.Checked = True
        Me._chkAddAutoActiveItems_12.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_12.Location = New System.Drawing.Point(60, 8)
        Me._chkAddAutoActiveItems_12.Name = "_chkAddAutoActiveItems_12"
        Me._chkAddAutoActiveItems_12.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_12.TabIndex = 27
        Me._chkAddAutoActiveItems_12.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_12, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_12.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_12
        '
        Me._chkUpdateAutoActiveItems_12.AutoSize = True
        Me._chkUpdateAutoActiveItems_12.Checked = True
        Me._chkUpdateAutoActiveItems_12.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_12.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_12.Name = "_chkUpdateAutoActiveItems_12"
        Me._chkUpdateAutoActiveItems_12.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_12.TabIndex = 22
        Me._chkUpdateAutoActiveItems_12.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_12.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.BackColor = System.Drawing.Color.Chartreuse
        Me.Button25.Location = New System.Drawing.Point(25, 5)
        Me.Button25.Name = "_cmdDoAddThisStoreItems_12"
        Me.Button25.Size = New System.Drawing.Size(28, 19)
        Me.Button25.TabIndex = 33
        Me.Button25.Tag = ""
        Me.Button25.Text = "A"
        Me.Button25.UseVisualStyleBackColor = False
        '
        'Button26
        '
        Me.Button26.BackColor = System.Drawing.Color.Chartreuse
        Me.Button26.Location = New System.Drawing.Point(99, 5)
        Me.Button26.Name = "_cmdDoUpdateThisStoreItems_12"
        Me.Button26.Size = New System.Drawing.Size(28, 19)
        Me.Button26.TabIndex = 34
        Me.Button26.Tag = "\Update for this store"
        Me.Button26.Text = "U"
        Me.Button26.UseVisualStyleBackColor = False
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me._chkUpdateQtyOnly_11)
        Me.GroupBox19.Controls.Add(Me._cboInventoryCriteriaOp_11)
        Me.GroupBox19.Controls.Add(Me._cboInventoryCriteriaFld_11)
        Me.GroupBox19.Controls.Add(Me.ComboBox14)
        Me.GroupBox19.Controls.Add(Me._txtInventoryCriteriaVal_11)
        Me.GroupBox19.Controls.Add(Me.Label42)
        Me.GroupBox19.Controls.Add(Me.Label43)
        Me.GroupBox19.Controls.Add(Me._chkAddAutoActiveItems_11)
        Me.GroupBox19.Controls.Add(Me._chkUpdateAutoActiveItems_11)
        Me.GroupBox19.Controls.Add(Me.Button27)
        Me.GroupBox19.Controls.Add(Me.Button28)
        Me.GroupBox19.Location = New System.Drawing.Point(10, 80)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox19.TabIndex = 40
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Visible = False
        '
        '_chkUpdateQtyOnly_11
        '
        Me._chkUpdateQtyOnly_11.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_11.Location = New System.Drawing.Point(625, 8)
        Me._chkUpdateQtyOnly_11.Name = "_chkUpdateQtyOnly_11"
        Me._chkUpdateQtyOnly_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_11.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_11.TabIndex = 860
        Me._chkUpdateQtyOnly_11.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_11.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_11, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_11.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_11
        '
        Me._cboInventoryCriteriaOp_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_11.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_11.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_11.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_11.Name = "_cboInventoryCriteriaOp_11"
        Me._cboInventoryCriteriaOp_11.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_11.TabIndex = 40
        Me._cboInventoryCriteriaOp_11.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_11, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_11
        '
        Me._cboInventoryCriteriaFld_11.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_11.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_11.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_11.Name = "_cboInventoryCriteriaFld_11"
        Me._cboInventoryCriteriaFld_11.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_11.TabIndex = 39
        Me._cboInventoryCriteriaFld_11.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_11, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox14
        '
        Me.ComboBox14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox14.FormattingEnabled = True
        Me.ComboBox14.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox14.Location = New System.Drawing.Point(800, 7)
        Me.ComboBox14.Name = "ComboBox14"
        Me.ComboBox14.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox14.TabIndex = 38
        Me.ComboBox14.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox14, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox14.Visible = False
        '
        '_txtInventoryCriteriaVal_11
        '
        Me._txtInventoryCriteriaVal_11.Location = New System.Drawing.Point(492, 9)
        Me._txtInventoryCriteriaVal_11.Name = "_txtInventoryCriteriaVal_11"
        Me._txtInventoryCriteriaVal_11.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_11.TabIndex = 36
        Me._txtInventoryCriteriaVal_11.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_11, " (For Testing Only)")
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 8)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(19, 13)
        Me.Label42.TabIndex = 34
        Me.Label42.Text = "12"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(154, 7)
        Me.Label43.Name = "_lblUpdateChannelItems_11"
        Me.Label43.Size = New System.Drawing.Size(39, 13)
        Me.Label43.TabIndex = 11
        Me.Label43.Text = "Label6"
        '
        '_chkAddAutoActiveItems_11
        '
        Me._chkAddAutoActiveItems_11.AutoSize = True
        Me._chkAddAutoActiveItems_11.Checked = True
        Me._chkAddAutoActiveItems_11.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_11.Location = New System.Drawing.Point(60, 10)
        Me._chkAddAutoActiveItems_11.Name = "_chkAddAutoActiveItems_11"
        Me._chkAddAutoActiveItems_11.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_11.TabIndex = 26
        Me._chkAddAutoActiveItems_11.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_11, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_11.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_11
        '
        Me._chkUpdateAutoActiveItems_11.AutoSize = True
        Me._chkUpdateAutoActiveItems_11.Checked = True
        Me._chkUpdateAutoActiveItems_11.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_11.Location = New System.Drawing.Point(133, 7)
        Me._chkUpdateAutoActiveItems_11.Name = "_chkUpdateAutoActiveItems_11"
        Me._chkUpdateAutoActiveItems_11.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_11.TabIndex = 21
        Me._chkUpdateAutoActiveItems_11.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_11.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.BackColor = System.Drawing.Color.Chartreuse
        Me.Button27.Location = New System.Drawing.Point(25, 7)
        Me.Button27.Name = "_cmdDoAddThisStoreItems_11"
        Me.Button27.Size = New System.Drawing.Size(28, 19)
        Me.Button27.TabIndex = 32
        Me.Button27.Tag = ""
        Me.Button27.Text = "A"
        Me.Button27.UseVisualStyleBackColor = False
        '
        'Button28
        '
        Me.Button28.BackColor = System.Drawing.Color.Chartreuse
        Me.Button28.Location = New System.Drawing.Point(99, 7)
        Me.Button28.Name = "_cmdDoUpdateThisStoreItems_11"
        Me.Button28.Size = New System.Drawing.Size(28, 19)
        Me.Button28.TabIndex = 33
        Me.Button28.Tag = "\Update for this store"
        Me.Button28.Text = "U"
        Me.Button28.UseVisualStyleBackColor = False
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me._chkUpdateQtyOnly_10)
        Me.GroupBox20.Controls.Add(Me._cboInventoryCriteriaOp_10)
        Me.GroupBox20.Controls.Add(Me._cboInventoryCriteriaFld_10)
        Me.GroupBox20.Controls.Add(Me.ComboBox15)
        Me.GroupBox20.Controls.Add(Me._txtInventoryCriteriaVal_10)
        Me.GroupBox20.Controls.Add(Me.Label44)
        Me.GroupBox20.Controls.Add(Me.Label45)
        Me.GroupBox20.Controls.Add(Me._chkAddAutoActiveItems_10)
        Me.GroupBox20.Controls.Add(Me._chkUpdateAutoActiveItems_10)
        Me.GroupBox20.Controls.Add(Me.Button29)
        Me.GroupBox20.Controls.Add(Me.Button30)
        Me.GroupBox20.Location = New System.Drawing.Point(10, 46)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(840, 33)
        Me.GroupBox20.TabIndex = 39
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Visible = False
        '
        '_chkUpdateQtyOnly_10
        '
        Me._chkUpdateQtyOnly_10.BackColor = System.Drawing.SystemColors.Control
        Me._chkUpdateQtyOnly_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkUpdateQtyOnly_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkUpdateQtyOnly_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkUpdateQtyOnly_10.Location = New System.Drawing.Point(625, 13)
        Me._chkUpdateQtyOnly_10.Name = "_chkUpdateQtyOnly_10"
        Me._chkUpdateQtyOnly_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkUpdateQtyOnly_10.Size = New System.Drawing.Size(17, 17)
        Me._chkUpdateQtyOnly_10.TabIndex = 859
        Me._chkUpdateQtyOnly_10.Tag = "chkUpdateQtyOnly"
        Me._chkUpdateQtyOnly_10.Text = "Check1"
        Me.ToolTip1.SetToolTip(Me._chkUpdateQtyOnly_10, "If checked on quantity will be updated (Gold Edition or Better)")
        Me._chkUpdateQtyOnly_10.UseVisualStyleBackColor = False
        '
        '_cboInventoryCriteriaOp_10
        '
        Me._cboInventoryCriteriaOp_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboInventoryCriteriaOp_10.FormattingEnabled = True
        Me._cboInventoryCriteriaOp_10.Items.AddRange(New Object() {"EQ", "NE", "GT", "GE", "LT", "LE"})
        Me._cboInventoryCriteriaOp_10.Location = New System.Drawing.Point(450, 7)
        Me._cboInventoryCriteriaOp_10.Name = "_cboInventoryCriteriaOp_10"
        Me._cboInventoryCriteriaOp_10.Size = New System.Drawing.Size(42, 21)
        Me._cboInventoryCriteriaOp_10.TabIndex = 40
        Me._cboInventoryCriteriaOp_10.Tag = "cboInventoryCriteriaOp"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaOp_10, "Operation i.e. EQ, NE,...")
        '
        '_cboInventoryCriteriaFld_10
        '
        Me._cboInventoryCriteriaFld_10.FormattingEnabled = True
        Me._cboInventoryCriteriaFld_10.Items.AddRange(New Object() {"", "ALU", "Item Name (Desc1)", "Desc (Desc2)", "Number", "Vendor Code"})
        Me._cboInventoryCriteriaFld_10.Location = New System.Drawing.Point(349, 5)
        Me._cboInventoryCriteriaFld_10.Name = "_cboInventoryCriteriaFld_10"
        Me._cboInventoryCriteriaFld_10.Size = New System.Drawing.Size(96, 21)
        Me._cboInventoryCriteriaFld_10.TabIndex = 39
        Me._cboInventoryCriteriaFld_10.Tag = "cboInventoryCriteriaFld"
        Me.ToolTip1.SetToolTip(Me._cboInventoryCriteriaFld_10, "Criteria for uploading (For Testing Only)")
        '
        'ComboBox15
        '
        Me.ComboBox15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox15.FormattingEnabled = True
        Me.ComboBox15.Items.AddRange(New Object() {"Available", "On Hand", "Purchase Orders + Available", "Purchase Orders + On Hand"})
        Me.ComboBox15.Location = New System.Drawing.Point(800, 9)
        Me.ComboBox15.Name = "ComboBox15"
        Me.ComboBox15.Size = New System.Drawing.Size(34, 21)
        Me.ComboBox15.TabIndex = 36
        Me.ComboBox15.Tag = ""
        Me.ToolTip1.SetToolTip(Me.ComboBox15, "What Quantity to use for update of Store's Quantity?  Default is Available. (On h" & _
        "and less Customer Orders (all types))  (For Testing Only)")
        Me.ComboBox15.Visible = False
        '
        '_txtInventoryCriteriaVal_10
        '
        Me._txtInventoryCriteriaVal_10.Location = New System.Drawing.Point(492, 7)
        Me._txtInventoryCriteriaVal_10.Name = "_txtInventoryCriteriaVal_10"
        Me._txtInventoryCriteriaVal_10.Size = New System.Drawing.Size(53, 20)
        Me._txtInventoryCriteriaVal_10.TabIndex = 34
        Me._txtInventoryCriteriaVal_10.Tag = "txtInventoryCriteriaVal"
        Me.ToolTip1.SetToolTip(Me._txtInventoryCriteriaVal_10, " (For Testing Only)")
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 8)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(19, 13)
        Me.Label44.TabIndex = 33
        Me.Label44.Text = "11"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(154, 10)
        Me.Label45.Name = "_lblUpdateChannelItems_10"
        Me.Label45.Size = New System.Drawing.Size(39, 13)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "Label6"
        '
        '_chkAddAutoActiveItems_10
        '
        Me._chkAddAutoActiveItems_10.AutoSize = True
        Me._chkAddAutoActiveItems_10.Checked = True
        Me._chkAddAutoActiveItems_10.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkAddAutoActiveItems_10.Location = New System.Drawing.Point(60, 9)
        Me._chkAddAutoActiveItems_10.Name = "_chkAddAutoActiveItems_10"
        Me._chkAddAutoActiveItems_10.Size = New System.Drawing.Size(15, 14)
        Me._chkAddAutoActiveItems_10.TabIndex = 25
        Me._chkAddAutoActiveItems_10.Tag = "chkAddAutoActiveItems"
        Me.ToolTip1.SetToolTip(Me._chkAddAutoActiveItems_10, "Check if Adding is part of polling for this interface")
        Me._chkAddAutoActiveItems_10.UseVisualStyleBackColor = True
        '
        '_chkUpdateAutoActiveItems_10
        '
        Me._chkUpdateAutoActiveItems_10.AutoSize = True
        Me._chkUpdateAutoActiveItems_10.Checked = True
        Me._chkUpdateAutoActiveItems_10.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkUpdateAutoActiveItems_10.Location = New System.Drawing.Point(133, 11)
        Me._chkUpdateAutoActiveItems_10.Name = "_chkUpdateAutoActiveItems_10"
        Me._chkUpdateAutoActiveItems_10.Size = New System.Drawing.Size(15, 14)
        Me._chkUpdateAutoActiveItems_10.TabIndex = 20
        Me._chkUpdateAutoActiveItems_10.Tag = "chkUpdateAutoActiveItems\Check if updating is part of polling for this channel (sto" & _
    "re)"
        Me._chkUpdateAutoActiveItems_10.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.BackColor = System.Drawing.Color.Chartreuse
        Me.Button29.Location = New System.Drawing.Point(25, 7)
        Me.Button29.Name = "_cmdDoAddThisStoreItems_10"
        Me.Button29.Size = New System.Drawing.Size(28, 19)
        Me.Button29.TabIndex = 31
        Me.Button29.Tag = ""
        Me.Button29.Text = "A"
        Me.Button29.UseVisualStyleBackColor = False
        '
        'Button30
        '
        Me.Button30.BackColor = System.Drawing.Color.Chartreuse
        Me.Button30.Location = New System.Drawing.Point(99, 6)
        Me.Button30.Name = "_cmdDoUpdateThisStoreItems_10"
        Me.Button30.Size = New System.Drawing.Size(28, 19)
        Me.Button30.TabIndex = 32
        Me.Button30.Tag = "\Update for this store"
        Me.Button30.Text = "U"
        Me.Button30.UseVisualStyleBackColor = False
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(27, 30)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(202, 13)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "Add  Active      Update  Active   Interface"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(6, 401)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(618, 13)
        Me.Label47.TabIndex = 37
        Me.Label47.Text = "Commands (i.e SQL) are in nnnItemUpdate in the CMD/SQL folder) where nnn=StoreName" & _
    " or CartName, etc. See documentation."
        Me.Label47.Visible = False
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(15, 17)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(181, 13)
        Me.Label48.TabIndex = 25
        Me.Label48.Text = "Update (U) or Add (A) This store now"
        '
        'tabItemSettings
        '
        Me.tabItemSettings.BackColor = System.Drawing.SystemColors.Control
        Me.tabItemSettings.Controls.Add(Me.GroupBox4)
        Me.tabItemSettings.Location = New System.Drawing.Point(4, 22)
        Me.tabItemSettings.Name = "tabItemSettings"
        Me.tabItemSettings.Padding = New System.Windows.Forms.Padding(3)
        Me.tabItemSettings.Size = New System.Drawing.Size(879, 461)
        Me.tabItemSettings.TabIndex = 2
        Me.tabItemSettings.Text = "Settings"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.chkItemQtyBySite)
        Me.GroupBox4.Controls.Add(Me.Label16)
        Me.GroupBox4.Controls.Add(Me.Label52)
        Me.GroupBox4.Controls.Add(Me.cboItemQtyUpdateNotFoundErrorLvl)
        Me.GroupBox4.Location = New System.Drawing.Point(0, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(870, 442)
        Me.GroupBox4.TabIndex = 886
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Item Only Settings"
        '
        'chkItemQtyBySite
        '
        Me.chkItemQtyBySite.AutoSize = True
        Me.chkItemQtyBySite.Location = New System.Drawing.Point(744, 407)
        Me.chkItemQtyBySite.Name = "chkItemQtyBySite"
        Me.chkItemQtyBySite.Size = New System.Drawing.Size(101, 17)
        Me.chkItemQtyBySite.TabIndex = 886
        Me.chkItemQtyBySite.Tag = "chkItemQtyBySite"
        Me.chkItemQtyBySite.Text = "Item Qty By Site"
        Me.ToolTip1.SetToolTip(Me.chkItemQtyBySite, "Each QuickBooks Inventory Site is a Store (For Testing Only)")
        Me.chkItemQtyBySite.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(402, 55)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(132, 26)
        Me.Label16.TabIndex = 885
        Me.Label16.Text = "For " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "SureDone Only at this time"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(17, 62)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(231, 13)
        Me.Label52.TabIndex = 883
        Me.Label52.Text = "For Qty Update Not Found in Store Error Level="
        Me.ToolTip1.SetToolTip(Me.Label52, "If the store interface returns a NOT FOUND what error level should it be. Log Onl" & _
        "y=write to log only.")
        '
        'cboItemQtyUpdateNotFoundErrorLvl
        '
        Me.cboItemQtyUpdateNotFoundErrorLvl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemQtyUpdateNotFoundErrorLvl.FormattingEnabled = True
        Me.cboItemQtyUpdateNotFoundErrorLvl.Items.AddRange(New Object() {"LOG Only", "INFO", "WARNING", "ERROR"})
        Me.cboItemQtyUpdateNotFoundErrorLvl.Location = New System.Drawing.Point(278, 58)
        Me.cboItemQtyUpdateNotFoundErrorLvl.Name = "cboItemQtyUpdateNotFoundErrorLvl"
        Me.cboItemQtyUpdateNotFoundErrorLvl.Size = New System.Drawing.Size(103, 21)
        Me.cboItemQtyUpdateNotFoundErrorLvl.TabIndex = 884
        Me.cboItemQtyUpdateNotFoundErrorLvl.Tag = "cboItemQtyUpdateNotFoundErrorLvl"
        Me.ToolTip1.SetToolTip(Me.cboItemQtyUpdateNotFoundErrorLvl, "If the store interface returns a NOT FOUND what error level should it be. Log Onl" & _
        "y=write to log only.")
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(901, 495)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Tab Item  Interfaces 11-20"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(901, 495)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(901, 495)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(901, 495)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(901, 495)
        Me.TabPage7.TabIndex = 6
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(901, 495)
        Me.TabPage8.TabIndex = 7
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(901, 495)
        Me.TabPage9.TabIndex = 8
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(901, 495)
        Me.TabPage10.TabIndex = 9
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.Controls.Add(Me.GroupBox3)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(901, 495)
        Me.TabPage11.TabIndex = 10
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me._lblAddChannel_4)
        Me.GroupBox3.Controls.Add(Me._lblAddChannel_3)
        Me.GroupBox3.Controls.Add(Me._lblAddChannel_2)
        Me.GroupBox3.Controls.Add(Me._lblAddChannel_1)
        Me.GroupBox3.Controls.Add(Me._lblAddChannel_0)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 20)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(811, 290)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Add a new item to the Channel's database"
        '
        '_lblAddChannel_4
        '
        Me._lblAddChannel_4.AutoSize = True
        Me._lblAddChannel_4.Location = New System.Drawing.Point(6, 144)

    End Sub

End Class
