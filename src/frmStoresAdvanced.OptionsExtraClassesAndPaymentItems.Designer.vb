Partial Friend Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()

        ToolTip1.SetToolTip(Label62, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pacific this is set to -3")
        Me._cboOptionNameSeparator_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_6.FormattingEnabled = True
        Me._cboOptionNameSeparator_6.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_6.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_6.Name = "_cboOptionNameSeparator_6"
        Me._cboOptionNameSeparator_6.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_6.TabIndex = 3
        Me._cboOptionNameSeparator_6.Tag = "cboOptionNameSeparator"
        ToolTip1.SetToolTip(Me._cboOptionNameSeparator_6, "Option names, values are specified by this")
        Me._cboOptionsSeparator_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_6.FormattingEnabled = True
        Me._cboOptionsSeparator_6.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_6.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_6.Name = "_cboOptionsSeparator_6"
        Me._cboOptionsSeparator_6.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_6.TabIndex = 1
        Me._cboOptionsSeparator_6.Tag = "cboOptionsSeparator"
        ToolTip1.SetToolTip(Me._cboOptionsSeparator_6, "Options are specified by this")

        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox9.Location = New System.Drawing.Point(13, 359)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(385, 121)
        Me.GroupBox9.TabIndex = 428
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "OT Extra Classes (osCommerce like carts)"
        ToolTip1.SetToolTip(Me.GroupBox9, "User Other Classes (Silver Edition or Better)")
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me._optStoreOTClassExtraDisc1_6)
        Me.GroupBox10.Controls.Add(Me._optStoreOTClassExtraChg1_6)
        Me.GroupBox10.Controls.Add(Me._txtStoreOTClassExtra1_6)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox10.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox10.TabIndex = 422
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Class Name                                                    Chg Disc"
        Me._optStoreOTClassExtraDisc1_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc1_6.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc1_6.Name = "_optStoreOTClassExtraDisc1_6"
        Me._optStoreOTClassExtraDisc1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc1_6.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraDisc1_6.TabIndex = 425
        Me._optStoreOTClassExtraDisc1_6.TabStop = True
        Me._optStoreOTClassExtraDisc1_6.Tag = "optStoreOTClassExtraDisc1"
        Me._optStoreOTClassExtraDisc1_6.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc1_6, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc1_6.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraChg1_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg1_6.Checked = True
        Me._optStoreOTClassExtraChg1_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg1_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg1_6.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg1_6.Name = "_optStoreOTClassExtraChg1_6"
        Me._optStoreOTClassExtraChg1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg1_6.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg1_6.TabIndex = 424
        Me._optStoreOTClassExtraChg1_6.TabStop = True
        Me._optStoreOTClassExtraChg1_6.Tag = "optStoreOTClassExtraChg1"
        Me._optStoreOTClassExtraChg1_6.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg1_6, "This is an Other Charge")
        Me._optStoreOTClassExtraChg1_6.UseVisualStyleBackColor = False
        Me._txtStoreOTClassExtra1_6.AcceptsReturn = True
        Me._txtStoreOTClassExtra1_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra1_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra1_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra1_6.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra1_6.MaxLength = 0
        Me._txtStoreOTClassExtra1_6.Name = "_txtStoreOTClassExtra1_6"
        Me._txtStoreOTClassExtra1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra1_6.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra1_6.TabIndex = 423
        Me._txtStoreOTClassExtra1_6.Tag = "txtStoreOTClassExtra1"
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me._txtStoreOTClassExtra2_6)
        Me.GroupBox11.Controls.Add(Me._optStoreOTClassExtraChg2_6)
        Me.GroupBox11.Controls.Add(Me._optStoreOTClassExtraDisc2_6)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox11.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox11.TabIndex = 418
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Class Name                                                    Chg Disc"
        Me._txtStoreOTClassExtra2_6.AcceptsReturn = True
        Me._txtStoreOTClassExtra2_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra2_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra2_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra2_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra2_6.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra2_6.MaxLength = 0
        Me._txtStoreOTClassExtra2_6.Name = "_txtStoreOTClassExtra2_6"
        Me._txtStoreOTClassExtra2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra2_6.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra2_6.TabIndex = 421
        Me._txtStoreOTClassExtra2_6.Tag = "txtStoreOTClassExtra2"
        Me._optStoreOTClassExtraChg2_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg2_6.Checked = True
        Me._optStoreOTClassExtraChg2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg2_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg2_6.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg2_6.Name = "_optStoreOTClassExtraChg2_6"
        Me._optStoreOTClassExtraChg2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg2_6.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg2_6.TabIndex = 420
        Me._optStoreOTClassExtraChg2_6.TabStop = True
        Me._optStoreOTClassExtraChg2_6.Tag = "optStoreOTClassExtraChg2"
        Me._optStoreOTClassExtraChg2_6.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg2_6, "This is an Other Charge")
        Me._optStoreOTClassExtraChg2_6.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraDisc2_6.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc2_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc2_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc2_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc2_6.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc2_6.Name = "_optStoreOTClassExtraDisc2_6"
        Me._optStoreOTClassExtraDisc2_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc2_6.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraDisc2_6.TabIndex = 419
        Me._optStoreOTClassExtraDisc2_6.TabStop = True
        Me._optStoreOTClassExtraDisc2_6.Tag = "optStoreOTClassExtraDisc2"
        Me._optStoreOTClassExtraDisc2_6.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc2_6, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc2_6.UseVisualStyleBackColor = False
        Me._cboOptionNameSeparator_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_0.FormattingEnabled = True
        Me._cboOptionNameSeparator_0.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_0.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_0.Name = "_cboOptionNameSeparator_0"
        Me._cboOptionNameSeparator_0.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_0.TabIndex = 3
        Me._cboOptionNameSeparator_0.Tag = "cboOptionNameSeparator"
        ToolTip1.SetToolTip(Me._cboOptionNameSeparator_0, "Option names, values are specified by this")
        Me._cboOptionsSeparator_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_0.FormattingEnabled = True
        Me._cboOptionsSeparator_0.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_0.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_0.Name = "_cboOptionsSeparator_0"
        Me._cboOptionsSeparator_0.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_0.TabIndex = 1
        Me._cboOptionsSeparator_0.Tag = "cboOptionsSeparator"
        ToolTip1.SetToolTip(Me._cboOptionsSeparator_0, "Options are specified by this")
        Me._txtStoreTimeDiff_7.AcceptsReturn = True
        Me._txtStoreTimeDiff_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_7.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_7.MaxLength = 0
        Me._txtStoreTimeDiff_7.Name = "_txtStoreTimeDiff_7"
        Me._txtStoreTimeDiff_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_7.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_7.TabIndex = 79
        Me._txtStoreTimeDiff_7.Tag = "txtStoreTimeDiff"
        ToolTip1.SetToolTip(Me._txtStoreTimeDiff_7, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" &
        "ific this is set to -3")
        Me.Label71.BackColor = System.Drawing.SystemColors.Control
        Me.Label71.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label71.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label71.Location = New System.Drawing.Point(8, 16)
        Me.Label71.Name = "Label71"
        Me.Label71.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label71.Size = New System.Drawing.Size(129, 25)
        Me.Label71.TabIndex = 80
        Me.Label71.Text = "Interface  - Local Time in Mins   OR"
        ToolTip1.SetToolTip(Me.Label71, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" &
        "ific this is set to -3")
        Me._cboOptionNameSeparator_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_7.FormattingEnabled = True
        Me._cboOptionNameSeparator_7.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_7.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_7.Name = "_cboOptionNameSeparator_7"
        Me._cboOptionNameSeparator_7.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_7.TabIndex = 3
        Me._cboOptionNameSeparator_7.Tag = "cboOptionNameSeparator"
        ToolTip1.SetToolTip(Me._cboOptionNameSeparator_7, "Option names, values are specified by this")
        Me._cboOptionsSeparator_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_7.FormattingEnabled = True
        Me._cboOptionsSeparator_7.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_7.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_7.Name = "_cboOptionsSeparator_7"
        Me._cboOptionsSeparator_7.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_7.TabIndex = 1
        Me._cboOptionsSeparator_7.Tag = "cboOptionsSeparator"
        ToolTip1.SetToolTip(Me._cboOptionsSeparator_7, "Options are specified by this")

        Me.GroupBox14.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox14.Controls.Add(Me.GroupBox15)
        Me.GroupBox14.Controls.Add(Me.GroupBox16)
        Me.GroupBox14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox14.Location = New System.Drawing.Point(10, 359)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox14.Size = New System.Drawing.Size(385, 121)
        Me.GroupBox14.TabIndex = 382
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "OT Extra Classes (osCommerce like carts)"
        ToolTip1.SetToolTip(Me.GroupBox14, "User Other Classes (Silver Edition or Better)")
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox15.Controls.Add(Me._optStoreOTClassExtraDisc2_7)
        Me.GroupBox15.Controls.Add(Me._optStoreOTClassExtraChg2_7)
        Me.GroupBox15.Controls.Add(Me._txtStoreOTClassExtra2_7)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox15.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox15.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox15.TabIndex = 377
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Class Name                                                    Chg Disc"
        Me._optStoreOTClassExtraDisc2_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc2_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc2_7.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc2_7.Name = "_optStoreOTClassExtraDisc2_7"
        Me._optStoreOTClassExtraDisc2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc2_7.Size = New System.Drawing.Size(17, 21)
        Me._optStoreOTClassExtraDisc2_7.TabIndex = 380
        Me._optStoreOTClassExtraDisc2_7.TabStop = True
        Me._optStoreOTClassExtraDisc2_7.Tag = "optStoreOTClassExtraDisc2"
        Me._optStoreOTClassExtraDisc2_7.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc2_7, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc2_7.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraChg2_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg2_7.Checked = True
        Me._optStoreOTClassExtraChg2_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg2_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg2_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg2_7.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg2_7.Name = "_optStoreOTClassExtraChg2_7"
        Me._optStoreOTClassExtraChg2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg2_7.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg2_7.TabIndex = 379
        Me._optStoreOTClassExtraChg2_7.TabStop = True
        Me._optStoreOTClassExtraChg2_7.Tag = "optStoreOTClassExtraChg2"
        Me._optStoreOTClassExtraChg2_7.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg2_7, "This is an Other Charge")
        Me._optStoreOTClassExtraChg2_7.UseVisualStyleBackColor = False
        Me._txtStoreOTClassExtra2_7.AcceptsReturn = True
        Me._txtStoreOTClassExtra2_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra2_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra2_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra2_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra2_7.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra2_7.MaxLength = 0
        Me._txtStoreOTClassExtra2_7.Name = "_txtStoreOTClassExtra2_7"
        Me._txtStoreOTClassExtra2_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra2_7.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra2_7.TabIndex = 378
        Me._txtStoreOTClassExtra2_7.Tag = "txtStoreOTClassExtra2"
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox16.Controls.Add(Me._txtStoreOTClassExtra1_7)
        Me.GroupBox16.Controls.Add(Me._optStoreOTClassExtraChg1_7)
        Me.GroupBox16.Controls.Add(Me._optStoreOTClassExtraDisc1_7)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox16.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox16.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox16.TabIndex = 373
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Class Name                                                    Chg Disc"
        Me._txtStoreOTClassExtra1_7.AcceptsReturn = True
        Me._txtStoreOTClassExtra1_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra1_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra1_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra1_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra1_7.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra1_7.MaxLength = 0
        Me._txtStoreOTClassExtra1_7.Name = "_txtStoreOTClassExtra1_7"
        Me._txtStoreOTClassExtra1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra1_7.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra1_7.TabIndex = 376
        Me._txtStoreOTClassExtra1_7.Tag = "txtStoreOTClassExtra1"
        Me._optStoreOTClassExtraChg1_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg1_7.Checked = True
        Me._optStoreOTClassExtraChg1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg1_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg1_7.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg1_7.Name = "_optStoreOTClassExtraChg1_7"
        Me._optStoreOTClassExtraChg1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg1_7.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg1_7.TabIndex = 375
        Me._optStoreOTClassExtraChg1_7.TabStop = True
        Me._optStoreOTClassExtraChg1_7.Tag = "optStoreOTClassExtraChg1"
        Me._optStoreOTClassExtraChg1_7.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg1_7, "This is an Other Charge")
        Me._optStoreOTClassExtraChg1_7.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraDisc1_7.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc1_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc1_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc1_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc1_7.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc1_7.Name = "_optStoreOTClassExtraDisc1_7"
        Me._optStoreOTClassExtraDisc1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc1_7.Size = New System.Drawing.Size(17, 21)
        Me._optStoreOTClassExtraDisc1_7.TabIndex = 374
        Me._optStoreOTClassExtraDisc1_7.TabStop = True
        Me._optStoreOTClassExtraDisc1_7.Tag = "optStoreOTClassExtraDisc1"
        Me._optStoreOTClassExtraDisc1_7.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc1_7, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc1_7.UseVisualStyleBackColor = False
        Me._txtStoreTimeDiff_8.AcceptsReturn = True
        Me._txtStoreTimeDiff_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreTimeDiff_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreTimeDiff_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreTimeDiff_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreTimeDiff_8.Location = New System.Drawing.Point(144, 16)
        Me._txtStoreTimeDiff_8.MaxLength = 0
        Me._txtStoreTimeDiff_8.Name = "_txtStoreTimeDiff_8"
        Me._txtStoreTimeDiff_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreTimeDiff_8.Size = New System.Drawing.Size(49, 20)
        Me._txtStoreTimeDiff_8.TabIndex = 79
        Me._txtStoreTimeDiff_8.Tag = "txtStoreTimeDiff"
        ToolTip1.SetToolTip(Me._txtStoreTimeDiff_8, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" &
        "ific this is set to -3")
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label83.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label83.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label83.Location = New System.Drawing.Point(8, 16)
        Me.Label83.Name = "Label83"
        Me.Label83.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label83.Size = New System.Drawing.Size(129, 25)
        Me.Label83.TabIndex = 80
        Me.Label83.Text = "Interface  - Local Time in Mins   OR"
        ToolTip1.SetToolTip(Me.Label83, "Time in hours to ADD to the local time.  If in Eastern time zone and store is Pac" &
        "ific this is set to -3")
        Me._cboOptionNameSeparator_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_8.FormattingEnabled = True
        Me._cboOptionNameSeparator_8.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_8.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_8.Name = "_cboOptionNameSeparator_8"
        Me._cboOptionNameSeparator_8.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_8.TabIndex = 3
        Me._cboOptionNameSeparator_8.Tag = "cboOptionNameSeparator"
        ToolTip1.SetToolTip(Me._cboOptionNameSeparator_8, "Option names, values are specified by this")
        Me._cboOptionsSeparator_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_8.FormattingEnabled = True
        Me._cboOptionsSeparator_8.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_8.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_8.Name = "_cboOptionsSeparator_8"
        Me._cboOptionsSeparator_8.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_8.TabIndex = 1
        Me._cboOptionsSeparator_8.Tag = "cboOptionsSeparator"
        ToolTip1.SetToolTip(Me._cboOptionsSeparator_8, "Options are specified by this")

        Me.GroupBox19.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox19.Controls.Add(Me.GroupBox20)
        Me.GroupBox19.Controls.Add(Me.GroupBox21)
        Me.GroupBox19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox19.Location = New System.Drawing.Point(10, 355)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox19.Size = New System.Drawing.Size(385, 121)
        Me.GroupBox19.TabIndex = 382
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "OT Extra Classes (osCommerce like carts)"
        ToolTip1.SetToolTip(Me.GroupBox19, "User Other Classes (Silver Edition or Better)")
        Me.GroupBox20.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox20.Controls.Add(Me._optStoreOTClassExtraDisc2_8)
        Me.GroupBox20.Controls.Add(Me._optStoreOTClassExtraChg2_8)
        Me.GroupBox20.Controls.Add(Me._txtStoreOTClassExtra2_8)
        Me.GroupBox20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox20.Location = New System.Drawing.Point(8, 64)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox20.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox20.TabIndex = 377
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Class Name                                                    Chg Disc"
        Me._optStoreOTClassExtraDisc2_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc2_8.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc2_8.Name = "_optStoreOTClassExtraDisc2_8"
        Me._optStoreOTClassExtraDisc2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc2_8.Size = New System.Drawing.Size(17, 21)
        Me._optStoreOTClassExtraDisc2_8.TabIndex = 380
        Me._optStoreOTClassExtraDisc2_8.TabStop = True
        Me._optStoreOTClassExtraDisc2_8.Tag = "optStoreOTClassExtraDisc2"
        Me._optStoreOTClassExtraDisc2_8.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc2_8, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc2_8.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraChg2_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg2_8.Checked = True
        Me._optStoreOTClassExtraChg2_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg2_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg2_8.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg2_8.Name = "_optStoreOTClassExtraChg2_8"
        Me._optStoreOTClassExtraChg2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg2_8.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg2_8.TabIndex = 379
        Me._optStoreOTClassExtraChg2_8.TabStop = True
        Me._optStoreOTClassExtraChg2_8.Tag = "optStoreOTClassExtraChg2"
        Me._optStoreOTClassExtraChg2_8.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg2_8, "This is an Other Charge")
        Me._optStoreOTClassExtraChg2_8.UseVisualStyleBackColor = False
        Me._txtStoreOTClassExtra2_8.AcceptsReturn = True
        Me._txtStoreOTClassExtra2_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra2_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra2_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra2_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra2_8.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra2_8.MaxLength = 0
        Me._txtStoreOTClassExtra2_8.Name = "_txtStoreOTClassExtra2_8"
        Me._txtStoreOTClassExtra2_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra2_8.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra2_8.TabIndex = 378
        Me._txtStoreOTClassExtra2_8.Tag = "txtStoreOTClassExtra2"
        Me.GroupBox21.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox21.Controls.Add(Me._txtStoreOTClassExtra1_8)
        Me.GroupBox21.Controls.Add(Me._optStoreOTClassExtraChg1_8)
        Me.GroupBox21.Controls.Add(Me._optStoreOTClassExtraDisc1_8)
        Me.GroupBox21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox21.Location = New System.Drawing.Point(8, 24)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox21.Size = New System.Drawing.Size(361, 41)
        Me.GroupBox21.TabIndex = 373
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Class Name                                                    Chg Disc"
        Me._txtStoreOTClassExtra1_8.AcceptsReturn = True
        Me._txtStoreOTClassExtra1_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreOTClassExtra1_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreOTClassExtra1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreOTClassExtra1_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreOTClassExtra1_8.Location = New System.Drawing.Point(8, 16)
        Me._txtStoreOTClassExtra1_8.MaxLength = 0
        Me._txtStoreOTClassExtra1_8.Name = "_txtStoreOTClassExtra1_8"
        Me._txtStoreOTClassExtra1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreOTClassExtra1_8.Size = New System.Drawing.Size(201, 20)
        Me._txtStoreOTClassExtra1_8.TabIndex = 376
        Me._txtStoreOTClassExtra1_8.Tag = "txtStoreOTClassExtra1"
        Me._optStoreOTClassExtraChg1_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraChg1_8.Checked = True
        Me._optStoreOTClassExtraChg1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraChg1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraChg1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraChg1_8.Location = New System.Drawing.Point(224, 16)
        Me._optStoreOTClassExtraChg1_8.Name = "_optStoreOTClassExtraChg1_8"
        Me._optStoreOTClassExtraChg1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraChg1_8.Size = New System.Drawing.Size(18, 21)
        Me._optStoreOTClassExtraChg1_8.TabIndex = 375
        Me._optStoreOTClassExtraChg1_8.TabStop = True
        Me._optStoreOTClassExtraChg1_8.Tag = "optStoreOTClassExtraChg1"
        Me._optStoreOTClassExtraChg1_8.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraChg1_8, "This is an Other Charge")
        Me._optStoreOTClassExtraChg1_8.UseVisualStyleBackColor = False
        Me._optStoreOTClassExtraDisc1_8.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreOTClassExtraDisc1_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreOTClassExtraDisc1_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreOTClassExtraDisc1_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreOTClassExtraDisc1_8.Location = New System.Drawing.Point(248, 16)
        Me._optStoreOTClassExtraDisc1_8.Name = "_optStoreOTClassExtraDisc1_8"
        Me._optStoreOTClassExtraDisc1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreOTClassExtraDisc1_8.Size = New System.Drawing.Size(17, 21)
        Me._optStoreOTClassExtraDisc1_8.TabIndex = 374
        Me._optStoreOTClassExtraDisc1_8.TabStop = True
        Me._optStoreOTClassExtraDisc1_8.Tag = "optStoreOTClassExtraDisc1"
        Me._optStoreOTClassExtraDisc1_8.Text = "Option1"
        ToolTip1.SetToolTip(Me._optStoreOTClassExtraDisc1_8, "This is an Other Charge")
        Me._optStoreOTClassExtraDisc1_8.UseVisualStyleBackColor = False
        Me._txtCartPaymentItem_0.AcceptsReturn = True
        Me._txtCartPaymentItem_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPaymentItem_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPaymentItem_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPaymentItem_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPaymentItem_0.Location = New System.Drawing.Point(2, 180)
        Me._txtCartPaymentItem_0.MaxLength = 0
        Me._txtCartPaymentItem_0.Name = "_txtCartPaymentItem_0"
        Me._txtCartPaymentItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPaymentItem_0.Size = New System.Drawing.Size(136, 20)
        Me._txtCartPaymentItem_0.TabIndex = 116
        Me._txtCartPaymentItem_0.Tag = "txtCartPaymentItem"
        ToolTip1.SetToolTip(Me._txtCartPaymentItem_0, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me.Label103.AutoSize = True
        Me.Label103.BackColor = System.Drawing.SystemColors.Control
        Me.Label103.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label103.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label103.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label103.Location = New System.Drawing.Point(3, 163)
        Me.Label103.Name = "Label103"
        Me.Label103.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label103.Size = New System.Drawing.Size(48, 14)
        Me.Label103.TabIndex = 117
        Me.Label103.Text = "Payment"
        ToolTip1.SetToolTip(Me.Label103, "For carts that have special payment items  (Multiple items can separated by a se" &
        "mi-colon ; )")
        Me._txtCartDiscountItem_0.AcceptsReturn = True
        Me._txtCartDiscountItem_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountItem_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountItem_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountItem_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountItem_0.Location = New System.Drawing.Point(6, 123)
        Me._txtCartDiscountItem_0.MaxLength = 0
        Me._txtCartDiscountItem_0.Name = "_txtCartDiscountItem_0"
        Me._txtCartDiscountItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountItem_0.Size = New System.Drawing.Size(136, 20)
        Me._txtCartDiscountItem_0.TabIndex = 114
        Me._txtCartDiscountItem_0.Tag = "txtCartDiscountItem"
        ToolTip1.SetToolTip(Me._txtCartDiscountItem_0, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me._lbl_6.AutoSize = True
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_6.Location = New System.Drawing.Point(6, 107)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(49, 14)
        Me._lbl_6.TabIndex = 115
        Me._lbl_6.Text = "Discount"
        ToolTip1.SetToolTip(Me._lbl_6, "For carts that have special discount items  (Multiple items can separated by a s" &
        "emi-colon ; )")
        Me._txtCartPaymentItem_1.AcceptsReturn = True
        Me._txtCartPaymentItem_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPaymentItem_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPaymentItem_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPaymentItem_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPaymentItem_1.Location = New System.Drawing.Point(4, 179)
        Me._txtCartPaymentItem_1.MaxLength = 0
        Me._txtCartPaymentItem_1.Name = "_txtCartPaymentItem_1"
        Me._txtCartPaymentItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPaymentItem_1.Size = New System.Drawing.Size(131, 20)
        Me._txtCartPaymentItem_1.TabIndex = 243
        Me._txtCartPaymentItem_1.Tag = "txtCartPaymentItem"
        ToolTip1.SetToolTip(Me._txtCartPaymentItem_1, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me._txtCartDiscountItem_1.AcceptsReturn = True
        Me._txtCartDiscountItem_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountItem_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountItem_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountItem_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountItem_1.Location = New System.Drawing.Point(6, 123)
        Me._txtCartDiscountItem_1.MaxLength = 0
        Me._txtCartDiscountItem_1.Name = "_txtCartDiscountItem_1"
        Me._txtCartDiscountItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountItem_1.Size = New System.Drawing.Size(132, 20)
        Me._txtCartDiscountItem_1.TabIndex = 242
        Me._txtCartDiscountItem_1.Tag = "txtCartDiscountItem"
        ToolTip1.SetToolTip(Me._txtCartDiscountItem_1, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me.Label104.AutoSize = True
        Me.Label104.BackColor = System.Drawing.SystemColors.Control
        Me.Label104.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label104.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label104.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label104.Location = New System.Drawing.Point(3, 163)
        Me.Label104.Name = "Label104"
        Me.Label104.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label104.Size = New System.Drawing.Size(48, 14)
        Me.Label104.TabIndex = 245
        Me.Label104.Text = "Payment"
        ToolTip1.SetToolTip(Me.Label104, "For carts that have special payment items  (Multiple items can separated by a se" &
        "mi-colon ; )")
        Me.Label105.AutoSize = True
        Me.Label105.BackColor = System.Drawing.SystemColors.Control
        Me.Label105.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label105.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label105.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label105.Location = New System.Drawing.Point(6, 107)
        Me.Label105.Name = "Label105"
        Me.Label105.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label105.Size = New System.Drawing.Size(49, 14)
        Me.Label105.TabIndex = 244
        Me.Label105.Text = "Discount"
        ToolTip1.SetToolTip(Me.Label105, "For carts that have special discount items  (Multiple items can separated by a s" &
        "emi-colon ; )")
        Me.Label106.AutoSize = True
        Me.Label106.BackColor = System.Drawing.SystemColors.Control
        Me.Label106.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label106.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label106.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label106.Location = New System.Drawing.Point(6, 166)
        Me.Label106.Name = "Label106"
        Me.Label106.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label106.Size = New System.Drawing.Size(48, 14)
        Me.Label106.TabIndex = 277
        Me.Label106.Text = "Payment"
        ToolTip1.SetToolTip(Me.Label106, "For carts that have special payment items  (Multiple items can separated by a se" &
        "mi-colon ; )")
        Me.Label107.AutoSize = True
        Me.Label107.BackColor = System.Drawing.SystemColors.Control
        Me.Label107.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label107.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label107.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label107.Location = New System.Drawing.Point(9, 110)
        Me.Label107.Name = "Label107"
        Me.Label107.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label107.Size = New System.Drawing.Size(49, 14)
        Me.Label107.TabIndex = 276
        Me.Label107.Text = "Discount"
        ToolTip1.SetToolTip(Me.Label107, "For carts that have special discount items  (Multiple items can separated by a s" &
        "emi-colon ; )")
        Me._txtCartPaymentItem_2.AcceptsReturn = True
        Me._txtCartPaymentItem_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPaymentItem_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPaymentItem_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPaymentItem_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPaymentItem_2.Location = New System.Drawing.Point(7, 182)
        Me._txtCartPaymentItem_2.MaxLength = 0
        Me._txtCartPaymentItem_2.Name = "_txtCartPaymentItem_2"
        Me._txtCartPaymentItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPaymentItem_2.Size = New System.Drawing.Size(131, 20)
        Me._txtCartPaymentItem_2.TabIndex = 275
        Me._txtCartPaymentItem_2.Tag = "txtCartPaymentItem"
        ToolTip1.SetToolTip(Me._txtCartPaymentItem_2, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me._txtCartDiscountItem_2.AcceptsReturn = True
        Me._txtCartDiscountItem_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountItem_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountItem_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountItem_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountItem_2.Location = New System.Drawing.Point(9, 126)
        Me._txtCartDiscountItem_2.MaxLength = 0
        Me._txtCartDiscountItem_2.Name = "_txtCartDiscountItem_2"
        Me._txtCartDiscountItem_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountItem_2.Size = New System.Drawing.Size(132, 20)
        Me._txtCartDiscountItem_2.TabIndex = 274
        Me._txtCartDiscountItem_2.Tag = "txtCartDiscountItem"
        ToolTip1.SetToolTip(Me._txtCartDiscountItem_2, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me.Label108.AutoSize = True
        Me.Label108.BackColor = System.Drawing.SystemColors.Control
        Me.Label108.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label108.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label108.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label108.Location = New System.Drawing.Point(5, 177)
        Me.Label108.Name = "Label108"
        Me.Label108.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label108.Size = New System.Drawing.Size(48, 14)
        Me.Label108.TabIndex = 309
        Me.Label108.Text = "Payment"
        ToolTip1.SetToolTip(Me.Label108, "For carts that have special payment items  (Multiple items can separated by a se" &
        "mi-colon ; )")
        Me.Label109.AutoSize = True
        Me.Label109.BackColor = System.Drawing.SystemColors.Control
        Me.Label109.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label109.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label109.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label109.Location = New System.Drawing.Point(8, 121)
        Me.Label109.Name = "Label109"
        Me.Label109.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label109.Size = New System.Drawing.Size(49, 14)
        Me.Label109.TabIndex = 308
        Me.Label109.Text = "Discount"
        ToolTip1.SetToolTip(Me.Label109, "For carts that have special discount items  (Multiple items can separated by a s" &
        "emi-colon ; )")
        Me._txtCartPaymentItem_3.AcceptsReturn = True
        Me._txtCartPaymentItem_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPaymentItem_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPaymentItem_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPaymentItem_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPaymentItem_3.Location = New System.Drawing.Point(6, 193)
        Me._txtCartPaymentItem_3.MaxLength = 0
        Me._txtCartPaymentItem_3.Name = "_txtCartPaymentItem_3"
        Me._txtCartPaymentItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPaymentItem_3.Size = New System.Drawing.Size(131, 20)
        Me._txtCartPaymentItem_3.TabIndex = 307
        Me._txtCartPaymentItem_3.Tag = "txtCartPaymentItem"
        ToolTip1.SetToolTip(Me._txtCartPaymentItem_3, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me._txtCartDiscountItem_3.AcceptsReturn = True
        Me._txtCartDiscountItem_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountItem_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountItem_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountItem_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountItem_3.Location = New System.Drawing.Point(8, 137)
        Me._txtCartDiscountItem_3.MaxLength = 0
        Me._txtCartDiscountItem_3.Name = "_txtCartDiscountItem_3"
        Me._txtCartDiscountItem_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountItem_3.Size = New System.Drawing.Size(132, 20)
        Me._txtCartDiscountItem_3.TabIndex = 306
        Me._txtCartDiscountItem_3.Tag = "txtCartDiscountItem"
        ToolTip1.SetToolTip(Me._txtCartDiscountItem_3, "For carts that have special discount items  (Multiple items can separated by a sem" &
        "i-colon ; )")
        Me.Label110.AutoSize = True
        Me.Label110.BackColor = System.Drawing.SystemColors.Control
        Me.Label110.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label110.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label110.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label110.Location = New System.Drawing.Point(5, 175)
        Me.Label110.Name = "Label110"
        Me.Label110.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label110.Size = New System.Drawing.Size(48, 14)
        Me.Label110.TabIndex = 341
        Me.Label110.Text = "Payment"
        ToolTip1.SetToolTip(Me.Label110, "For carts that have special payment items  (Multiple items can separated by a se" &
        "mi-colon ; )")
        Me.Label111.AutoSize = True
        Me.Label111.BackColor = System.Drawing.SystemColors.Control
        Me.Label111.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label111.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label111.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label111.Location = New System.Drawing.Point(8, 119)
        Me.Label111.Name = "Label111"
        Me.Label111.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label111.Size = New System.Drawing.Size(49, 14)
        Me.Label111.TabIndex = 340
        Me.Label111.Text = "Discount"
        ToolTip1.SetToolTip(Me.Label111, "For carts that have special discount items  (Multiple items can separated by a s" &
        "emi-colon ; )")
        Me._txtCartPaymentItem_4.AcceptsReturn = True
        Me._txtCartPaymentItem_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPaymentItem_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPaymentItem_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPaymentItem_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPaymentItem_4.Location = New System.Drawing.Point(6, 191)
        Me._txtCartPaymentItem_4.MaxLength = 0
        Me._txtCartPaymentItem_4.Name = "_txtCartPaymentItem_4"
        Me._txtCartPaymentItem_4.RightToLeft = System.Windows.Forms.RightToLeft.No


    End Sub

End Class
