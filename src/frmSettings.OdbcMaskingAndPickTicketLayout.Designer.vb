Partial Friend Class frmSettings
	Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        Me.chkClipboardDisabled.Name = "chkClipboardDisabled"
        Me.chkClipboardDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkClipboardDisabled.Size = New System.Drawing.Size(121, 17)
        Me.chkClipboardDisabled.TabIndex = 165
        Me.chkClipboardDisabled.Tag = "chkClipboardDisabled"
        Me.chkClipboardDisabled.Text = "Clipboard Disabled"
        Me.ToolTip1.SetToolTip(Me.chkClipboardDisabled, "Turn off use of clipboard for saving names during import.  If you work wthl impo" &
        "rting this can disrupt the copying / pasting that you might do.")
        Me.chkClipboardDisabled.UseVisualStyleBackColor = false
        Me._chkODBCDataBlank_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlank_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlank_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlank_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlank.SetIndex(Me._chkODBCDataBlank_3, CType(3, Short))
        Me._chkODBCDataBlank_3.Location = New System.Drawing.Point(200, 104)
        Me._chkODBCDataBlank_3.Name = "_chkODBCDataBlank_3"
        Me._chkODBCDataBlank_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlank_3.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlank_3.TabIndex = 163
        Me._chkODBCDataBlank_3.Tag = "chkODBCDataBlank"
        Me._chkODBCDataBlank_3.Text = "chkGiftReplaceDesc"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlank_3, "Blank data in ODBC string")
        Me._chkODBCDataBlank_3.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankLeftMost_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankLeftMost_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankLeftMost_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankLeftMost_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankLeftMost.SetIndex(Me._chkODBCDataBlankLeftMost_3, CType(3, Short))
        Me._chkODBCDataBlankLeftMost_3.Location = New System.Drawing.Point(224, 104)
        Me._chkODBCDataBlankLeftMost_3.Name = "_chkODBCDataBlankLeftMost_3"
        Me._chkODBCDataBlankLeftMost_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankLeftMost_3.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankLeftMost_3.TabIndex = 162
        Me._chkODBCDataBlankLeftMost_3.Tag = "chkODBCDataBlankLeftMost"
        Me._chkODBCDataBlankLeftMost_3.Text = "chkReplaceLeftMost"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankLeftMost_3, "Left Most")
        Me._chkODBCDataBlankLeftMost_3.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankMatchCase_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankMatchCase_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankMatchCase_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankMatchCase_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankMatchCase.SetIndex(Me._chkODBCDataBlankMatchCase_3, CType(3, Short))
        Me._chkODBCDataBlankMatchCase_3.Location = New System.Drawing.Point(256, 104)
        Me._chkODBCDataBlankMatchCase_3.Name = "_chkODBCDataBlankMatchCase_3"
        Me._chkODBCDataBlankMatchCase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankMatchCase_3.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankMatchCase_3.TabIndex = 161
        Me._chkODBCDataBlankMatchCase_3.Tag = "chkODBCDataBlankMatchCase"
        Me._chkODBCDataBlankMatchCase_3.Text = "chkReplaceMatchCase"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankMatchCase_3, "Match case  ")
        Me._chkODBCDataBlankMatchCase_3.UseVisualStyleBackColor = false
        Me._chkODBCDataBlank_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlank_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlank_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlank_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlank.SetIndex(Me._chkODBCDataBlank_2, CType(2, Short))
        Me._chkODBCDataBlank_2.Location = New System.Drawing.Point(200, 80)
        Me._chkODBCDataBlank_2.Name = "_chkODBCDataBlank_2"
        Me._chkODBCDataBlank_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlank_2.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlank_2.TabIndex = 159
        Me._chkODBCDataBlank_2.Tag = "chkODBCDataBlank"
        Me._chkODBCDataBlank_2.Text = "chkGiftReplaceDesc"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlank_2, "Blank data in ODBC string")
        Me._chkODBCDataBlank_2.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankLeftMost_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankLeftMost_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankLeftMost_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankLeftMost_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankLeftMost.SetIndex(Me._chkODBCDataBlankLeftMost_2, CType(2, Short))
        Me._chkODBCDataBlankLeftMost_2.Location = New System.Drawing.Point(224, 80)
        Me._chkODBCDataBlankLeftMost_2.Name = "_chkODBCDataBlankLeftMost_2"
        Me._chkODBCDataBlankLeftMost_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankLeftMost_2.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankLeftMost_2.TabIndex = 158
        Me._chkODBCDataBlankLeftMost_2.Tag = "chkODBCDataBlankLeftMost"
        Me._chkODBCDataBlankLeftMost_2.Text = "chkReplaceLeftMost"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankLeftMost_2, "Left Most")
        Me._chkODBCDataBlankLeftMost_2.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankMatchCase_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankMatchCase_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankMatchCase_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankMatchCase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankMatchCase.SetIndex(Me._chkODBCDataBlankMatchCase_2, CType(2, Short))
        Me._chkODBCDataBlankMatchCase_2.Location = New System.Drawing.Point(256, 80)
        Me._chkODBCDataBlankMatchCase_2.Name = "_chkODBCDataBlankMatchCase_2"
        Me._chkODBCDataBlankMatchCase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankMatchCase_2.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankMatchCase_2.TabIndex = 157
        Me._chkODBCDataBlankMatchCase_2.Tag = "chkODBCDataBlankMatchCase"
        Me._chkODBCDataBlankMatchCase_2.Text = "chkReplaceMatchCase"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankMatchCase_2, "Match case  ")
        Me._chkODBCDataBlankMatchCase_2.UseVisualStyleBackColor = false
        Me._chkODBCDataBlank_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlank_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlank_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlank_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlank.SetIndex(Me._chkODBCDataBlank_1, CType(1, Short))
        Me._chkODBCDataBlank_1.Location = New System.Drawing.Point(200, 56)
        Me._chkODBCDataBlank_1.Name = "_chkODBCDataBlank_1"
        Me._chkODBCDataBlank_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlank_1.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlank_1.TabIndex = 155
        Me._chkODBCDataBlank_1.Tag = "chkODBCDataBlank"
        Me._chkODBCDataBlank_1.Text = "chkGiftReplaceDesc"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlank_1, "Blank data in ODBC string")
        Me._chkODBCDataBlank_1.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankLeftMost_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankLeftMost_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankLeftMost_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankLeftMost_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankLeftMost.SetIndex(Me._chkODBCDataBlankLeftMost_1, CType(1, Short))
        Me._chkODBCDataBlankLeftMost_1.Location = New System.Drawing.Point(224, 56)
        Me._chkODBCDataBlankLeftMost_1.Name = "_chkODBCDataBlankLeftMost_1"
        Me._chkODBCDataBlankLeftMost_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankLeftMost_1.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankLeftMost_1.TabIndex = 154
        Me._chkODBCDataBlankLeftMost_1.Tag = "chkODBCDataBlankLeftMost"
        Me._chkODBCDataBlankLeftMost_1.Text = "chkReplaceLeftMost"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankLeftMost_1, "Left Most")
        Me._chkODBCDataBlankLeftMost_1.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankMatchCase_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankMatchCase_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankMatchCase_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankMatchCase_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankMatchCase.SetIndex(Me._chkODBCDataBlankMatchCase_1, CType(1, Short))
        Me._chkODBCDataBlankMatchCase_1.Location = New System.Drawing.Point(256, 56)
        Me._chkODBCDataBlankMatchCase_1.Name = "_chkODBCDataBlankMatchCase_1"
        Me._chkODBCDataBlankMatchCase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankMatchCase_1.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankMatchCase_1.TabIndex = 153
        Me._chkODBCDataBlankMatchCase_1.Tag = "chkODBCDataBlankMatchCase"
        Me._chkODBCDataBlankMatchCase_1.Text = "chkReplaceMatchCase"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankMatchCase_1, "Match case  ")
        Me._chkODBCDataBlankMatchCase_1.UseVisualStyleBackColor = false
        Me._chkODBCDataBlank_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlank_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlank_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlank_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlank.SetIndex(Me._chkODBCDataBlank_0, CType(0, Short))
        Me._chkODBCDataBlank_0.Location = New System.Drawing.Point(200, 32)
        Me._chkODBCDataBlank_0.Name = "_chkODBCDataBlank_0"
        Me._chkODBCDataBlank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlank_0.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlank_0.TabIndex = 150
        Me._chkODBCDataBlank_0.Tag = "chkODBCDataBlank"
        Me._chkODBCDataBlank_0.Text = "chkGiftReplaceDesc"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlank_0, "Blank data in ODBC string")
        Me._chkODBCDataBlank_0.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankLeftMost_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankLeftMost_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankLeftMost_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankLeftMost_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankLeftMost.SetIndex(Me._chkODBCDataBlankLeftMost_0, CType(0, Short))
        Me._chkODBCDataBlankLeftMost_0.Location = New System.Drawing.Point(224, 32)
        Me._chkODBCDataBlankLeftMost_0.Name = "_chkODBCDataBlankLeftMost_0"
        Me._chkODBCDataBlankLeftMost_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankLeftMost_0.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankLeftMost_0.TabIndex = 149
        Me._chkODBCDataBlankLeftMost_0.Tag = "chkODBCDataBlankLeftMost"
        Me._chkODBCDataBlankLeftMost_0.Text = "chkReplaceLeftMost"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankLeftMost_0, "Left Most")
        Me._chkODBCDataBlankLeftMost_0.UseVisualStyleBackColor = false
        Me._chkODBCDataBlankMatchCase_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkODBCDataBlankMatchCase_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkODBCDataBlankMatchCase_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkODBCDataBlankMatchCase_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkODBCDataBlankMatchCase.SetIndex(Me._chkODBCDataBlankMatchCase_0, CType(0, Short))
        Me._chkODBCDataBlankMatchCase_0.Location = New System.Drawing.Point(256, 32)
        Me._chkODBCDataBlankMatchCase_0.Name = "_chkODBCDataBlankMatchCase_0"
        Me._chkODBCDataBlankMatchCase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkODBCDataBlankMatchCase_0.Size = New System.Drawing.Size(17, 17)
        Me._chkODBCDataBlankMatchCase_0.TabIndex = 148
        Me._chkODBCDataBlankMatchCase_0.Tag = "chkODBCDataBlankMatchCase"
        Me._chkODBCDataBlankMatchCase_0.Text = "chkReplaceMatchCase"
        Me.ToolTip1.SetToolTip(Me._chkODBCDataBlankMatchCase_0, "Match case  ")
        Me._chkODBCDataBlankMatchCase_0.UseVisualStyleBackColor = false
        Me._lbl_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_9, CType(9, Short))
        Me._lbl_9.Location = New System.Drawing.Point(192, 16)
        Me._lbl_9.Name = "_lbl_9"
        Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_9.Size = New System.Drawing.Size(105, 17)
        Me._lbl_9.TabIndex = 151
        Me._lbl_9.Text = "On    Leftmost   Case"
        Me.ToolTip1.SetToolTip(Me._lbl_9, "Leftmost applies to desc only, Case Sensitive.")
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me._txtReplaceWithBlank_0)
        Me._Frame2_1.Controls.Add(Me._txtReplaceWithBlank_1)
        Me._Frame2_1.Controls.Add(Me._txtReplaceWithBlank_2)
        Me._Frame2_1.Controls.Add(Me._txtReplaceWithBlank_3)
        Me._Frame2_1.Controls.Add(Me._Frame1_1)
        Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_1, CType(1, Short))
        Me._Frame2_1.Location = New System.Drawing.Point(400, 61)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(329, 145)
        Me._Frame2_1.TabIndex = 120
        Me._Frame2_1.TabStop = false
        Me._Frame2_1.Text = "Replace these phrases with blank"
        Me.ToolTip1.SetToolTip(Me._Frame2_1, "These Phrases will be removed from the input record (Gold Edition or Better)")
        Me._Frame2_1.Visible = false
        Me._txtReplaceWithBlank_0.AcceptsReturn = true

        Me._txtReplaceWithBlank_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtReplaceWithBlank_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtReplaceWithBlank_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtReplaceWithBlank_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplaceWithBlank.SetIndex(Me._txtReplaceWithBlank_0, CType(0, Short))
        Me._txtReplaceWithBlank_0.Location = New System.Drawing.Point(8, 32)
        Me._txtReplaceWithBlank_0.MaxLength = 0
        Me._txtReplaceWithBlank_0.Name = "_txtReplaceWithBlank_0"
        Me._txtReplaceWithBlank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtReplaceWithBlank_0.Size = New System.Drawing.Size(305, 20)
        Me._txtReplaceWithBlank_0.TabIndex = 124
        Me._txtReplaceWithBlank_0.Tag = "txtReplaceWithBlank"
        Me.ToolTip1.SetToolTip(Me._txtReplaceWithBlank_0, "(Gold Edition or Better)")
        Me._txtReplaceWithBlank_1.AcceptsReturn = true

        Me._txtReplaceWithBlank_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtReplaceWithBlank_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtReplaceWithBlank_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtReplaceWithBlank_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplaceWithBlank.SetIndex(Me._txtReplaceWithBlank_1, CType(1, Short))
        Me._txtReplaceWithBlank_1.Location = New System.Drawing.Point(8, 56)
        Me._txtReplaceWithBlank_1.MaxLength = 0
        Me._txtReplaceWithBlank_1.Name = "_txtReplaceWithBlank_1"
        Me._txtReplaceWithBlank_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtReplaceWithBlank_1.Size = New System.Drawing.Size(305, 20)
        Me._txtReplaceWithBlank_1.TabIndex = 123
        Me._txtReplaceWithBlank_1.Tag = "txtReplaceWithBlank"
        Me.ToolTip1.SetToolTip(Me._txtReplaceWithBlank_1, "(Gold Edition or Better)")
        Me._txtReplaceWithBlank_2.AcceptsReturn = true

        Me._txtReplaceWithBlank_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtReplaceWithBlank_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtReplaceWithBlank_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtReplaceWithBlank_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplaceWithBlank.SetIndex(Me._txtReplaceWithBlank_2, CType(2, Short))
        Me._txtReplaceWithBlank_2.Location = New System.Drawing.Point(8, 80)
        Me._txtReplaceWithBlank_2.MaxLength = 0
        Me._txtReplaceWithBlank_2.Name = "_txtReplaceWithBlank_2"
        Me._txtReplaceWithBlank_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtReplaceWithBlank_2.Size = New System.Drawing.Size(305, 20)
        Me._txtReplaceWithBlank_2.TabIndex = 122
        Me._txtReplaceWithBlank_2.Tag = "txtReplaceWithBlank"
        Me.ToolTip1.SetToolTip(Me._txtReplaceWithBlank_2, "(Gold Edition or Better)")
        Me._txtReplaceWithBlank_3.AcceptsReturn = true

        Me._txtReplaceWithBlank_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtReplaceWithBlank_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtReplaceWithBlank_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtReplaceWithBlank_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplaceWithBlank.SetIndex(Me._txtReplaceWithBlank_3, CType(3, Short))
        Me._txtReplaceWithBlank_3.Location = New System.Drawing.Point(8, 104)
        Me._txtReplaceWithBlank_3.MaxLength = 0
        Me._txtReplaceWithBlank_3.Name = "_txtReplaceWithBlank_3"
        Me._txtReplaceWithBlank_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtReplaceWithBlank_3.Size = New System.Drawing.Size(305, 20)
        Me._txtReplaceWithBlank_3.TabIndex = 121
        Me._txtReplaceWithBlank_3.Tag = "txtReplaceWithBlank"
        Me.ToolTip1.SetToolTip(Me._txtReplaceWithBlank_3, "(Gold Edition or Better)")
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.optOBDCSensitiveFldsAnywhereIn)
        Me._Frame1_1.Controls.Add(Me.optOBDCSensitiveFldsEntire)
        Me._Frame1_1.Controls.Add(Me.optODBCSensitiveFldsNone)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_5)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_4)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_3)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_2)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_1)
        Me._Frame1_1.Controls.Add(Me._txtODBCFldsToMask_0)
        Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.SetIndex(Me._Frame1_1, CType(1, Short))
        Me._Frame1_1.Location = New System.Drawing.Point(97, 130)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(329, 129)
        Me._Frame1_1.TabIndex = 125
        Me._Frame1_1.TabStop = false
        Me._Frame1_1.Text = "ODBC Sensitive Field Names to Mask"
        Me.optOBDCSensitiveFldsAnywhereIn.BackColor = System.Drawing.SystemColors.Control
        Me.optOBDCSensitiveFldsAnywhereIn.Checked = true
        Me.optOBDCSensitiveFldsAnywhereIn.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOBDCSensitiveFldsAnywhereIn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOBDCSensitiveFldsAnywhereIn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOBDCSensitiveFldsAnywhereIn.Location = New System.Drawing.Point(176, 104)
        Me.optOBDCSensitiveFldsAnywhereIn.Name = "optOBDCSensitiveFldsAnywhereIn"
        Me.optOBDCSensitiveFldsAnywhereIn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOBDCSensitiveFldsAnywhereIn.Size = New System.Drawing.Size(97, 17)
        Me.optOBDCSensitiveFldsAnywhereIn.TabIndex = 134
        Me.optOBDCSensitiveFldsAnywhereIn.TabStop = true
        Me.optOBDCSensitiveFldsAnywhereIn.Tag = "optOBDCSensitiveFldsAnywhereIn"
        Me.optOBDCSensitiveFldsAnywhereIn.Text = "Anywhere in"
        Me.optOBDCSensitiveFldsAnywhereIn.UseVisualStyleBackColor = false
        Me.optOBDCSensitiveFldsEntire.BackColor = System.Drawing.SystemColors.Control
        Me.optOBDCSensitiveFldsEntire.Cursor = System.Windows.Forms.Cursors.Default
        Me.optOBDCSensitiveFldsEntire.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optOBDCSensitiveFldsEntire.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optOBDCSensitiveFldsEntire.Location = New System.Drawing.Point(72, 104)
        Me.optOBDCSensitiveFldsEntire.Name = "optOBDCSensitiveFldsEntire"
        Me.optOBDCSensitiveFldsEntire.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optOBDCSensitiveFldsEntire.Size = New System.Drawing.Size(89, 17)
        Me.optOBDCSensitiveFldsEntire.TabIndex = 133
        Me.optOBDCSensitiveFldsEntire.TabStop = true
        Me.optOBDCSensitiveFldsEntire.Tag = "optOBDCSensitiveFldsEntire"
        Me.optOBDCSensitiveFldsEntire.Text = "Entire Name"
        Me.optOBDCSensitiveFldsEntire.UseVisualStyleBackColor = false
        Me.optODBCSensitiveFldsNone.BackColor = System.Drawing.SystemColors.Control
        Me.optODBCSensitiveFldsNone.Cursor = System.Windows.Forms.Cursors.Default
        Me.optODBCSensitiveFldsNone.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optODBCSensitiveFldsNone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optODBCSensitiveFldsNone.Location = New System.Drawing.Point(8, 104)
        Me.optODBCSensitiveFldsNone.Name = "optODBCSensitiveFldsNone"
        Me.optODBCSensitiveFldsNone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optODBCSensitiveFldsNone.Size = New System.Drawing.Size(57, 17)
        Me.optODBCSensitiveFldsNone.TabIndex = 132
        Me.optODBCSensitiveFldsNone.TabStop = true
        Me.optODBCSensitiveFldsNone.Tag = "optODBCSensitiveFldsNone"
        Me.optODBCSensitiveFldsNone.Text = "None"
        Me.optODBCSensitiveFldsNone.UseVisualStyleBackColor = false
        Me._txtODBCFldsToMask_5.AcceptsReturn = true

        Me._txtODBCFldsToMask_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_5, CType(5, Short))
        Me._txtODBCFldsToMask_5.Location = New System.Drawing.Point(176, 72)
        Me._txtODBCFldsToMask_5.MaxLength = 0
        Me._txtODBCFldsToMask_5.Name = "_txtODBCFldsToMask_5"
        Me._txtODBCFldsToMask_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_5.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_5.TabIndex = 131
        Me._txtODBCFldsToMask_5.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_4.AcceptsReturn = true

        Me._txtODBCFldsToMask_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_4, CType(4, Short))
        Me._txtODBCFldsToMask_4.Location = New System.Drawing.Point(176, 48)
        Me._txtODBCFldsToMask_4.MaxLength = 0
        Me._txtODBCFldsToMask_4.Name = "_txtODBCFldsToMask_4"
        Me._txtODBCFldsToMask_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_4.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_4.TabIndex = 130
        Me._txtODBCFldsToMask_4.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_3.AcceptsReturn = true

        Me._txtODBCFldsToMask_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_3, CType(3, Short))
        Me._txtODBCFldsToMask_3.Location = New System.Drawing.Point(176, 24)
        Me._txtODBCFldsToMask_3.MaxLength = 0
        Me._txtODBCFldsToMask_3.Name = "_txtODBCFldsToMask_3"
        Me._txtODBCFldsToMask_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_3.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_3.TabIndex = 129
        Me._txtODBCFldsToMask_3.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_2.AcceptsReturn = true

        Me._txtODBCFldsToMask_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_2, CType(2, Short))
        Me._txtODBCFldsToMask_2.Location = New System.Drawing.Point(8, 72)
        Me._txtODBCFldsToMask_2.MaxLength = 0
        Me._txtODBCFldsToMask_2.Name = "_txtODBCFldsToMask_2"
        Me._txtODBCFldsToMask_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_2.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_2.TabIndex = 128
        Me._txtODBCFldsToMask_2.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_2.Text = "CCNum"
        Me._txtODBCFldsToMask_1.AcceptsReturn = true

        Me._txtODBCFldsToMask_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_1, CType(1, Short))
        Me._txtODBCFldsToMask_1.Location = New System.Drawing.Point(8, 48)
        Me._txtODBCFldsToMask_1.MaxLength = 0
        Me._txtODBCFldsToMask_1.Name = "_txtODBCFldsToMask_1"
        Me._txtODBCFldsToMask_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_1.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_1.TabIndex = 127
        Me._txtODBCFldsToMask_1.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_1.Text = "Credit Card Number"
        Me._txtODBCFldsToMask_0.AcceptsReturn = true

        Me._txtODBCFldsToMask_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtODBCFldsToMask_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtODBCFldsToMask_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtODBCFldsToMask_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtODBCFldsToMask.SetIndex(Me._txtODBCFldsToMask_0, CType(0, Short))
        Me._txtODBCFldsToMask_0.Location = New System.Drawing.Point(8, 24)
        Me._txtODBCFldsToMask_0.MaxLength = 0
        Me._txtODBCFldsToMask_0.Name = "_txtODBCFldsToMask_0"
        Me._txtODBCFldsToMask_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtODBCFldsToMask_0.Size = New System.Drawing.Size(121, 20)
        Me._txtODBCFldsToMask_0.TabIndex = 126
        Me._txtODBCFldsToMask_0.Tag = "txtODBCFldsToMask"
        Me._txtODBCFldsToMask_0.Text = "Password"
        Me.Frame18.BackColor = System.Drawing.SystemColors.Control
        Me.Frame18.Controls.Add(Me._txtItemIgnore_0)
        Me.Frame18.Controls.Add(Me._txtItemIgnore_1)
        Me.Frame18.Controls.Add(Me._txtItemIgnore_2)
        Me.Frame18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame18.Location = New System.Drawing.Point(364, 214)
        Me.Frame18.Name = "Frame18"
        Me.Frame18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame18.Size = New System.Drawing.Size(289, 105)
        Me.Frame18.TabIndex = 196
        Me.Frame18.TabStop = false
        Me.Frame18.Text = "Items to IGNORE from Input"
        Me.ToolTip1.SetToolTip(Me.Frame18, "This items from the cart/database will just be ignored ")
        Me._txtItemIgnore_0.AcceptsReturn = true

        Me._txtItemIgnore_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtItemIgnore_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtItemIgnore_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtItemIgnore_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemIgnore.SetIndex(Me._txtItemIgnore_0, CType(0, Short))
        Me._txtItemIgnore_0.Location = New System.Drawing.Point(8, 24)
        Me._txtItemIgnore_0.MaxLength = 0
        Me._txtItemIgnore_0.Name = "_txtItemIgnore_0"
        Me._txtItemIgnore_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtItemIgnore_0.Size = New System.Drawing.Size(265, 20)
        Me._txtItemIgnore_0.TabIndex = 199
        Me._txtItemIgnore_0.Tag = "txtItemIgnore"
        Me._txtItemIgnore_1.AcceptsReturn = true

        Me._txtItemIgnore_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtItemIgnore_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtItemIgnore_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtItemIgnore_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemIgnore.SetIndex(Me._txtItemIgnore_1, CType(1, Short))
        Me._txtItemIgnore_1.Location = New System.Drawing.Point(8, 48)
        Me._txtItemIgnore_1.MaxLength = 0
        Me._txtItemIgnore_1.Name = "_txtItemIgnore_1"
        Me._txtItemIgnore_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtItemIgnore_1.Size = New System.Drawing.Size(265, 20)
        Me._txtItemIgnore_1.TabIndex = 198
        Me._txtItemIgnore_1.Tag = "txtItemIgnore"
        Me._txtItemIgnore_2.AcceptsReturn = true

        Me._txtItemIgnore_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtItemIgnore_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtItemIgnore_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtItemIgnore_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemIgnore.SetIndex(Me._txtItemIgnore_2, CType(2, Short))
        Me._txtItemIgnore_2.Location = New System.Drawing.Point(8, 72)
        Me._txtItemIgnore_2.MaxLength = 0
        Me._txtItemIgnore_2.Name = "_txtItemIgnore_2"
        Me._txtItemIgnore_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtItemIgnore_2.Size = New System.Drawing.Size(265, 20)
        Me._txtItemIgnore_2.TabIndex = 197
        Me._txtItemIgnore_2.Tag = "txtItemIgnore"
        Me.optDispRenameFileDont.BackColor = System.Drawing.SystemColors.Control
        Me.optDispRenameFileDont.Checked = true
        Me.optDispRenameFileDont.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDispRenameFileDont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDispRenameFileDont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDispRenameFileDont.Location = New System.Drawing.Point(6, 16)
        Me.optDispRenameFileDont.Name = "optDispRenameFileDont"
        Me.optDispRenameFileDont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDispRenameFileDont.Size = New System.Drawing.Size(121, 19)
        Me.optDispRenameFileDont.TabIndex = 191
        Me.optDispRenameFileDont.TabStop = true
        Me.optDispRenameFileDont.Tag = "optDispRenameFileDont"
        Me.optDispRenameFileDont.Text = "Don't Do Anything"
        Me.ToolTip1.SetToolTip(Me.optDispRenameFileDont, "After Import Don't Rename File")
        Me.optDispRenameFileDont.UseVisualStyleBackColor = false
        Me.optDispRenameFile.BackColor = System.Drawing.SystemColors.Control
        Me.optDispRenameFile.Cursor = System.Windows.Forms.Cursors.Default
        Me.optDispRenameFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optDispRenameFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optDispRenameFile.Location = New System.Drawing.Point(6, 36)
        Me.optDispRenameFile.Name = "optDispRenameFile"
        Me.optDispRenameFile.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optDispRenameFile.Size = New System.Drawing.Size(172, 21)
        Me.optDispRenameFile.TabIndex = 190
        Me.optDispRenameFile.TabStop = true
        Me.optDispRenameFile.Tag = "optDispRenameFile"
        Me.optDispRenameFile.Text = "Rename to name_date_time"
        Me.ToolTip1.SetToolTip(Me.optDispRenameFile, "To OldName_yyyymmdd_hhmmss")
        Me.optDispRenameFile.UseVisualStyleBackColor = false
        Me.txtPaymentMethodDontIf.AcceptsReturn = true

        Me.txtPaymentMethodDontIf.BackColor = System.Drawing.SystemColors.Window
        Me.txtPaymentMethodDontIf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPaymentMethodDontIf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPaymentMethodDontIf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPaymentMethodDontIf.Location = New System.Drawing.Point(16, 48)
        Me.txtPaymentMethodDontIf.MaxLength = 0
        Me.txtPaymentMethodDontIf.Name = "txtPaymentMethodDontIf"
        Me.txtPaymentMethodDontIf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPaymentMethodDontIf.Size = New System.Drawing.Size(289, 20)
        Me.txtPaymentMethodDontIf.TabIndex = 177
        Me.txtPaymentMethodDontIf.Tag = "txtPaymentMethodDontIf"
        Me.txtPaymentMethodDontIf.Text = "Check, Money Order"
        Me.ToolTip1.SetToolTip(Me.txtPaymentMethodDontIf, "Case Insensitive, words separated by commas")
        Me.optViewLogWithin.BackColor = System.Drawing.SystemColors.Control
        Me.optViewLogWithin.Cursor = System.Windows.Forms.Cursors.Default
        Me.optViewLogWithin.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optViewLogWithin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optViewLogWithin.Location = New System.Drawing.Point(6, 98)
        Me.optViewLogWithin.Name = "optViewLogWithin"
        Me.optViewLogWithin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optViewLogWithin.Size = New System.Drawing.Size(57, 18)
        Me.optViewLogWithin.TabIndex = 174
        Me.optViewLogWithin.TabStop = true
        Me.optViewLogWithin.Tag = "optViewLogWithin"
        Me.optViewLogWithin.Text = "Within"
        Me.ToolTip1.SetToolTip(Me.optViewLogWithin, "Within this program itself")
        Me.optViewLogWithin.UseVisualStyleBackColor = false
        Me.optViewLogDefault.BackColor = System.Drawing.SystemColors.Control
        Me.optViewLogDefault.Cursor = System.Windows.Forms.Cursors.Default
        Me.optViewLogDefault.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optViewLogDefault.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optViewLogDefault.Location = New System.Drawing.Point(6, 73)
        Me.optViewLogDefault.Name = "optViewLogDefault"
        Me.optViewLogDefault.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optViewLogDefault.Size = New System.Drawing.Size(57, 19)
        Me.optViewLogDefault.TabIndex = 173
        Me.optViewLogDefault.TabStop = true
        Me.optViewLogDefault.Tag = "optViewLogDefault"
        Me.optViewLogDefault.Text = "Default"
        Me.ToolTip1.SetToolTip(Me.optViewLogDefault, "Default to Windows View File Type Settings")
        Me.optViewLogDefault.UseVisualStyleBackColor = false
        Me.optViewLogExcel.BackColor = System.Drawing.SystemColors.Control
        Me.optViewLogExcel.Cursor = System.Windows.Forms.Cursors.Default
        Me.optViewLogExcel.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optViewLogExcel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optViewLogExcel.Location = New System.Drawing.Point(6, 49)
        Me.optViewLogExcel.Name = "optViewLogExcel"
        Me.optViewLogExcel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optViewLogExcel.Size = New System.Drawing.Size(57, 18)
        Me.optViewLogExcel.TabIndex = 172
        Me.optViewLogExcel.TabStop = true
        Me.optViewLogExcel.Tag = "optViewLogExcel"
        Me.optViewLogExcel.Text = "Excel"
        Me.ToolTip1.SetToolTip(Me.optViewLogExcel, "Use Excel to View Log")
        Me.optViewLogExcel.UseVisualStyleBackColor = false
        Me.Frame22.BackColor = System.Drawing.SystemColors.Control
        Me.Frame22.Controls.Add(Me.optPickNever)
        Me.Frame22.Controls.Add(Me.optPickDoAfterEachStoreImport)
        Me.Frame22.Controls.Add(Me.optPickDoAfterAllStoreImports)
        Me.Frame22.Controls.Add(Me.optPickDoOnDemand)
        Me.Frame22.Controls.Add(Me.optPickDoOnCloseDown)
        Me.Frame22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame22.Location = New System.Drawing.Point(8, 16)
        Me.Frame22.Name = "Frame22"
        Me.Frame22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame22.Size = New System.Drawing.Size(185, 121)
        Me.Frame22.TabIndex = 243
        Me.Frame22.TabStop = false
        Me.Frame22.Text = "When to product Pick Ticket File"
        Me.ToolTip1.SetToolTip(Me.Frame22, "(Gold Edition or Better)")
        Me.optPickNever.BackColor = System.Drawing.SystemColors.Control
        Me.optPickNever.Checked = true
        Me.optPickNever.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickNever.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickNever.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickNever.Location = New System.Drawing.Point(8, 16)
        Me.optPickNever.Name = "optPickNever"
        Me.optPickNever.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickNever.Size = New System.Drawing.Size(57, 17)
        Me.optPickNever.TabIndex = 248
        Me.optPickNever.TabStop = true
        Me.optPickNever.Text = "NEVER"
        Me.ToolTip1.SetToolTip(Me.optPickNever, "optPickNever")
        Me.optPickNever.UseVisualStyleBackColor = false
        Me.optPickDoAfterEachStoreImport.BackColor = System.Drawing.SystemColors.Control
        Me.optPickDoAfterEachStoreImport.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickDoAfterEachStoreImport.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickDoAfterEachStoreImport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickDoAfterEachStoreImport.Location = New System.Drawing.Point(8, 32)
        Me.optPickDoAfterEachStoreImport.Name = "optPickDoAfterEachStoreImport"
        Me.optPickDoAfterEachStoreImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickDoAfterEachStoreImport.Size = New System.Drawing.Size(137, 17)
        Me.optPickDoAfterEachStoreImport.TabIndex = 247
        Me.optPickDoAfterEachStoreImport.TabStop = true
        Me.optPickDoAfterEachStoreImport.Tag = "optPickDoAfterEachStoreImport"
        Me.optPickDoAfterEachStoreImport.Text = "After each Store import "
        Me.ToolTip1.SetToolTip(Me.optPickDoAfterEachStoreImport, "Do after each Store Import")
        Me.optPickDoAfterEachStoreImport.UseVisualStyleBackColor = false
        Me.optPickDoAfterAllStoreImports.BackColor = System.Drawing.SystemColors.Control
        Me.optPickDoAfterAllStoreImports.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickDoAfterAllStoreImports.Enabled = false
        Me.optPickDoAfterAllStoreImports.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickDoAfterAllStoreImports.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickDoAfterAllStoreImports.Location = New System.Drawing.Point(8, 48)
        Me.optPickDoAfterAllStoreImports.Name = "optPickDoAfterAllStoreImports"
        Me.optPickDoAfterAllStoreImports.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickDoAfterAllStoreImports.Size = New System.Drawing.Size(169, 25)
        Me.optPickDoAfterAllStoreImports.TabIndex = 246
        Me.optPickDoAfterAllStoreImports.TabStop = true
        Me.optPickDoAfterAllStoreImports.Tag = "optPickDoAfterAllStoreImports"
        Me.optPickDoAfterAllStoreImports.Text = "After Cycle of all Stores (Download All or via Polling)"
        Me.ToolTip1.SetToolTip(Me.optPickDoAfterAllStoreImports, "At the end of an All stores cycle  ")
        Me.optPickDoAfterAllStoreImports.UseVisualStyleBackColor = false
        Me.optPickDoOnDemand.BackColor = System.Drawing.SystemColors.Control
        Me.optPickDoOnDemand.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickDoOnDemand.Enabled = false
        Me.optPickDoOnDemand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickDoOnDemand.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickDoOnDemand.Location = New System.Drawing.Point(8, 80)
        Me.optPickDoOnDemand.Name = "optPickDoOnDemand"
        Me.optPickDoOnDemand.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickDoOnDemand.Size = New System.Drawing.Size(145, 17)
        Me.optPickDoOnDemand.TabIndex = 245
        Me.optPickDoOnDemand.TabStop = true
        Me.optPickDoOnDemand.Tag = "optPickDoOnDemand"
        Me.optPickDoOnDemand.Text = "On Manual  Demand"
        Me.ToolTip1.SetToolTip(Me.optPickDoOnDemand, "Via command  (Menu File, Write Pick Tickets)")
        Me.optPickDoOnDemand.UseVisualStyleBackColor = false
        Me.optPickDoOnCloseDown.BackColor = System.Drawing.SystemColors.Control
        Me.optPickDoOnCloseDown.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickDoOnCloseDown.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickDoOnCloseDown.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickDoOnCloseDown.Location = New System.Drawing.Point(8, 96)
        Me.optPickDoOnCloseDown.Name = "optPickDoOnCloseDown"
        Me.optPickDoOnCloseDown.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickDoOnCloseDown.Size = New System.Drawing.Size(97, 17)
        Me.optPickDoOnCloseDown.TabIndex = 244
        Me.optPickDoOnCloseDown.TabStop = true
        Me.optPickDoOnCloseDown.Tag = "optPickDoOnCloseDown"
        Me.optPickDoOnCloseDown.Text = "On Close Down"
        Me.ToolTip1.SetToolTip(Me.optPickDoOnCloseDown, "Will produce Pick Ticket file on program Close Down")
        Me.optPickDoOnCloseDown.UseVisualStyleBackColor = false
        Me._optPickFtype_2.BackColor = System.Drawing.SystemColors.Control
        Me._optPickFtype_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPickFtype_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPickFtype_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickFtype.SetIndex(Me._optPickFtype_2, CType(2, Short))
        Me._optPickFtype_2.Location = New System.Drawing.Point(8, 48)
        Me._optPickFtype_2.Name = "_optPickFtype_2"
        Me._optPickFtype_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPickFtype_2.Size = New System.Drawing.Size(169, 13)
        Me._optPickFtype_2.TabIndex = 249
        Me._optPickFtype_2.TabStop = true
        Me._optPickFtype_2.Tag = "optPickFtype"
        Me._optPickFtype_2.Text = "Tab Separated/Delimited"
        Me.ToolTip1.SetToolTip(Me._optPickFtype_2, "CSV type")
        Me._optPickFtype_2.UseVisualStyleBackColor = false
        Me._optPickFtype_0.BackColor = System.Drawing.SystemColors.Control
        Me._optPickFtype_0.Checked = true
        Me._optPickFtype_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPickFtype_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPickFtype_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickFtype.SetIndex(Me._optPickFtype_0, CType(0, Short))
        Me._optPickFtype_0.Location = New System.Drawing.Point(8, 16)
        Me._optPickFtype_0.Name = "_optPickFtype_0"
        Me._optPickFtype_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPickFtype_0.Size = New System.Drawing.Size(137, 13)
        Me._optPickFtype_0.TabIndex = 237
        Me._optPickFtype_0.TabStop = true
        Me._optPickFtype_0.Tag = "optPickFtype"
        Me._optPickFtype_0.Text = "Plain Text"
        Me.ToolTip1.SetToolTip(Me._optPickFtype_0, "Tab Delimited Text")
        Me._optPickFtype_0.UseVisualStyleBackColor = false
        Me._optPickFtype_1.BackColor = System.Drawing.SystemColors.Control
        Me._optPickFtype_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optPickFtype_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optPickFtype_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickFtype.SetIndex(Me._optPickFtype_1, CType(1, Short))
        Me._optPickFtype_1.Location = New System.Drawing.Point(8, 32)
        Me._optPickFtype_1.Name = "_optPickFtype_1"
        Me._optPickFtype_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optPickFtype_1.Size = New System.Drawing.Size(145, 13)
        Me._optPickFtype_1.TabIndex = 236
        Me._optPickFtype_1.TabStop = true
        Me._optPickFtype_1.Tag = "optPickFtype"
        Me._optPickFtype_1.Text = "Comma Separated Values "
        Me.ToolTip1.SetToolTip(Me._optPickFtype_1, "CSV type")
        Me._optPickFtype_1.UseVisualStyleBackColor = false
        Me.optPickSortQty.BackColor = System.Drawing.SystemColors.Control
        Me.optPickSortQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickSortQty.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickSortQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickSortQty.Location = New System.Drawing.Point(16, 64)
        Me.optPickSortQty.Name = "optPickSortQty"
        Me.optPickSortQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickSortQty.Size = New System.Drawing.Size(81, 13)
        Me.optPickSortQty.TabIndex = 259
        Me.optPickSortQty.TabStop = true
        Me.optPickSortQty.Tag = "optPickSortQty"
        Me.optPickSortQty.Text = "Quantity"
        Me.ToolTip1.SetToolTip(Me.optPickSortQty, "No S")
        Me.optPickSortQty.UseVisualStyleBackColor = false
        Me.optPickSortItemDesc.BackColor = System.Drawing.SystemColors.Control
        Me.optPickSortItemDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickSortItemDesc.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickSortItemDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickSortItemDesc.Location = New System.Drawing.Point(16, 48)
        Me.optPickSortItemDesc.Name = "optPickSortItemDesc"
        Me.optPickSortItemDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickSortItemDesc.Size = New System.Drawing.Size(81, 13)
        Me.optPickSortItemDesc.TabIndex = 258
        Me.optPickSortItemDesc.TabStop = true
        Me.optPickSortItemDesc.Tag = "optPickSortItemDesc"
        Me.optPickSortItemDesc.Text = "Item Desc"
        Me.ToolTip1.SetToolTip(Me.optPickSortItemDesc, "No S")
        Me.optPickSortItemDesc.UseVisualStyleBackColor = false
        Me.optPickSortItemFullName.BackColor = System.Drawing.SystemColors.Control
        Me.optPickSortItemFullName.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickSortItemFullName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickSortItemFullName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickSortItemFullName.Location = New System.Drawing.Point(16, 32)
        Me.optPickSortItemFullName.Name = "optPickSortItemFullName"
        Me.optPickSortItemFullName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickSortItemFullName.Size = New System.Drawing.Size(97, 13)
        Me.optPickSortItemFullName.TabIndex = 257
        Me.optPickSortItemFullName.TabStop = true
        Me.optPickSortItemFullName.Tag = "optPickSortItemFullName"
        Me.optPickSortItemFullName.Text = "Item Full Name"
        Me.ToolTip1.SetToolTip(Me.optPickSortItemFullName, "No S")
        Me.optPickSortItemFullName.UseVisualStyleBackColor = false
        Me.optPickSortItemName.BackColor = System.Drawing.SystemColors.Control
        Me.optPickSortItemName.Cursor = System.Windows.Forms.Cursors.Default
        Me.optPickSortItemName.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPickSortItemName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optPickSortItemName.Location = New System.Drawing.Point(16, 16)
        Me.optPickSortItemName.Name = "optPickSortItemName"
        Me.optPickSortItemName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optPickSortItemName.Size = New System.Drawing.Size(105, 13)
        Me.optPickSortItemName.TabIndex = 256
        Me.optPickSortItemName.TabStop = true
        Me.optPickSortItemName.Tag = "optPickSortItemName"
        Me.optPickSortItemName.Text = "Item Name"
        Me.ToolTip1.SetToolTip(Me.optPickSortItemName, "No S")
        Me.optPickSortItemName.UseVisualStyleBackColor = false
        Me.txtPickQtyFormat.AcceptsReturn = true

        Me.txtPickQtyFormat.BackColor = System.Drawing.SystemColors.Window
        Me.txtPickQtyFormat.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtPickQtyFormat.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPickQtyFormat.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPickQtyFormat.Location = New System.Drawing.Point(200, 48)
        Me.txtPickQtyFormat.MaxLength = 0
        Me.txtPickQtyFormat.Name = "txtPickQtyFormat"
        Me.txtPickQtyFormat.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtPickQtyFormat.Size = New System.Drawing.Size(57, 20)
        Me.txtPickQtyFormat.TabIndex = 250
        Me.txtPickQtyFormat.Tag = "txtPickQtyFormat"
        Me.txtPickQtyFormat.Text = "#,##0"
        Me.ToolTip1.SetToolTip(Me.txtPickQtyFormat, "Format for the Quantity (For Testing Only)")
        Me._txtPickFldEndPos_3.AcceptsReturn = true

        Me._txtPickFldEndPos_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtPickFldEndPos_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPickFldEndPos_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPickFldEndPos_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPickFldEndPos.SetIndex(Me._txtPickFldEndPos_3, CType(3, Short))
        Me._txtPickFldEndPos_3.Location = New System.Drawing.Point(152, 120)
        Me._txtPickFldEndPos_3.MaxLength = 0
    End Sub
End Class
