Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.lblItemCustomizationOpt3.Location = New System.Drawing.Point(416, 134)
        Me.lblItemCustomizationOpt3.Name = "lblItemCustomizationOpt3"
        Me.lblItemCustomizationOpt3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemCustomizationOpt3.Size = New System.Drawing.Size(126, 14)
        Me.lblItemCustomizationOpt3.TabIndex = 438
        Me.lblItemCustomizationOpt3.Text = "lblItemCustomizationOpt3"
        Me.lblItemCustomizationOpt3.Visible = False
        '
        'txtItemCustomizationOpt3
        '
        Me.txtItemCustomizationOpt3.Location = New System.Drawing.Point(416, 153)
        Me.txtItemCustomizationOpt3.Name = "txtItemCustomizationOpt3"
        Me.txtItemCustomizationOpt3.Size = New System.Drawing.Size(125, 20)
        Me.txtItemCustomizationOpt3.TabIndex = 437
        Me.txtItemCustomizationOpt3.Tag = "txtItemCustomizationOpt3"
        Me.txtItemCustomizationOpt3.Visible = False
        '
        'chkItemCustomizationOpt1
        '
        Me.chkItemCustomizationOpt1.AutoSize = True
        Me.chkItemCustomizationOpt1.Location = New System.Drawing.Point(566, 40)
        Me.chkItemCustomizationOpt1.Name = "chkItemCustomizationOpt1"
        Me.chkItemCustomizationOpt1.Size = New System.Drawing.Size(152, 18)
        Me.chkItemCustomizationOpt1.TabIndex = 436
        Me.chkItemCustomizationOpt1.Tag = "chkItemCustomizationOpt1"
        Me.chkItemCustomizationOpt1.Text = "chkItemCustomizationOpt1"
        Me.chkItemCustomizationOpt1.UseVisualStyleBackColor = True
        Me.chkItemCustomizationOpt1.Visible = False
        '
        'chkItemCustomizationOpt2
        '
        Me.chkItemCustomizationOpt2.AutoSize = True
        Me.chkItemCustomizationOpt2.Location = New System.Drawing.Point(566, 94)
        Me.chkItemCustomizationOpt2.Name = "chkItemCustomizationOpt2"
        Me.chkItemCustomizationOpt2.Size = New System.Drawing.Size(152, 18)
        Me.chkItemCustomizationOpt2.TabIndex = 435
        Me.chkItemCustomizationOpt2.Tag = "chkItemCustomizationOpt2"
        Me.chkItemCustomizationOpt2.Text = "chkItemCustomizationOpt2"
        Me.chkItemCustomizationOpt2.UseVisualStyleBackColor = True
        Me.chkItemCustomizationOpt2.Visible = False
        '
        'lblItemCustomizationOpt2
        '
        Me.lblItemCustomizationOpt2.AutoSize = True
        Me.lblItemCustomizationOpt2.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemCustomizationOpt2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.lblItemCustomizationOpt2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCustomizationOpt2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemCustomizationOpt2.Location = New System.Drawing.Point(416, 75)
        Me.lblItemCustomizationOpt2.Name = "lblItemCustomizationOpt2"
        Me.lblItemCustomizationOpt2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemCustomizationOpt2.Size = New System.Drawing.Size(126, 14)
        Me.lblItemCustomizationOpt2.TabIndex = 434
        Me.lblItemCustomizationOpt2.Text = "lblItemCustomizationOpt2"
        Me.lblItemCustomizationOpt2.Visible = False
        '
        'txtItemCustomizationOpt2
        '
        Me.txtItemCustomizationOpt2.Location = New System.Drawing.Point(416, 94)
        Me.txtItemCustomizationOpt2.Name = "txtItemCustomizationOpt2"
        Me.txtItemCustomizationOpt2.Size = New System.Drawing.Size(125, 20)
        Me.txtItemCustomizationOpt2.TabIndex = 433
        Me.txtItemCustomizationOpt2.Tag = "txtItemCustomizationOpt2"
        Me.txtItemCustomizationOpt2.Visible = False
        '
        'lblItemCustomizationOpt1
        '
        Me.lblItemCustomizationOpt1.AutoSize = True
        Me.lblItemCustomizationOpt1.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemCustomizationOpt1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemCustomizationOpt1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemCustomizationOpt1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemCustomizationOpt1.Location = New System.Drawing.Point(416, 21)
        Me.lblItemCustomizationOpt1.Name = "lblItemCustomizationOpt1"
        Me.lblItemCustomizationOpt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemCustomizationOpt1.Size = New System.Drawing.Size(126, 14)
        Me.lblItemCustomizationOpt1.TabIndex = 432
        Me.lblItemCustomizationOpt1.Text = "lblItemCustomizationOpt1"
        Me.lblItemCustomizationOpt1.Visible = False
        '
        'txtItemCustomizationOpt1
        '
        Me.txtItemCustomizationOpt1.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemCustomizationOpt1.Location = New System.Drawing.Point(416, 40)
        Me.txtItemCustomizationOpt1.Name = "txtItemCustomizationOpt1"
        Me.txtItemCustomizationOpt1.Size = New System.Drawing.Size(125, 32)
        Me.txtItemCustomizationOpt1.TabIndex = 431
        Me.txtItemCustomizationOpt1.Tag = "txtItemCustomizationOpt1"
        Me.txtItemCustomizationOpt1.Visible = False
        '
        'cboItemNameCustomizationCF
        '
        Me.cboItemNameCustomizationCF.BackColor = System.Drawing.SystemColors.Window
        Me.cboItemNameCustomizationCF.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboItemNameCustomizationCF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItemNameCustomizationCF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboItemNameCustomizationCF.Location = New System.Drawing.Point(18, 225)
        Me.cboItemNameCustomizationCF.Name = "cboItemNameCustomizationCF"
        Me.cboItemNameCustomizationCF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboItemNameCustomizationCF.Size = New System.Drawing.Size(168, 22)
        Me.cboItemNameCustomizationCF.TabIndex = 430
        Me.cboItemNameCustomizationCF.Tag = "cboItemNameCustomizationCF"
        Me.ToolTip1.SetToolTip(Me.cboItemNameCustomizationCF, "Item Custom Field that has matching value (must also be in the Custom Field scree" &
        "n (Gold Edition or Better)")
        Me.cboItemNameCustomizationCF.Visible = False
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.SystemColors.Control
        Me.Label60.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label60.Location = New System.Drawing.Point(15, 208)
        Me.Label60.Name = "Label60"
        Me.Label60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label60.Size = New System.Drawing.Size(90, 14)
        Me.Label60.TabIndex = 429
        Me.Label60.Text = "Item Custom Field"
        Me.Label60.Visible = False
        '
        'txtItemNameCustomizationFFn
        '
        Me.txtItemNameCustomizationFFn.AcceptsReturn = True
        Me.txtItemNameCustomizationFFn.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemNameCustomizationFFn.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemNameCustomizationFFn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNameCustomizationFFn.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemNameCustomizationFFn.Location = New System.Drawing.Point(18, 293)
        Me.txtItemNameCustomizationFFn.MaxLength = 0
        Me.txtItemNameCustomizationFFn.Name = "txtItemNameCustomizationFFn"
        Me.txtItemNameCustomizationFFn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemNameCustomizationFFn.Size = New System.Drawing.Size(433, 20)
        Me.txtItemNameCustomizationFFn.TabIndex = 427
        Me.txtItemNameCustomizationFFn.Tag = "txtItemNameCustomizationFFn"
        Me.ToolTip1.SetToolTip(Me.txtItemNameCustomizationFFn, "(Gold Edition or Better)")
        Me.txtItemNameCustomizationFFn.Visible = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label61.Location = New System.Drawing.Point(18, 277)
        Me.Label61.Name = "Label61"
        Me.Label61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label61.Size = New System.Drawing.Size(275, 14)
        Me.Label61.TabIndex = 426
        Me.Label61.Text = "Item Name Customization Full File Name (if by Material 1)"
        Me.Label61.Visible = False
        '
        'cboItemNameCustomization
        '
        Me.cboItemNameCustomization.BackColor = System.Drawing.SystemColors.Window
        Me.cboItemNameCustomization.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboItemNameCustomization.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItemNameCustomization.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItemNameCustomization.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboItemNameCustomization.Items.AddRange(New Object() {"", "Location Suffix"})
        Me.cboItemNameCustomization.Location = New System.Drawing.Point(18, 41)
        Me.cboItemNameCustomization.Name = "cboItemNameCustomization"
        Me.cboItemNameCustomization.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboItemNameCustomization.Size = New System.Drawing.Size(247, 22)
        Me.cboItemNameCustomization.TabIndex = 425
        Me.cboItemNameCustomization.Tag = "cboItemNameCustomization"
        Me.ToolTip1.SetToolTip(Me.cboItemNameCustomization, "(Gold Edition or Better)")
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label62.Location = New System.Drawing.Point(15, 24)
        Me.Label62.Name = "Label62"
        Me.Label62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label62.Size = New System.Drawing.Size(150, 14)
        Me.Label62.TabIndex = 424
        Me.Label62.Text = "Item Name Customization Rule"
        '
        'cboCAQtyUpdateType
        '
        Me.cboCAQtyUpdateType.FormattingEnabled = True
        Me.cboCAQtyUpdateType.Items.AddRange(New Object() {"UnShipped", "Absolute", "Available", "InStock", "Relative"})
        Me.cboCAQtyUpdateType.Location = New System.Drawing.Point(13, 34)
        Me.cboCAQtyUpdateType.Name = "cboCAQtyUpdateType"
        Me.cboCAQtyUpdateType.Size = New System.Drawing.Size(151, 22)
        Me.cboCAQtyUpdateType.TabIndex = 255
        Me.cboCAQtyUpdateType.Tag = "cboCAQtyUpdateType"
        Me.cboCAQtyUpdateType.Text = "UnShipped"
        Me.ToolTip1.SetToolTip(Me.cboCAQtyUpdateType, "The Channel Advisor Qty Update Type")
        '
        'cboAPIVersionCA
        '
        Me.cboAPIVersionCA.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAPIVersionCA.FormattingEnabled = True
        Me.cboAPIVersionCA.Items.AddRange(New Object() {"v3", "v2", "v1", "v4", "v5", "v6", "v7"})
        Me.cboAPIVersionCA.Location = New System.Drawing.Point(750, 7)
        Me.cboAPIVersionCA.Name = "cboAPIVersionCA"
        Me.cboAPIVersionCA.Size = New System.Drawing.Size(40, 22)
        Me.cboAPIVersionCA.TabIndex = 263
        Me.cboAPIVersionCA.Tag = "cboAPIVersionCA"
        Me.cboAPIVersionCA.Text = "v6"
        Me.ToolTip1.SetToolTip(Me.cboAPIVersionCA, "In the type Hour, Days, Minute ")
        '
        'cboPPSendInterval
        '
        Me.cboPPSendInterval.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPPSendInterval.FormattingEnabled = True
        Me.cboPPSendInterval.Items.AddRange(New Object() {"1 Day", "1 Hour", "3 Hours", "6 Hours", "12 Hours", "5 Minutes", "15 Minutes", "30 Minutes", "45 Minutes"})
        Me.cboPPSendInterval.Location = New System.Drawing.Point(6, 40)
        Me.cboPPSendInterval.Name = "cboPPSendInterval"
        Me.cboPPSendInterval.Size = New System.Drawing.Size(73, 22)
        Me.cboPPSendInterval.TabIndex = 0
        Me.cboPPSendInterval.Tag = "cboPPSendInterval"
        Me.cboPPSendInterval.Text = "1 Day"
        Me.ToolTip1.SetToolTip(Me.cboPPSendInterval, "In the type Hour, Days, Minute ")
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(192, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Internal interval for orders from PayPal"
        Me.ToolTip1.SetToolTip(Me.Label4, "This is the time interval for orders.  Use a small interval if you get a lot of " &
        "orders. Each interval should produce less than 100 orders (around 50 would be go" &
        "od)")
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.Label30)
        Me.GroupBox13.Controls.Add(Me.cboBusCatVariantCode)
        Me.GroupBox13.Controls.Add(Me.Label38)
        Me.GroupBox13.Controls.Add(Me.cboBusCatProductCode)
        Me.GroupBox13.Controls.Add(Me.Label37)
        Me.GroupBox13.Location = New System.Drawing.Point(9, 10)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(332, 188)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Business Catalyst Quantity On Hand Update"
        Me.ToolTip1.SetToolTip(Me.GroupBox13, "What field in the QBPOS Item Record is the stores Product Code")
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(141, 38)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(163, 14)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Fields in the QBPOS Item Record"
        '
        'cboBusCatVariantCode
        '
        Me.cboBusCatVariantCode.FormattingEnabled = True
        Me.cboBusCatVariantCode.Items.AddRange(New Object() {"ALU", "Name", "Number", "Desc2", "UPC", "ListID", "--Type Custom Field Name--"})
        Me.cboBusCatVariantCode.Location = New System.Drawing.Point(144, 99)
        Me.cboBusCatVariantCode.Name = "cboBusCatVariantCode"
        Me.cboBusCatVariantCode.Size = New System.Drawing.Size(170, 22)
        Me.cboBusCatVariantCode.TabIndex = 9
        Me.cboBusCatVariantCode.Tag = "cboBusCatVariantCode"
        Me.cboBusCatVariantCode.Text = "Number"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(52, 102)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label38.Size = New System.Drawing.Size(83, 14)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "Variant Code is:"
        Me.ToolTip1.SetToolTip(Me.Label38, "If variants are used where in QBPOS's item record is it?")
        '
        'cboBusCatProductCode
        '
        Me.cboBusCatProductCode.FormattingEnabled = True
        Me.cboBusCatProductCode.Items.AddRange(New Object() {"ALU", "Name", "Number", "Desc2", "UPC", "ListID", "--Type Custom Field Name--"})
        Me.cboBusCatProductCode.Location = New System.Drawing.Point(144, 67)
        Me.cboBusCatProductCode.Name = "cboBusCatProductCode"
        Me.cboBusCatProductCode.Size = New System.Drawing.Size(170, 22)
        Me.cboBusCatProductCode.TabIndex = 7
        Me.cboBusCatProductCode.Tag = "cboBusCatProductCode"
        Me.cboBusCatProductCode.Text = "Name"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(52, 70)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(86, 14)
        Me.Label37.TabIndex = 6
        Me.Label37.Text = "Product Code is:"
        '
        'TabAmaSetOnly
        '
        Me.TabAmaSetOnly.BackColor = System.Drawing.SystemColors.Control
        Me.TabAmaSetOnly.Controls.Add(Me.fraAmazonSetOnly)
        Me.TabAmaSetOnly.Location = New System.Drawing.Point(4, 23)
        Me.TabAmaSetOnly.Name = "TabAmaSetOnly"
        Me.TabAmaSetOnly.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAmaSetOnly.Size = New System.Drawing.Size(871, 481)
        Me.TabAmaSetOnly.TabIndex = 0
        Me.TabAmaSetOnly.Text = "Settlement Only (No Order Reports)"
        Me.ToolTip1.SetToolTip(Me.TabAmaSetOnly, "Use this fir the Settlement Report is the only report to use")
        '
        'fraAmazonSetOnly
        '
        Me.fraAmazonSetOnly.BackColor = System.Drawing.SystemColors.Control
        Me.fraAmazonSetOnly.Controls.Add(Me.Label5)
        Me.fraAmazonSetOnly.Controls.Add(Me.cboCartAmazonTransTypeSetOnly)
        Me.fraAmazonSetOnly.Controls.Add(Me.Label6)
        Me.fraAmazonSetOnly.Controls.Add(Me.lstOptCartDefaultsAmazonSetOnly)
        Me.fraAmazonSetOnly.Controls.Add(Me.chkCartAmaSetOnly)
        Me.fraAmazonSetOnly.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAmazonSetOnly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraAmazonSetOnly.Location = New System.Drawing.Point(10, 6)
        Me.fraAmazonSetOnly.Name = "fraAmazonSetOnly"
        Me.fraAmazonSetOnly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraAmazonSetOnly.Size = New System.Drawing.Size(855, 469)
        Me.fraAmazonSetOnly.TabIndex = 286
        Me.fraAmazonSetOnly.TabStop = False
        Me.fraAmazonSetOnly.Text = "Amazon Settlement Report Only - if checked, Order Reports were NOT processed. "
        Me.ToolTip1.SetToolTip(Me.fraAmazonSetOnly, "This section is used if ONLY the Amazon Settlement Report is used. It will post f" &
        "ees, adjustments and the bank.")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 298)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(636, 32)
        Me.Label5.TabIndex = 322
        Me.Label5.Text = "This will create 1 Journal Entry for Sales, less commissions, fees, adjustments a" &
    "nd post to the bank " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(an effective Deposit).  All Accounts are on the " &
    "'Common to All' tab."
        '
        'cboCartAmazonTransTypeSetOnly
        '
        Me.cboCartAmazonTransTypeSetOnly.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCartAmazonTransTypeSetOnly.FormattingEnabled = True
        Me.cboCartAmazonTransTypeSetOnly.Items.AddRange(New Object() {"Do NOT create Deposit", "Journal Entries", "Checks (For Fess, Promos, and Adj)", "Posted to Sales Transaction"})
        Me.cboCartAmazonTransTypeSetOnly.Location = New System.Drawing.Point(438, 43)
        Me.cboCartAmazonTransTypeSetOnly.Name = "cboCartAmazonTransTypeSetOnly"
        Me.cboCartAmazonTransTypeSetOnly.Size = New System.Drawing.Size(290, 22)
        Me.cboCartAmazonTransTypeSetOnly.TabIndex = 321
        Me.cboCartAmazonTransTypeSetOnly.Tag = ""
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonTransTypeSetOnly, "Options on how Amazon Settlement Report Fees, etc are to be handled when orders " &
        "are imported separately. What QB TransType, etc. (For Testing Only)")
        Me.cboCartAmazonTransTypeSetOnly.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(3, 41)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(47, 14)
        Me.Label6.TabIndex = 320
        Me.Label6.Text = "Options:"
        Me.ToolTip1.SetToolTip(Me.Label6, "(For Testing Only)")
        '
        'lstOptCartDefaultsAmazonSetOnly
        '
        Me.lstOptCartDefaultsAmazonSetOnly.CheckOnClick = True
        Me.lstOptCartDefaultsAmazonSetOnly.FormattingEnabled = True
        Me.lstOptCartDefaultsAmazonSetOnly.Items.AddRange(New Object() {"DO get FBA with Orders", "Use Below for Settlement Reports", "Use Summary Journal Entry for ALL", "Orders were ALREADY processed", "Fees were in Sales Trans - do not expense", "Settlement do NOT post Orders", "Settlement do NOT post Adjustments", "Settlement do NOT post Fees", "Settlement do NOT post Promos", "Settlement do NOT post to Bank", "Only FBA/AFN - Amazon Fulfillment", "Only MFN - Merchant Fulfillment"})
        Me.lstOptCartDefaultsAmazonSetOnly.Location = New System.Drawing.Point(6, 58)
        Me.lstOptCartDefaultsAmazonSetOnly.Name = "lstOptCartDefaultsAmazonSetOnly"
        Me.lstOptCartDefaultsAmazonSetOnly.Size = New System.Drawing.Size(350, 154)
        Me.lstOptCartDefaultsAmazonSetOnly.TabIndex = 319
        Me.lstOptCartDefaultsAmazonSetOnly.Tag = ""
        Me.ToolTip1.SetToolTip(Me.lstOptCartDefaultsAmazonSetOnly, "Please note that if the below is only activated if 'Use Below for Setttlement Rep" &
        "orts' is checked.  (Platinum Edition or Better).  (For Testing Only)")
        '
        'chkCartAmaSetOnly
        '
        Me.chkCartAmaSetOnly.AutoSize = True
        Me.chkCartAmaSetOnly.Location = New System.Drawing.Point(6, 19)
        Me.chkCartAmaSetOnly.Name = "chkCartAmaSetOnly"
        Me.chkCartAmaSetOnly.Size = New System.Drawing.Size(247, 18)
        Me.chkCartAmaSetOnly.TabIndex = 315
        Me.chkCartAmaSetOnly.Tag = "chkCartAmaSetOnly"
        Me.chkCartAmaSetOnly.Text = "Proceessing the Settlement Report only"
        Me.ToolTip1.SetToolTip(Me.chkCartAmaSetOnly, "Check if only the Settlement Reports are processed.  Order Reports are not.")
        Me.chkCartAmaSetOnly.UseVisualStyleBackColor = True
        '
        'TabAmaSetMixed
        '
        Me.TabAmaSetMixed.BackColor = System.Drawing.SystemColors.Control
        Me.TabAmaSetMixed.Controls.Add(Me.fraAmazonMixed)
        Me.TabAmaSetMixed.Location = New System.Drawing.Point(4, 23)
        Me.TabAmaSetMixed.Name = "TabAmaSetMixed"
        Me.TabAmaSetMixed.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAmaSetMixed.Size = New System.Drawing.Size(871, 481)
        Me.TabAmaSetMixed.TabIndex = 1
        Me.TabAmaSetMixed.Text = "Settlement Mixed with Order Reports (previously processed)"
        Me.ToolTip1.SetToolTip(Me.TabAmaSetMixed, "Use this if you use the Order Reports AND the Setttlement Report (to get fees, et" &
        "c.)")
        '
        'fraAmazonMixed
        '
        Me.fraAmazonMixed.BackColor = System.Drawing.SystemColors.Control
        Me.fraAmazonMixed.Controls.Add(Me._cboCartAmazonFilterTypes_0)
        Me.fraAmazonMixed.Controls.Add(Me.Label65)
        Me.fraAmazonMixed.Controls.Add(Me._cboCartAmazonFilterFulFil_0)
        Me.fraAmazonMixed.Controls.Add(Me.Label64)
        Me.fraAmazonMixed.Controls.Add(Me.GroupBox3)
        Me.fraAmazonMixed.Controls.Add(Me.lstOptCartDefaultsAmzSetMixed)
        Me.fraAmazonMixed.Controls.Add(Me.Label31)
        Me.fraAmazonMixed.Controls.Add(Me.Label32)
        Me.fraAmazonMixed.Controls.Add(Me.chkCartAmaSetMixed)
        Me.fraAmazonMixed.Controls.Add(Me.cboCartAmazonTransType)
        Me.fraAmazonMixed.Controls.Add(Me.Label33)
        Me.fraAmazonMixed.Location = New System.Drawing.Point(7, 6)
        Me.fraAmazonMixed.Name = "fraAmazonMixed"
        Me.fraAmazonMixed.Size = New System.Drawing.Size(858, 469)
        Me.fraAmazonMixed.TabIndex = 0
        Me.fraAmazonMixed.TabStop = False
        Me.fraAmazonMixed.Text = "Process the non-Order portion of the Settlement Report since the Orders per prev" &
    "iously processed i.e. Fees, etc. Will post to the bank."
        '
        '_cboCartAmazonFilterTypes_0
        '
        Me._cboCartAmazonFilterTypes_0.FormattingEnabled = True
        Me._cboCartAmazonFilterTypes_0.Items.AddRange(New Object() {"", "Refund"})
        Me._cboCartAmazonFilterTypes_0.Location = New System.Drawing.Point(450, 245)
        Me._cboCartAmazonFilterTypes_0.Name = "_cboCartAmazonFilterTypes_0"
        Me._cboCartAmazonFilterTypes_0.Size = New System.Drawing.Size(134, 22)
        Me._cboCartAmazonFilterTypes_0.TabIndex = 325
        Me._cboCartAmazonFilterTypes_0.Tag = "cboCartAmazonFilterTypes"
        Me.ToolTip1.SetToolTip(Me._cboCartAmazonFilterTypes_0, "Filter - Only get these types (Platinum Edition or Better)")
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(447, 228)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(135, 14)
        Me.Label65.TabIndex = 324
        Me.Label65.Text = "Types Filter - only process"
        Me.ToolTip1.SetToolTip(Me.Label65, "Only process these types i.e. Adjustments, Refunds - Platinum Edition or Better")
        '
        '_cboCartAmazonFilterFulFil_0
        '
        Me._cboCartAmazonFilterFulFil_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCartAmazonFilterFulFil_0.FormattingEnabled = True
        Me._cboCartAmazonFilterFulFil_0.Items.AddRange(New Object() {"", "AFN"})
        Me._cboCartAmazonFilterFulFil_0.Location = New System.Drawing.Point(298, 245)
        Me._cboCartAmazonFilterFulFil_0.Name = "_cboCartAmazonFilterFulFil_0"
        Me._cboCartAmazonFilterFulFil_0.Size = New System.Drawing.Size(134, 22)
        Me._cboCartAmazonFilterFulFil_0.TabIndex = 323
        Me._cboCartAmazonFilterFulFil_0.Tag = "cboCartAmazonFilterFulFil"
        Me.ToolTip1.SetToolTip(Me._cboCartAmazonFilterFulFil_0, "Filter - Only get these Fulfillment Centers (Platinum Edition or Better)")
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(295, 228)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(153, 14)
        Me.Label64.TabIndex = 322
        Me.Label64.Text = "Fullfilment Filter - only process"
        Me.ToolTip1.SetToolTip(Me.Label64, "Field to use for filtering - Platinum Edition or Better")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.optCartAmazonTransTypeJournal)
        Me.GroupBox3.Controls.Add(Me.optCartAmazonTransTypeCheck)
        Me.GroupBox3.Controls.Add(Me.optCartAmazonTransTypeDeposit)
        Me.GroupBox3.Location = New System.Drawing.Point(294, 69)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(326, 142)
        Me.GroupBox3.TabIndex = 321
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Settlement Report what transactions to create for Fees, etc:"
        '
        'optCartAmazonTransTypeJournal
        '
        Me.optCartAmazonTransTypeJournal.AutoSize = True
        Me.optCartAmazonTransTypeJournal.Location = New System.Drawing.Point(18, 40)
        Me.optCartAmazonTransTypeJournal.Name = "optCartAmazonTransTypeJournal"
        Me.optCartAmazonTransTypeJournal.Size = New System.Drawing.Size(236, 18)
        Me.optCartAmazonTransTypeJournal.TabIndex = 2
        Me.optCartAmazonTransTypeJournal.Tag = "optCartAmazonTransTypeJournal"
        Me.optCartAmazonTransTypeJournal.Text = "Journal Entry - Creates just 1 for everything"
        Me.ToolTip1.SetToolTip(Me.optCartAmazonTransTypeJournal, "Creates Journal Entry for all but Sales")
        Me.optCartAmazonTransTypeJournal.UseVisualStyleBackColor = True
        '
        'optCartAmazonTransTypeCheck
        '
        Me.optCartAmazonTransTypeCheck.AutoSize = True
        Me.optCartAmazonTransTypeCheck.Location = New System.Drawing.Point(18, 61)
        Me.optCartAmazonTransTypeCheck.Name = "optCartAmazonTransTypeCheck"
        Me.optCartAmazonTransTypeCheck.Size = New System.Drawing.Size(272, 18)
        Me.optCartAmazonTransTypeCheck.TabIndex = 1
        Me.optCartAmazonTransTypeCheck.Tag = "optCartAmazonTransTypeCheck"
        Me.optCartAmazonTransTypeCheck.Text = "Check for Fees, etc. Journal Entry for Bank Deposit"
        Me.ToolTip1.SetToolTip(Me.optCartAmazonTransTypeCheck, "Creates a Check for the Fees, etc. Journal for the 'Deposit'. No sales - should h" &
        "ave already been done.")
        Me.optCartAmazonTransTypeCheck.UseVisualStyleBackColor = True
        '
        'optCartAmazonTransTypeDeposit
        '
        Me.optCartAmazonTransTypeDeposit.AutoSize = True
        Me.optCartAmazonTransTypeDeposit.Checked = True
        Me.optCartAmazonTransTypeDeposit.Location = New System.Drawing.Point(18, 19)
        Me.optCartAmazonTransTypeDeposit.Name = "optCartAmazonTransTypeDeposit"
        Me.optCartAmazonTransTypeDeposit.Size = New System.Drawing.Size(209, 18)
        Me.optCartAmazonTransTypeDeposit.TabIndex = 0
        Me.optCartAmazonTransTypeDeposit.TabStop = True
        Me.optCartAmazonTransTypeDeposit.Tag = "optCartAmazonTransTypeDeposit"
        Me.optCartAmazonTransTypeDeposit.Text = "Deposit - Creates just 1 for everything"
        Me.ToolTip1.SetToolTip(Me.optCartAmazonTransTypeDeposit, "Creates 1 Deposit of all the Receivables and takes out fees, etc.")
        Me.optCartAmazonTransTypeDeposit.UseVisualStyleBackColor = True
        '
        'lstOptCartDefaultsAmzSetMixed
        '
        Me.lstOptCartDefaultsAmzSetMixed.CheckOnClick = True
        Me.lstOptCartDefaultsAmzSetMixed.FormattingEnabled = True
        Me.lstOptCartDefaultsAmzSetMixed.Items.AddRange(New Object() {"Take Fees, etc from Bank not Funds Accnt", "Do NOT create Deposit"})
        Me.lstOptCartDefaultsAmzSetMixed.Location = New System.Drawing.Point(6, 58)
        Me.lstOptCartDefaultsAmzSetMixed.Name = "lstOptCartDefaultsAmzSetMixed"
        Me.lstOptCartDefaultsAmzSetMixed.Size = New System.Drawing.Size(244, 154)
        Me.lstOptCartDefaultsAmzSetMixed.TabIndex = 320
        Me.lstOptCartDefaultsAmzSetMixed.Tag = ""
        Me.ToolTip1.SetToolTip(Me.lstOptCartDefaultsAmzSetMixed, "(For Testing Only)")
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(17, 387)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(737, 48)
        Me.Label31.TabIndex = 317
        Me.Label31.Text = resources.GetString("Label31.Text")
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(3, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(47, 14)
        Me.Label32.TabIndex = 302
        Me.Label32.Text = "Options:"
        Me.ToolTip1.SetToolTip(Me.Label32, "(For Testing Only)")
        '
        'chkCartAmaSetMixed
        '
        Me.chkCartAmaSetMixed.AutoSize = True
        Me.chkCartAmaSetMixed.Location = New System.Drawing.Point(6, 19)
        Me.chkCartAmaSetMixed.Name = "chkCartAmaSetMixed"
        Me.chkCartAmaSetMixed.Size = New System.Drawing.Size(372, 18)
        Me.chkCartAmaSetMixed.TabIndex = 316
        Me.chkCartAmaSetMixed.Tag = "chkCartAmaSetMixed"
        Me.chkCartAmaSetMixed.Text = "Mixed Processing - Order Report Processed Separately by this program"
        Me.ToolTip1.SetToolTip(Me.chkCartAmaSetMixed, "Check if the order reports are processed seperately")
        Me.chkCartAmaSetMixed.UseVisualStyleBackColor = True
        '
        'cboCartAmazonTransType
        '
        Me.cboCartAmazonTransType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCartAmazonTransType.FormattingEnabled = True
        Me.cboCartAmazonTransType.Items.AddRange(New Object() {"--With/as Sales Transaction--", "Deposit Full (part of)", "Journal Entries", "Checks (For Fess, Promos, and Adj)", "Posted to Sales Transaction"})
        Me.cboCartAmazonTransType.Location = New System.Drawing.Point(446, 38)
        Me.cboCartAmazonTransType.Name = "cboCartAmazonTransType"
        Me.cboCartAmazonTransType.Size = New System.Drawing.Size(290, 22)
        Me.cboCartAmazonTransType.TabIndex = 292
        Me.cboCartAmazonTransType.Tag = "cboCartAmazonTransType"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonTransType, "Options on how Amazon Settlement Report Fees, etc are to be handled when orders " &
        "are imported separately. What QB TransType, etc.")
        Me.cboCartAmazonTransType.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(439, 16)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(297, 14)
        Me.Label33.TabIndex = 293
        Me.Label33.Text = "Settlement Report what transactions to create for Fees, etc:"
        Me.Label33.Visible = False
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(26, 15)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(305, 14)
        Me.Label35.TabIndex = 319
        Me.Label35.Text = "Amazon Type       are these type of tranactions in QuickBooks"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.Label35, "Commissions on item sales")
        '
        'lstOptCartDefaultsAmazon
        '
        Me.lstOptCartDefaultsAmazon.CheckOnClick = True
        Me.lstOptCartDefaultsAmazon.FormattingEnabled = True
        Me.lstOptCartDefaultsAmazon.Items.AddRange(New Object() {"DO get FBA with Orders"})
        Me.lstOptCartDefaultsAmazon.Location = New System.Drawing.Point(23, 47)
        Me.lstOptCartDefaultsAmazon.Name = "lstOptCartDefaultsAmazon"
        Me.lstOptCartDefaultsAmazon.Size = New System.Drawing.Size(299, 169)
        Me.lstOptCartDefaultsAmazon.TabIndex = 291
        Me.lstOptCartDefaultsAmazon.Tag = "lstOptCartDefaultsAmazon"
        Me.ToolTip1.SetToolTip(Me.lstOptCartDefaultsAmazon, "Please note that if the below is only activated if 'Use Below for Setttlement Rep" &
        "orts' is checked.  (Platinum Edition or Better).")
        '
        'cboCartAmazonFeesAccntIncome
        '
        Me.cboCartAmazonFeesAccntIncome.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntIncome.Location = New System.Drawing.Point(6, 242)
        Me.cboCartAmazonFeesAccntIncome.Name = "cboCartAmazonFeesAccntIncome"
        Me.cboCartAmazonFeesAccntIncome.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntIncome.TabIndex = 324
        Me.cboCartAmazonFeesAccntIncome.Tag = "cboCartAmazonFeesAccntIncome"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntIncome, "Income Account")
        '
        'cboCartAmazonFeesAccntAdjust
        '
        Me.cboCartAmazonFeesAccntAdjust.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntAdjust.Location = New System.Drawing.Point(6, 200)
        Me.cboCartAmazonFeesAccntAdjust.Name = "cboCartAmazonFeesAccntAdjust"
        Me.cboCartAmazonFeesAccntAdjust.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntAdjust.TabIndex = 306
        Me.cboCartAmazonFeesAccntAdjust.Tag = "cboCartAmazonFeesAccntAdjust"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntAdjust, "Adjustment Account")
        '
        'cboCartAmazonFeesPayee
        '
        Me.cboCartAmazonFeesPayee.FormattingEnabled = True
        Me.cboCartAmazonFeesPayee.Location = New System.Drawing.Point(6, 295)
        Me.cboCartAmazonFeesPayee.Name = "cboCartAmazonFeesPayee"
        Me.cboCartAmazonFeesPayee.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesPayee.TabIndex = 299
        Me.cboCartAmazonFeesPayee.Tag = "cboCartAmazonFeesPayee"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesPayee, "Payee for checks")
        '
        'cboCartAmazonFeesAccntBank
        '
        Me.cboCartAmazonFeesAccntBank.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntBank.Location = New System.Drawing.Point(9, 33)
        Me.cboCartAmazonFeesAccntBank.Name = "cboCartAmazonFeesAccntBank"
        Me.cboCartAmazonFeesAccntBank.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntBank.TabIndex = 294
        Me.cboCartAmazonFeesAccntBank.Tag = "cboCartAmazonFeesAccntBank"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntBank, "Fees Taken from this account")
        '
        'cboCartAmazonFeesAccntFees
        '
        Me.cboCartAmazonFeesAccntFees.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntFees.Location = New System.Drawing.Point(6, 73)
        Me.cboCartAmazonFeesAccntFees.Name = "cboCartAmazonFeesAccntFees"
        Me.cboCartAmazonFeesAccntFees.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntFees.TabIndex = 297
        Me.cboCartAmazonFeesAccntFees.Tag = "cboCartAmazonFeesAccntFees"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntFees, "Expense Account for Fees")
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 99)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(83, 14)
        Me.Label41.TabIndex = 310
        Me.Label41.Text = "Funds Account:"
        Me.ToolTip1.SetToolTip(Me.Label41, "Account where funds are if orders where previously impoted i.e Undeposited Funds" &
        "")
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(6, 16)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(129, 14)
        Me.Label42.TabIndex = 296
        Me.Label42.Text = "Taken from (Bank) Accnt:"
        Me.ToolTip1.SetToolTip(Me.Label42, "Bank Account for Checks or Journals")
        '
        'cboCartAmazonFeesAccntFunds
        '
        Me.cboCartAmazonFeesAccntFunds.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntFunds.Location = New System.Drawing.Point(6, 116)
        Me.cboCartAmazonFeesAccntFunds.Name = "cboCartAmazonFeesAccntFunds"
        Me.cboCartAmazonFeesAccntFunds.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntFunds.TabIndex = 311
        Me.cboCartAmazonFeesAccntFunds.Tag = "cboCartAmazonFeesAccntFunds"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntFunds, "Account for funds i.e. Undeposited Funds if orders where previously imported.")
        '
        'cboCartAmazonFeesAccntPromo
        '
        Me.cboCartAmazonFeesAccntPromo.FormattingEnabled = True
        Me.cboCartAmazonFeesAccntPromo.Location = New System.Drawing.Point(6, 158)
        Me.cboCartAmazonFeesAccntPromo.Name = "cboCartAmazonFeesAccntPromo"
        Me.cboCartAmazonFeesAccntPromo.Size = New System.Drawing.Size(293, 22)
        Me.cboCartAmazonFeesAccntPromo.TabIndex = 301
        Me.cboCartAmazonFeesAccntPromo.Tag = "cboCartAmazonFeesAccntPromo"
        Me.ToolTip1.SetToolTip(Me.cboCartAmazonFeesAccntPromo, "Promo Account")
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Items.AddRange(New Object() {"DO get FBA with Orders", "Use Below for Settlement Reports", "Use Summary Journal Entry for ALL", "Orders were ALREADY processed", "Fees were in Sales Trans - do not expense", "Settlement do NOT post Orders ", "Settlement do NOT post Adjustments", "Settlement do NOT post Fees", "Settlement do NOT post Promos", "Settlement do NOT post to Bank"})
        Me.CheckedListBox1.Location = New System.Drawing.Point(17, 54)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(299, 169)
        Me.CheckedListBox1.TabIndex = 292
        Me.CheckedListBox1.Tag = "lstOptCartDefaultsAmazon"
        Me.ToolTip1.SetToolTip(Me.CheckedListBox1, "Please note that if the below is only activated if 'Use Below for Setttlement Rep" &
        "orts' is checked.  (Platinum Edition or Better).")
        '
        'chkCAMultiSendItemDontCheck
        '
        Me.chkCAMultiSendItemDontCheck.AutoSize = True
        Me.chkCAMultiSendItemDontCheck.Location = New System.Drawing.Point(94, 44)
        Me.chkCAMultiSendItemDontCheck.Name = "chkCAMultiSendItemDontCheck"
        Me.chkCAMultiSendItemDontCheck.Size = New System.Drawing.Size(281, 18)
        Me.chkCAMultiSendItemDontCheck.TabIndex = 266
        Me.chkCAMultiSendItemDontCheck.Tag = "chkCAMultiSendItemDontCheck"
        Me.chkCAMultiSendItemDontCheck.Text = "Send Request but DON'T check response (very fast)"
        Me.ToolTip1.SetToolTip(Me.chkCAMultiSendItemDontCheck, "Very fast (send and forget)- Will check but not wait for or check the response. (P" &
        "latinum Edition or Better)")
        Me.chkCAMultiSendItemDontCheck.UseVisualStyleBackColor = True
        '
        'chkCAInterfaceUseCreateDate
        '
        Me.chkCAInterfaceUseCreateDate.AutoSize = True
        Me.chkCAInterfaceUseCreateDate.BackColor = System.Drawing.SystemColors.Control
        Me.chkCAInterfaceUseCreateDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCAInterfaceUseCreateDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCAInterfaceUseCreateDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCAInterfaceUseCreateDate.Location = New System.Drawing.Point(9, 128)
        Me.chkCAInterfaceUseCreateDate.Name = "chkCAInterfaceUseCreateDate"
        Me.chkCAInterfaceUseCreateDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCAInterfaceUseCreateDate.Size = New System.Drawing.Size(224, 18)
        Me.chkCAInterfaceUseCreateDate.TabIndex = 424
        Me.chkCAInterfaceUseCreateDate.Tag = "chkCAInterfaceUseCreateDate"
        Me.chkCAInterfaceUseCreateDate.Text = "Use Trans Date not Status Changed Date"
        Me.ToolTip1.SetToolTip(Me.chkCAInterfaceUseCreateDate, "Use Creation Date not Status Changed Date i.e. Channel Advisor")
        Me.chkCAInterfaceUseCreateDate.UseVisualStyleBackColor = False
        '
        'chkChannelAdvisorDoNotGetProductInfo
        '
        Me.chkChannelAdvisorDoNotGetProductInfo.AutoSize = True
        Me.chkChannelAdvisorDoNotGetProductInfo.BackColor = System.Drawing.SystemColors.Control
        Me.chkChannelAdvisorDoNotGetProductInfo.Checked = True
        Me.chkChannelAdvisorDoNotGetProductInfo.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkChannelAdvisorDoNotGetProductInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkChannelAdvisorDoNotGetProductInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkChannelAdvisorDoNotGetProductInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkChannelAdvisorDoNotGetProductInfo.Location = New System.Drawing.Point(9, 148)
        Me.chkChannelAdvisorDoNotGetProductInfo.Name = "chkChannelAdvisorDoNotGetProductInfo"
        Me.chkChannelAdvisorDoNotGetProductInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkChannelAdvisorDoNotGetProductInfo.Size = New System.Drawing.Size(139, 18)
        Me.chkChannelAdvisorDoNotGetProductInfo.TabIndex = 425
        Me.chkChannelAdvisorDoNotGetProductInfo.Tag = "chkChannelAdvisorDoNotGetProductInfo"
        Me.chkChannelAdvisorDoNotGetProductInfo.Text = "Do Not Get Product Info"
        Me.ToolTip1.SetToolTip(Me.chkChannelAdvisorDoNotGetProductInfo, "Use with Store Advanced ")
        Me.chkChannelAdvisorDoNotGetProductInfo.UseVisualStyleBackColor = False
        '
        'fraChannelAdvisor
        '
        Me.fraChannelAdvisor.BackColor = System.Drawing.SystemColors.Control
        Me.fraChannelAdvisor.Controls.Add(Me._optSKUCheck_2)
        Me.fraChannelAdvisor.Controls.Add(Me._optSKUCheck_1)
        Me.fraChannelAdvisor.Controls.Add(Me._optSKUCheck_0)
        Me.fraChannelAdvisor.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraChannelAdvisor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraChannelAdvisor.Location = New System.Drawing.Point(120, 20)
        Me.fraChannelAdvisor.Name = "fraChannelAdvisor"
        Me.fraChannelAdvisor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraChannelAdvisor.Size = New System.Drawing.Size(113, 73)
        Me.fraChannelAdvisor.TabIndex = 426
        Me.fraChannelAdvisor.TabStop = False
        Me.fraChannelAdvisor.Text = "SKU/Item Check "
        Me.ToolTip1.SetToolTip(Me.fraChannelAdvisor, "For Store Interfaces that support SKU/Item pre-look ups")
        '
        '_optSKUCheck_2
        '
        Me._optSKUCheck_2.AutoSize = True
        Me._optSKUCheck_2.BackColor = System.Drawing.SystemColors.Control
        Me._optSKUCheck_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSKUCheck_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSKUCheck_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSKUCheck_2.Location = New System.Drawing.Point(8, 48)
        Me._optSKUCheck_2.Name = "_optSKUCheck_2"
        Me._optSKUCheck_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSKUCheck_2.Size = New System.Drawing.Size(54, 18)
        Me._optSKUCheck_2.TabIndex = 61
        Me._optSKUCheck_2.TabStop = True
        Me._optSKUCheck_2.Tag = "optSKUCheck"
        Me._optSKUCheck_2.Text = "Never"
        Me.ToolTip1.SetToolTip(Me._optSKUCheck_2, "overrides store")
        Me._optSKUCheck_2.UseVisualStyleBackColor = False
        '
        '_optSKUCheck_1
        '
        Me._optSKUCheck_1.AutoSize = True
        Me._optSKUCheck_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSKUCheck_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSKUCheck_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSKUCheck_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSKUCheck_1.Location = New System.Drawing.Point(8, 32)
        Me._optSKUCheck_1.Name = "_optSKUCheck_1"
        Me._optSKUCheck_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSKUCheck_1.Size = New System.Drawing.Size(66, 18)
        Me._optSKUCheck_1.TabIndex = 60
        Me._optSKUCheck_1.TabStop = True
        Me._optSKUCheck_1.Tag = "optSKUCheck"
        Me._optSKUCheck_1.Text = "Always "
        Me.ToolTip1.SetToolTip(Me._optSKUCheck_1, "overrides store")
        Me._optSKUCheck_1.UseVisualStyleBackColor = False
        '
        '_optSKUCheck_0
        '
        Me._optSKUCheck_0.AutoSize = True
        Me._optSKUCheck_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSKUCheck_0.Checked = True
        Me._optSKUCheck_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSKUCheck_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSKUCheck_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optSKUCheck_0.Location = New System.Drawing.Point(8, 16)
        Me._optSKUCheck_0.Name = "_optSKUCheck_0"
        Me._optSKUCheck_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSKUCheck_0.Size = New System.Drawing.Size(59, 18)
        Me._optSKUCheck_0.TabIndex = 59
        Me._optSKUCheck_0.TabStop = True
        Me._optSKUCheck_0.Tag = "optSKUCheck"
        Me._optSKUCheck_0.Text = "Default"
        Me.ToolTip1.SetToolTip(Me._optSKUCheck_0, "Use Store Setting if provided")
        Me._optSKUCheck_0.UseVisualStyleBackColor = False
        '
        'txtCAItemsPerBlock
        '
        Me.txtCAItemsPerBlock.Location = New System.Drawing.Point(395, 68)
        Me.txtCAItemsPerBlock.Name = "txtCAItemsPerBlock"
        Me.txtCAItemsPerBlock.Size = New System.Drawing.Size(41, 20)
        Me.txtCAItemsPerBlock.TabIndex = 260
        Me.txtCAItemsPerBlock.Tag = "txtCAItemsPerBlock"
        Me.txtCAItemsPerBlock.Text = "250"
        Me.ToolTip1.SetToolTip(Me.txtCAItemsPerBlock, "Number of items per request.  (Platinum Edition or Better)")
        '
        'chkCAMultiSendItemsPerRequest
        '
        Me.chkCAMultiSendItemsPerRequest.AutoSize = True
        Me.chkCAMultiSendItemsPerRequest.Location = New System.Drawing.Point(10, 71)
        Me.chkCAMultiSendItemsPerRequest.Name = "chkCAMultiSendItemsPerRequest"
        Me.chkCAMultiSendItemsPerRequest.Size = New System.Drawing.Size(360, 18)
        Me.chkCAMultiSendItemsPerRequest.TabIndex = 267
        Me.chkCAMultiSendItemsPerRequest.Tag = "chkCAMultiSendItemsPerRequest"
        Me.chkCAMultiSendItemsPerRequest.Text = "Multi Items per request Block (Platinum Edition or Better) Max number="
        Me.ToolTip1.SetToolTip(Me.chkCAMultiSendItemsPerRequest, "If checked multiple items will be sent per request block as pther the text box be" &
        "low. Otherwise just 1 item per request block (Platinum or Better)")
        Me.chkCAMultiSendItemsPerRequest.UseVisualStyleBackColor = True
        '
        'chkCAMultiSendItemUpdates
        '
        Me.chkCAMultiSendItemUpdates.AutoSize = True
        Me.chkCAMultiSendItemUpdates.Location = New System.Drawing.Point(10, 24)
        Me.chkCAMultiSendItemUpdates.Name = "chkCAMultiSendItemUpdates"
        Me.chkCAMultiSendItemUpdates.Size = New System.Drawing.Size(382, 18)
        Me.chkCAMultiSendItemUpdates.TabIndex = 257
        Me.chkCAMultiSendItemUpdates.Tag = "chkCAMultiSendItemUpdates"
        Me.chkCAMultiSendItemUpdates.Text = "Send Multiple Item Updates. 1 item per block.  Max number before waiting="
        Me.ToolTip1.SetToolTip(Me.chkCAMultiSendItemUpdates, "Send multiple requests before waiting for a response.")
        Me.chkCAMultiSendItemUpdates.UseVisualStyleBackColor = True
        '
        'grpCAItemMultipleSends
        '
        Me.grpCAItemMultipleSends.Controls.Add(Me.Label76)
        Me.grpCAItemMultipleSends.Controls.Add(Me.Label74)
        Me.grpCAItemMultipleSends.Controls.Add(Me.nupCADOItemsExist)
        Me.grpCAItemMultipleSends.Controls.Add(Me.chkCAMultiSendItemsPerRequest)
        Me.grpCAItemMultipleSends.Controls.Add(Me.Label55)
        Me.grpCAItemMultipleSends.Controls.Add(Me.txtCAItemsPerBlock)
        Me.grpCAItemMultipleSends.Controls.Add(Me.lblCAMaxItemsPerBlock)
        Me.grpCAItemMultipleSends.Controls.Add(Me.chkCAMultiSendItemDontCheck)
        Me.grpCAItemMultipleSends.Controls.Add(Me.Label53)
        Me.grpCAItemMultipleSends.Controls.Add(Me.txtCAItemsRequests)
        Me.grpCAItemMultipleSends.Controls.Add(Me.lblCAMaxItemsRequests)
        Me.grpCAItemMultipleSends.Controls.Add(Me.chkCAMultiSendItemUpdates)
        Me.grpCAItemMultipleSends.Location = New System.Drawing.Point(6, 62)
        Me.grpCAItemMultipleSends.Name = "grpCAItemMultipleSends"
        Me.grpCAItemMultipleSends.Size = New System.Drawing.Size(509, 354)
        Me.grpCAItemMultipleSends.TabIndex = 269
        Me.grpCAItemMultipleSends.TabStop = False
        Me.grpCAItemMultipleSends.Text = "Multiple Sends for Perfomance  "
        Me.ToolTip1.SetToolTip(Me.grpCAItemMultipleSends, "Speed up the uploading of item quantity updates ")
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(451, 96)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(37, 14)
        Me.Label76.TabIndex = 271
        Me.Label76.Tag = "lblCAMaxItemsRequests"
        Me.Label76.Text = "10000"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(7, 99)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(370, 14)
        Me.Label74.TabIndex = 270
        Me.Label74.Text = "Max number of items to use in Does Items Exits and Add/Mod Synch block ="
        '
        'nupCADOItemsExist
        '
        Me.nupCADOItemsExist.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.nupCADOItemsExist.Location = New System.Drawing.Point(383, 94)
        Me.nupCADOItemsExist.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nupCADOItemsExist.Name = "nupCADOItemsExist"
        Me.nupCADOItemsExist.Size = New System.Drawing.Size(53, 20)
        Me.nupCADOItemsExist.TabIndex = 269
        Me.nupCADOItemsExist.Tag = "nupCADOItemsExist"
        Me.ToolTip1.SetToolTip(Me.nupCADOItemsExist, "How many items are put into a request for the Does SKU Exist and SynchIventoryIte" &
        "mList. 0 actually 1.")
        Me.nupCADOItemsExist.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(6, 126)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(453, 168)
        Me.Label55.TabIndex = 268
        Me.Label55.Text = resources.GetString("Label55.Text")
        '
        'lblCAMaxItemsPerBlock
        '
        Me.lblCAMaxItemsPerBlock.AutoSize = True
        Me.lblCAMaxItemsPerBlock.Location = New System.Drawing.Point(451, 70)
        Me.lblCAMaxItemsPerBlock.Name = "lblCAMaxItemsPerBlock"
        Me.lblCAMaxItemsPerBlock.Size = New System.Drawing.Size(37, 14)
        Me.lblCAMaxItemsPerBlock.TabIndex = 258
        Me.lblCAMaxItemsPerBlock.Tag = "lblCAMaxItemsPerBlock"
        Me.lblCAMaxItemsPerBlock.Text = "10000"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(451, 16)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(27, 14)
        Me.Label53.TabIndex = 265
        Me.Label53.Text = "max"
        '
        'txtCAItemsRequests
        '
        Me.txtCAItemsRequests.Location = New System.Drawing.Point(395, 21)
        Me.txtCAItemsRequests.Name = "txtCAItemsRequests"
        Me.txtCAItemsRequests.Size = New System.Drawing.Size(41, 20)
        Me.txtCAItemsRequests.TabIndex = 264
        Me.txtCAItemsRequests.Tag = "txtCAItemsRequests"
        Me.txtCAItemsRequests.Text = "500"
        '
        'lblCAMaxItemsRequests
        '
        Me.lblCAMaxItemsRequests.AutoSize = True
        Me.lblCAMaxItemsRequests.Location = New System.Drawing.Point(451, 30)
        Me.lblCAMaxItemsRequests.Name = "lblCAMaxItemsRequests"
        Me.lblCAMaxItemsRequests.Size = New System.Drawing.Size(37, 14)
        Me.lblCAMaxItemsRequests.TabIndex = 262
        Me.lblCAMaxItemsRequests.Tag = "lblCAMaxItemsRequests"
        Me.lblCAMaxItemsRequests.Text = "10000"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 169)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(163, 28)
        Me.Label54.TabIndex = 433
        Me.Label54.Text = "Max number of requests before " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "waiting for response"
        Me.ToolTip1.SetToolTip(Me.Label54, "Most efficient for the program but less efficient for Channel Advisor")
        '
        'txtCAPerSyncBlock
        '
        Me.txtCAPerSyncBlock.AcceptsReturn = True
        Me.txtCAPerSyncBlock.BackColor = System.Drawing.SystemColors.Window
        Me.txtCAPerSyncBlock.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCAPerSyncBlock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCAPerSyncBlock.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCAPerSyncBlock.Location = New System.Drawing.Point(171, 251)
        Me.txtCAPerSyncBlock.MaxLength = 0
        Me.txtCAPerSyncBlock.Name = "txtCAPerSyncBlock"
        Me.txtCAPerSyncBlock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCAPerSyncBlock.Size = New System.Drawing.Size(33, 20)
        Me.txtCAPerSyncBlock.TabIndex = 431
        Me.txtCAPerSyncBlock.Tag = "txtCAPerSyncBlock"
        Me.txtCAPerSyncBlock.Text = "1"
        Me.ToolTip1.SetToolTip(Me.txtCAPerSyncBlock, "Number of Request to be sent in 1 Request Block (Platinum or Better) (For Testing" &
        " Only)")
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(1, 254)
    End Sub

End Class
