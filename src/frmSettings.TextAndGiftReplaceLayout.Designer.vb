Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart3()
		Me._chkGiftReplaceMatchCase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceMatchCase.SetIndex(Me._chkGiftReplaceMatchCase_2, CType(2, Short))
		Me._chkGiftReplaceMatchCase_2.Location = New System.Drawing.Point(256, 184)
		Me._chkGiftReplaceMatchCase_2.Name = "_chkGiftReplaceMatchCase_2"
		Me._chkGiftReplaceMatchCase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceMatchCase_2.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceMatchCase_2.TabIndex = 72
		Me._chkGiftReplaceMatchCase_2.Tag = "chkGiftReplaceMatchCase"
		Me._chkGiftReplaceMatchCase_2.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceMatchCase_2, "Match case  (Gold Edition or Better)")
		Me._chkGiftReplaceMatchCase_2.UseVisualStyleBackColor = False
		Me._chkGiftReplaceLeftMost_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceLeftMost_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceLeftMost_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceLeftMost_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceLeftMost.SetIndex(Me._chkGiftReplaceLeftMost_2, CType(2, Short))
		Me._chkGiftReplaceLeftMost_2.Location = New System.Drawing.Point(224, 184)
		Me._chkGiftReplaceLeftMost_2.Name = "_chkGiftReplaceLeftMost_2"
		Me._chkGiftReplaceLeftMost_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceLeftMost_2.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceLeftMost_2.TabIndex = 71
		Me._chkGiftReplaceLeftMost_2.Tag = "chkGiftReplaceLeftMost"
		Me._chkGiftReplaceLeftMost_2.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceLeftMost_2, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkGiftReplaceLeftMost_2.UseVisualStyleBackColor = False
		Me._chkGiftReplaceDesc_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceDesc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceDesc_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceDesc.SetIndex(Me._chkGiftReplaceDesc_2, CType(2, Short))
		Me._chkGiftReplaceDesc_2.Location = New System.Drawing.Point(200, 184)
		Me._chkGiftReplaceDesc_2.Name = "_chkGiftReplaceDesc_2"
		Me._chkGiftReplaceDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceDesc_2.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceDesc_2.TabIndex = 70
		Me._chkGiftReplaceDesc_2.Tag = "chkGiftReplaceDesc"
		Me._chkGiftReplaceDesc_2.Text = "chkGiftReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceDesc_2, "Replace in Desc only (Gold Edition or Better)")
		Me._chkGiftReplaceDesc_2.UseVisualStyleBackColor = False
		Me._cboGiftReplaceWith_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboGiftReplaceWith_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboGiftReplaceWith_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboGiftReplaceWith_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboGiftReplaceWith.SetIndex(Me._cboGiftReplaceWith_2, CType(2, Short))
		Me._cboGiftReplaceWith_2.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboGiftReplaceWith_2.Location = New System.Drawing.Point(128, 184)
		Me._cboGiftReplaceWith_2.Name = "_cboGiftReplaceWith_2"
		Me._cboGiftReplaceWith_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboGiftReplaceWith_2.Size = New System.Drawing.Size(65, 22)
		Me._cboGiftReplaceWith_2.TabIndex = 69
		Me._cboGiftReplaceWith_2.Tag = "cboGiftReplaceWith"
		Me._txtGiftReplaceFnd_2.AcceptsReturn = True
		Me._txtGiftReplaceFnd_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtGiftReplaceFnd_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGiftReplaceFnd_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGiftReplaceFnd_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGiftReplaceFnd.SetIndex(Me._txtGiftReplaceFnd_2, CType(2, Short))
		Me._txtGiftReplaceFnd_2.Location = New System.Drawing.Point(8, 184)
		Me._txtGiftReplaceFnd_2.MaxLength = 0
		Me._txtGiftReplaceFnd_2.Name = "_txtGiftReplaceFnd_2"
		Me._txtGiftReplaceFnd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGiftReplaceFnd_2.Size = New System.Drawing.Size(113, 20)
		Me._txtGiftReplaceFnd_2.TabIndex = 68
		Me._txtGiftReplaceFnd_2.Tag = "txtGiftReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtGiftReplaceFnd_2, "(Gold Edition or Better)")
		Me._chkGiftReplaceMatchCase_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceMatchCase_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceMatchCase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceMatchCase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceMatchCase.SetIndex(Me._chkGiftReplaceMatchCase_1, CType(1, Short))
		Me._chkGiftReplaceMatchCase_1.Location = New System.Drawing.Point(256, 160)
		Me._chkGiftReplaceMatchCase_1.Name = "_chkGiftReplaceMatchCase_1"
		Me._chkGiftReplaceMatchCase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceMatchCase_1.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceMatchCase_1.TabIndex = 67
		Me._chkGiftReplaceMatchCase_1.Tag = "chkGiftReplaceMatchCase"
		Me._chkGiftReplaceMatchCase_1.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceMatchCase_1, "Match case  (Gold Edition or Better)")
		Me._chkGiftReplaceMatchCase_1.UseVisualStyleBackColor = False
		Me._chkGiftReplaceLeftMost_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceLeftMost_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceLeftMost_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceLeftMost_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceLeftMost.SetIndex(Me._chkGiftReplaceLeftMost_1, CType(1, Short))
		Me._chkGiftReplaceLeftMost_1.Location = New System.Drawing.Point(224, 160)
		Me._chkGiftReplaceLeftMost_1.Name = "_chkGiftReplaceLeftMost_1"
		Me._chkGiftReplaceLeftMost_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceLeftMost_1.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceLeftMost_1.TabIndex = 66
		Me._chkGiftReplaceLeftMost_1.Tag = "chkGiftReplaceLeftMost"
		Me._chkGiftReplaceLeftMost_1.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceLeftMost_1, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkGiftReplaceLeftMost_1.UseVisualStyleBackColor = False
		Me._chkGiftReplaceDesc_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceDesc_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceDesc_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceDesc.SetIndex(Me._chkGiftReplaceDesc_1, CType(1, Short))
		Me._chkGiftReplaceDesc_1.Location = New System.Drawing.Point(200, 160)
		Me._chkGiftReplaceDesc_1.Name = "_chkGiftReplaceDesc_1"
		Me._chkGiftReplaceDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceDesc_1.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceDesc_1.TabIndex = 65
		Me._chkGiftReplaceDesc_1.Tag = "chkGiftReplaceDesc"
		Me._chkGiftReplaceDesc_1.Text = "chkGiftReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceDesc_1, "Replace in Desc only (Gold Edition or Better)")
		Me._chkGiftReplaceDesc_1.UseVisualStyleBackColor = False
		Me._cboGiftReplaceWith_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboGiftReplaceWith_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboGiftReplaceWith_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboGiftReplaceWith_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboGiftReplaceWith.SetIndex(Me._cboGiftReplaceWith_1, CType(1, Short))
		Me._cboGiftReplaceWith_1.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboGiftReplaceWith_1.Location = New System.Drawing.Point(128, 160)
		Me._cboGiftReplaceWith_1.Name = "_cboGiftReplaceWith_1"
		Me._cboGiftReplaceWith_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboGiftReplaceWith_1.Size = New System.Drawing.Size(65, 22)
		Me._cboGiftReplaceWith_1.TabIndex = 64
		Me._cboGiftReplaceWith_1.Tag = "cboGiftReplaceWith"
		Me._txtGiftReplaceFnd_1.AcceptsReturn = True
		Me._txtGiftReplaceFnd_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtGiftReplaceFnd_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGiftReplaceFnd_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGiftReplaceFnd_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGiftReplaceFnd.SetIndex(Me._txtGiftReplaceFnd_1, CType(1, Short))
		Me._txtGiftReplaceFnd_1.Location = New System.Drawing.Point(8, 160)
		Me._txtGiftReplaceFnd_1.MaxLength = 0
		Me._txtGiftReplaceFnd_1.Name = "_txtGiftReplaceFnd_1"
		Me._txtGiftReplaceFnd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGiftReplaceFnd_1.Size = New System.Drawing.Size(113, 20)
		Me._txtGiftReplaceFnd_1.TabIndex = 63
		Me._txtGiftReplaceFnd_1.Tag = "txtGiftReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtGiftReplaceFnd_1, "(Gold Edition or Better)")
		Me._chkGiftReplaceMatchCase_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceMatchCase_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceMatchCase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceMatchCase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceMatchCase.SetIndex(Me._chkGiftReplaceMatchCase_0, CType(0, Short))
		Me._chkGiftReplaceMatchCase_0.Location = New System.Drawing.Point(256, 136)
		Me._chkGiftReplaceMatchCase_0.Name = "_chkGiftReplaceMatchCase_0"
		Me._chkGiftReplaceMatchCase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceMatchCase_0.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceMatchCase_0.TabIndex = 62
		Me._chkGiftReplaceMatchCase_0.Tag = "chkGiftReplaceMatchCase"
		Me._chkGiftReplaceMatchCase_0.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceMatchCase_0, "Match case  (Gold Edition or Better)")
		Me._chkGiftReplaceMatchCase_0.UseVisualStyleBackColor = False
		Me._chkGiftReplaceLeftMost_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceLeftMost_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceLeftMost_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceLeftMost_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceLeftMost.SetIndex(Me._chkGiftReplaceLeftMost_0, CType(0, Short))
		Me._chkGiftReplaceLeftMost_0.Location = New System.Drawing.Point(224, 136)
		Me._chkGiftReplaceLeftMost_0.Name = "_chkGiftReplaceLeftMost_0"
		Me._chkGiftReplaceLeftMost_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceLeftMost_0.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceLeftMost_0.TabIndex = 61
		Me._chkGiftReplaceLeftMost_0.Tag = "chkGiftReplaceLeftMost"
		Me._chkGiftReplaceLeftMost_0.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceLeftMost_0, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkGiftReplaceLeftMost_0.UseVisualStyleBackColor = False
		Me._chkGiftReplaceDesc_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceDesc_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceDesc_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkGiftReplaceDesc_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGiftReplaceDesc.SetIndex(Me._chkGiftReplaceDesc_0, CType(0, Short))
		Me._chkGiftReplaceDesc_0.Location = New System.Drawing.Point(200, 136)
		Me._chkGiftReplaceDesc_0.Name = "_chkGiftReplaceDesc_0"
		Me._chkGiftReplaceDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkGiftReplaceDesc_0.Size = New System.Drawing.Size(17, 17)
		Me._chkGiftReplaceDesc_0.TabIndex = 60
		Me._chkGiftReplaceDesc_0.Tag = "chkGiftReplaceDesc"
		Me._chkGiftReplaceDesc_0.Text = "chkGiftReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkGiftReplaceDesc_0, "Replace in Desc only (Gold Edition or Better)")
		Me._chkGiftReplaceDesc_0.UseVisualStyleBackColor = False
		Me._cboGiftReplaceWith_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboGiftReplaceWith_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboGiftReplaceWith_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboGiftReplaceWith_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboGiftReplaceWith.SetIndex(Me._cboGiftReplaceWith_0, CType(0, Short))
		Me._cboGiftReplaceWith_0.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboGiftReplaceWith_0.Location = New System.Drawing.Point(128, 136)
		Me._cboGiftReplaceWith_0.Name = "_cboGiftReplaceWith_0"
		Me._cboGiftReplaceWith_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboGiftReplaceWith_0.Size = New System.Drawing.Size(65, 22)
		Me._cboGiftReplaceWith_0.TabIndex = 58
		Me._cboGiftReplaceWith_0.Tag = "cboGiftReplaceWith"
		Me._txtGiftReplaceFnd_0.AcceptsReturn = True
		Me._txtGiftReplaceFnd_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtGiftReplaceFnd_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtGiftReplaceFnd_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtGiftReplaceFnd_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGiftReplaceFnd.SetIndex(Me._txtGiftReplaceFnd_0, CType(0, Short))
		Me._txtGiftReplaceFnd_0.Location = New System.Drawing.Point(8, 136)
		Me._txtGiftReplaceFnd_0.MaxLength = 0
		Me._txtGiftReplaceFnd_0.Name = "_txtGiftReplaceFnd_0"
		Me._txtGiftReplaceFnd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtGiftReplaceFnd_0.Size = New System.Drawing.Size(113, 20)
		Me._txtGiftReplaceFnd_0.TabIndex = 57
		Me._txtGiftReplaceFnd_0.Tag = "txtGiftReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtGiftReplaceFnd_0, "(Gold Edition or Better)")
		Me.optGiftMsgDescFirst.BackColor = System.Drawing.SystemColors.Control
		Me.optGiftMsgDescFirst.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGiftMsgDescFirst.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optGiftMsgDescFirst.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGiftMsgDescFirst.Location = New System.Drawing.Point(80, 80)
		Me.optGiftMsgDescFirst.Name = "optGiftMsgDescFirst"
		Me.optGiftMsgDescFirst.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGiftMsgDescFirst.Size = New System.Drawing.Size(129, 17)
		Me.optGiftMsgDescFirst.TabIndex = 56
		Me.optGiftMsgDescFirst.TabStop = True
		Me.optGiftMsgDescFirst.Tag = "optGiftMsgDescFirst"
		Me.optGiftMsgDescFirst.Text = "First Item Description"
		Me.ToolTip1.SetToolTip(Me.optGiftMsgDescFirst, "Put gift Message as last Item Description")
		Me.optGiftMsgDescFirst.UseVisualStyleBackColor = False
		Me.optGiftMsgDescLast.BackColor = System.Drawing.SystemColors.Control
		Me.optGiftMsgDescLast.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGiftMsgDescLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optGiftMsgDescLast.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGiftMsgDescLast.Location = New System.Drawing.Point(80, 96)
		Me.optGiftMsgDescLast.Name = "optGiftMsgDescLast"
		Me.optGiftMsgDescLast.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGiftMsgDescLast.Size = New System.Drawing.Size(129, 17)
		Me.optGiftMsgDescLast.TabIndex = 55
		Me.optGiftMsgDescLast.TabStop = True
		Me.optGiftMsgDescLast.Tag = "optGiftMsgDescLast"
		Me.optGiftMsgDescLast.Text = "Last Item Description"
		Me.ToolTip1.SetToolTip(Me.optGiftMsgDescLast, "Put gift Message as last Item Description")
		Me.optGiftMsgDescLast.UseVisualStyleBackColor = False
		Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_6, CType(6, Short))
		Me._lbl_6.Location = New System.Drawing.Point(48, 40)
		Me._lbl_6.Name = "_lbl_6"
		Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_6.Size = New System.Drawing.Size(233, 17)
		Me._lbl_6.TabIndex = 79
		Me._lbl_6.Text = "Preceded Gift Msg with .... then these blank lines"
		Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
		Me._lbl_5.Location = New System.Drawing.Point(224, 80)
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.Size = New System.Drawing.Size(121, 17)
		Me._lbl_5.TabIndex = 74
		Me._lbl_5.Text = "Blanks Before/After"
		Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
		Me._lbl_4.Location = New System.Drawing.Point(192, 120)
		Me._lbl_4.Name = "_lbl_4"
		Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_4.Size = New System.Drawing.Size(105, 17)
		Me._lbl_4.TabIndex = 73
		Me._lbl_4.Text = "On    Leftmost   Case"
		Me.ToolTip1.SetToolTip(Me._lbl_4, "Leftmost applies to desc only, Case Sensitive.")
		Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
		Me._lbl_3.Location = New System.Drawing.Point(8, 120)
		Me._lbl_3.Name = "_lbl_3"
		Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_3.Size = New System.Drawing.Size(185, 17)
		Me._lbl_3.TabIndex = 59
		Me._lbl_3.Text = "Replace                            With"
		Me.Frame4.BackColor = System.Drawing.SystemColors.Control
		Me.Frame4.Controls.Add(Me.label222)
		Me.Frame4.Controls.Add(Me.txtReplaceSepChar)
		Me.Frame4.Controls.Add(Me.chkReplaceStandardCtlChrsWithSpace)
		Me.Frame4.Controls.Add(Me.chkReplaceStandardCtlChrsWithCtlChars)
		Me.Frame4.Controls.Add(Me._chkReplaceLeftMost_3)
		Me.Frame4.Controls.Add(Me._chkReplaceLeftMost_2)
		Me.Frame4.Controls.Add(Me._chkReplaceLeftMost_1)
		Me.Frame4.Controls.Add(Me._chkReplaceMatchCase_3)
		Me.Frame4.Controls.Add(Me._chkReplaceMatchCase_2)
		Me.Frame4.Controls.Add(Me._chkReplaceMatchCase_1)
		Me.Frame4.Controls.Add(Me._chkReplaceLeftMost_0)
		Me.Frame4.Controls.Add(Me._chkReplaceMatchCase_0)
		Me.Frame4.Controls.Add(Me._txtReplaceFnd_0)
		Me.Frame4.Controls.Add(Me._chkReplaceDesc_0)
		Me.Frame4.Controls.Add(Me._cboReplaceWith_0)
		Me.Frame4.Controls.Add(Me._txtReplaceFnd_1)
		Me.Frame4.Controls.Add(Me._chkReplaceDesc_1)
		Me.Frame4.Controls.Add(Me._txtReplaceFnd_2)
		Me.Frame4.Controls.Add(Me._chkReplaceDesc_2)
		Me.Frame4.Controls.Add(Me._cboReplaceWith_1)
		Me.Frame4.Controls.Add(Me._cboReplaceWith_2)
		Me.Frame4.Controls.Add(Me._txtReplaceFnd_3)
		Me.Frame4.Controls.Add(Me._chkReplaceDesc_3)
		Me.Frame4.Controls.Add(Me._cboReplaceWith_3)
		Me.Frame4.Controls.Add(Me._lbl_1)
		Me.Frame4.Controls.Add(Me._lbl_2)
		Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.Location = New System.Drawing.Point(8, 19)
		Me.Frame4.Name = "Frame4"
		Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame4.Size = New System.Drawing.Size(402, 190)
		Me.Frame4.TabIndex = 31
		Me.Frame4.TabStop = False
		Me.Frame4.Text = "Text Replace (multiples can be separacted by the sep character ;)"
		Me.ToolTip1.SetToolTip(Me.Frame4, "Replace one string with another")
		Me.label222.AutoSize = True
		Me.label222.Location = New System.Drawing.Point(351, 12)
		Me.label222.Name = "label222"
		Me.label222.Size = New System.Drawing.Size(51, 14)
		Me.label222.TabIndex = 57
		Me.label222.Text = "Sep char"
		Me.txtReplaceSepChar.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtReplaceSepChar.Location = New System.Drawing.Point(376, 29)
		Me.txtReplaceSepChar.Name = "txtReplaceSepChar"
		Me.txtReplaceSepChar.Size = New System.Drawing.Size(20, 26)
		Me.txtReplaceSepChar.TabIndex = 56
		Me.txtReplaceSepChar.Tag = "txtReplaceSepChar"
		Me.txtReplaceSepChar.Text = ";"
		Me.chkReplaceStandardCtlChrsWithSpace.AutoSize = True
		Me.chkReplaceStandardCtlChrsWithSpace.Location = New System.Drawing.Point(6, 164)
		Me.chkReplaceStandardCtlChrsWithSpace.Name = "chkReplaceStandardCtlChrsWithSpace"
		Me.chkReplaceStandardCtlChrsWithSpace.Size = New System.Drawing.Size(210, 18)
		Me.chkReplaceStandardCtlChrsWithSpace.TabIndex = 55
		Me.chkReplaceStandardCtlChrsWithSpace.Tag = "chkReplaceStandardCtlChrsWithSpace"
		Me.chkReplaceStandardCtlChrsWithSpace.Text = "Replace Standard Ctl Chrs With space"
		Me.ToolTip1.SetToolTip(Me.chkReplaceStandardCtlChrsWithSpace, "\n, \r, \l, \t changed to space.")
		Me.chkReplaceStandardCtlChrsWithSpace.UseVisualStyleBackColor = True
		Me.chkReplaceStandardCtlChrsWithCtlChars.AutoSize = True
		Me.chkReplaceStandardCtlChrsWithCtlChars.Location = New System.Drawing.Point(6, 140)
		Me.chkReplaceStandardCtlChrsWithCtlChars.Name = "chkReplaceStandardCtlChrsWithCtlChars"
		Me.chkReplaceStandardCtlChrsWithCtlChars.Size = New System.Drawing.Size(224, 18)
		Me.chkReplaceStandardCtlChrsWithCtlChars.TabIndex = 54
		Me.chkReplaceStandardCtlChrsWithCtlChars.Tag = "chkReplaceStandardCtlChrsWithCtlChars"
		Me.chkReplaceStandardCtlChrsWithCtlChars.Text = "Replace Standard Ctl Chrs With Ctl Chars"
		Me.ToolTip1.SetToolTip(Me.chkReplaceStandardCtlChrsWithCtlChars, "\n, \r, \l, \t changed to the appropriate control characters.")
		Me.chkReplaceStandardCtlChrsWithCtlChars.UseVisualStyleBackColor = True
		Me._chkReplaceLeftMost_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceLeftMost_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceLeftMost_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceLeftMost_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceLeftMost.SetIndex(Me._chkReplaceLeftMost_3, CType(3, Short))
		Me._chkReplaceLeftMost_3.Location = New System.Drawing.Point(280, 104)
		Me._chkReplaceLeftMost_3.Name = "_chkReplaceLeftMost_3"
		Me._chkReplaceLeftMost_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceLeftMost_3.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceLeftMost_3.TabIndex = 53
		Me._chkReplaceLeftMost_3.Tag = "chkReplaceLeftMost"
		Me._chkReplaceLeftMost_3.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkReplaceLeftMost_3, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkReplaceLeftMost_3.UseVisualStyleBackColor = False
		Me._chkReplaceLeftMost_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceLeftMost_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceLeftMost_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceLeftMost_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceLeftMost.SetIndex(Me._chkReplaceLeftMost_2, CType(2, Short))
		Me._chkReplaceLeftMost_2.Location = New System.Drawing.Point(280, 80)
		Me._chkReplaceLeftMost_2.Name = "_chkReplaceLeftMost_2"
		Me._chkReplaceLeftMost_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceLeftMost_2.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceLeftMost_2.TabIndex = 52
		Me._chkReplaceLeftMost_2.Tag = "chkReplaceLeftMost"
		Me._chkReplaceLeftMost_2.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkReplaceLeftMost_2, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkReplaceLeftMost_2.UseVisualStyleBackColor = False
		Me._chkReplaceLeftMost_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceLeftMost_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceLeftMost_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceLeftMost_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceLeftMost.SetIndex(Me._chkReplaceLeftMost_1, CType(1, Short))
		Me._chkReplaceLeftMost_1.Location = New System.Drawing.Point(280, 56)
		Me._chkReplaceLeftMost_1.Name = "_chkReplaceLeftMost_1"
		Me._chkReplaceLeftMost_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceLeftMost_1.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceLeftMost_1.TabIndex = 51
		Me._chkReplaceLeftMost_1.Tag = "chkReplaceLeftMost"
		Me._chkReplaceLeftMost_1.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkReplaceLeftMost_1, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkReplaceLeftMost_1.UseVisualStyleBackColor = False
		Me._chkReplaceMatchCase_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceMatchCase_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceMatchCase_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceMatchCase_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceMatchCase.SetIndex(Me._chkReplaceMatchCase_3, CType(3, Short))
		Me._chkReplaceMatchCase_3.Location = New System.Drawing.Point(328, 104)
		Me._chkReplaceMatchCase_3.Name = "_chkReplaceMatchCase_3"
		Me._chkReplaceMatchCase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceMatchCase_3.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceMatchCase_3.TabIndex = 50
		Me._chkReplaceMatchCase_3.Tag = "chkReplaceMatchCase"
		Me._chkReplaceMatchCase_3.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkReplaceMatchCase_3, "Match case  (Gold Edition or Better)")
		Me._chkReplaceMatchCase_3.UseVisualStyleBackColor = False
		Me._chkReplaceMatchCase_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceMatchCase_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceMatchCase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceMatchCase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceMatchCase.SetIndex(Me._chkReplaceMatchCase_2, CType(2, Short))
		Me._chkReplaceMatchCase_2.Location = New System.Drawing.Point(328, 80)
		Me._chkReplaceMatchCase_2.Name = "_chkReplaceMatchCase_2"
		Me._chkReplaceMatchCase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceMatchCase_2.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceMatchCase_2.TabIndex = 49
		Me._chkReplaceMatchCase_2.Tag = "chkReplaceMatchCase"
		Me._chkReplaceMatchCase_2.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkReplaceMatchCase_2, "Match case  (Gold Edition or Better)")
		Me._chkReplaceMatchCase_2.UseVisualStyleBackColor = False
		Me._chkReplaceMatchCase_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceMatchCase_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceMatchCase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceMatchCase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceMatchCase.SetIndex(Me._chkReplaceMatchCase_1, CType(1, Short))
		Me._chkReplaceMatchCase_1.Location = New System.Drawing.Point(328, 56)
		Me._chkReplaceMatchCase_1.Name = "_chkReplaceMatchCase_1"
		Me._chkReplaceMatchCase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceMatchCase_1.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceMatchCase_1.TabIndex = 48
		Me._chkReplaceMatchCase_1.Tag = "chkReplaceMatchCase"
		Me._chkReplaceMatchCase_1.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkReplaceMatchCase_1, "Match case  (Gold Edition or Better)")
		Me._chkReplaceMatchCase_1.UseVisualStyleBackColor = False
		Me._chkReplaceLeftMost_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceLeftMost_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceLeftMost_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceLeftMost_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceLeftMost.SetIndex(Me._chkReplaceLeftMost_0, CType(0, Short))
		Me._chkReplaceLeftMost_0.Location = New System.Drawing.Point(280, 32)
		Me._chkReplaceLeftMost_0.Name = "_chkReplaceLeftMost_0"
		Me._chkReplaceLeftMost_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceLeftMost_0.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceLeftMost_0.TabIndex = 47
		Me._chkReplaceLeftMost_0.Tag = "chkReplaceLeftMost"
		Me._chkReplaceLeftMost_0.Text = "chkReplaceLeftMost"
		Me.ToolTip1.SetToolTip(Me._chkReplaceLeftMost_0, "Left Most (Desc Only)  (Gold Edition or Better)")
		Me._chkReplaceLeftMost_0.UseVisualStyleBackColor = False
		Me._chkReplaceMatchCase_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceMatchCase_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceMatchCase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceMatchCase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceMatchCase.SetIndex(Me._chkReplaceMatchCase_0, CType(0, Short))
		Me._chkReplaceMatchCase_0.Location = New System.Drawing.Point(328, 32)
		Me._chkReplaceMatchCase_0.Name = "_chkReplaceMatchCase_0"
		Me._chkReplaceMatchCase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceMatchCase_0.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceMatchCase_0.TabIndex = 46
		Me._chkReplaceMatchCase_0.Tag = "chkReplaceMatchCase"
		Me._chkReplaceMatchCase_0.Text = "chkReplaceMatchCase"
		Me.ToolTip1.SetToolTip(Me._chkReplaceMatchCase_0, "Match case  (Gold Edition or Better)")
		Me._chkReplaceMatchCase_0.UseVisualStyleBackColor = False
		Me._txtReplaceFnd_0.AcceptsReturn = True
		Me._txtReplaceFnd_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtReplaceFnd_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtReplaceFnd_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtReplaceFnd_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReplaceFnd.SetIndex(Me._txtReplaceFnd_0, CType(0, Short))
		Me._txtReplaceFnd_0.Location = New System.Drawing.Point(8, 32)
		Me._txtReplaceFnd_0.MaxLength = 0
		Me._txtReplaceFnd_0.Name = "_txtReplaceFnd_0"
		Me._txtReplaceFnd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtReplaceFnd_0.Size = New System.Drawing.Size(113, 20)
		Me._txtReplaceFnd_0.TabIndex = 43
		Me._txtReplaceFnd_0.Tag = "txtReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtReplaceFnd_0, "(Gold Edition or Better)")
		Me._chkReplaceDesc_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceDesc_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceDesc_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceDesc_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceDesc.SetIndex(Me._chkReplaceDesc_0, CType(0, Short))
		Me._chkReplaceDesc_0.Location = New System.Drawing.Point(240, 32)
		Me._chkReplaceDesc_0.Name = "_chkReplaceDesc_0"
		Me._chkReplaceDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceDesc_0.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceDesc_0.TabIndex = 42
		Me._chkReplaceDesc_0.Tag = "chkReplaceDesc"
		Me._chkReplaceDesc_0.Text = "chkReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkReplaceDesc_0, "Replace in Desc only (Gold Edition or Better)")
		Me._chkReplaceDesc_0.UseVisualStyleBackColor = False
		Me._cboReplaceWith_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboReplaceWith_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboReplaceWith_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboReplaceWith_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboReplaceWith.SetIndex(Me._cboReplaceWith_0, CType(0, Short))
		Me._cboReplaceWith_0.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboReplaceWith_0.Location = New System.Drawing.Point(128, 32)
		Me._cboReplaceWith_0.Name = "_cboReplaceWith_0"
		Me._cboReplaceWith_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboReplaceWith_0.Size = New System.Drawing.Size(105, 22)
		Me._cboReplaceWith_0.TabIndex = 41
		Me._cboReplaceWith_0.Tag = "cboReplaceWith"
		Me._txtReplaceFnd_1.AcceptsReturn = True
		Me._txtReplaceFnd_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtReplaceFnd_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtReplaceFnd_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtReplaceFnd_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReplaceFnd.SetIndex(Me._txtReplaceFnd_1, CType(1, Short))
		Me._txtReplaceFnd_1.Location = New System.Drawing.Point(8, 56)
		Me._txtReplaceFnd_1.MaxLength = 0
		Me._txtReplaceFnd_1.Name = "_txtReplaceFnd_1"
		Me._txtReplaceFnd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtReplaceFnd_1.Size = New System.Drawing.Size(113, 20)
		Me._txtReplaceFnd_1.TabIndex = 40
		Me._txtReplaceFnd_1.Tag = "txtReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtReplaceFnd_1, "(Gold Edition or Better)")
		Me._chkReplaceDesc_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceDesc_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceDesc_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceDesc_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceDesc.SetIndex(Me._chkReplaceDesc_1, CType(1, Short))
		Me._chkReplaceDesc_1.Location = New System.Drawing.Point(240, 56)
		Me._chkReplaceDesc_1.Name = "_chkReplaceDesc_1"
		Me._chkReplaceDesc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceDesc_1.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceDesc_1.TabIndex = 39
		Me._chkReplaceDesc_1.Tag = "chkReplaceDesc"
		Me._chkReplaceDesc_1.Text = "chkReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkReplaceDesc_1, "Replace in Desc only (Gold Edition or Better)")
		Me._chkReplaceDesc_1.UseVisualStyleBackColor = False
		Me._txtReplaceFnd_2.AcceptsReturn = True
		Me._txtReplaceFnd_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtReplaceFnd_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtReplaceFnd_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtReplaceFnd_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReplaceFnd.SetIndex(Me._txtReplaceFnd_2, CType(2, Short))
		Me._txtReplaceFnd_2.Location = New System.Drawing.Point(8, 80)
		Me._txtReplaceFnd_2.MaxLength = 0
		Me._txtReplaceFnd_2.Name = "_txtReplaceFnd_2"
		Me._txtReplaceFnd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtReplaceFnd_2.Size = New System.Drawing.Size(113, 20)
		Me._txtReplaceFnd_2.TabIndex = 38
		Me._txtReplaceFnd_2.Tag = "txtReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtReplaceFnd_2, "(Gold Edition or Better)")
		Me._chkReplaceDesc_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceDesc_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceDesc_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceDesc_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceDesc.SetIndex(Me._chkReplaceDesc_2, CType(2, Short))
		Me._chkReplaceDesc_2.Location = New System.Drawing.Point(240, 80)
		Me._chkReplaceDesc_2.Name = "_chkReplaceDesc_2"
		Me._chkReplaceDesc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceDesc_2.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceDesc_2.TabIndex = 37
		Me._chkReplaceDesc_2.Tag = "chkReplaceDesc"
		Me._chkReplaceDesc_2.Text = "chkReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkReplaceDesc_2, "Replace in Desc only (Gold Edition or Better)")
		Me._chkReplaceDesc_2.UseVisualStyleBackColor = False
		Me._cboReplaceWith_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboReplaceWith_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboReplaceWith_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboReplaceWith_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboReplaceWith.SetIndex(Me._cboReplaceWith_1, CType(1, Short))
		Me._cboReplaceWith_1.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboReplaceWith_1.Location = New System.Drawing.Point(128, 56)
		Me._cboReplaceWith_1.Name = "_cboReplaceWith_1"
		Me._cboReplaceWith_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboReplaceWith_1.Size = New System.Drawing.Size(105, 22)
		Me._cboReplaceWith_1.TabIndex = 36
		Me._cboReplaceWith_1.Tag = "cboReplaceWith"
		Me._cboReplaceWith_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboReplaceWith_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboReplaceWith_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboReplaceWith_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboReplaceWith.SetIndex(Me._cboReplaceWith_2, CType(2, Short))
		Me._cboReplaceWith_2.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboReplaceWith_2.Location = New System.Drawing.Point(128, 80)
		Me._cboReplaceWith_2.Name = "_cboReplaceWith_2"
		Me._cboReplaceWith_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboReplaceWith_2.Size = New System.Drawing.Size(105, 22)
		Me._cboReplaceWith_2.TabIndex = 35
		Me._cboReplaceWith_2.Tag = "cboReplaceWith"
		Me._txtReplaceFnd_3.AcceptsReturn = True
		Me._txtReplaceFnd_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtReplaceFnd_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtReplaceFnd_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtReplaceFnd_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtReplaceFnd.SetIndex(Me._txtReplaceFnd_3, CType(3, Short))
		Me._txtReplaceFnd_3.Location = New System.Drawing.Point(8, 104)
		Me._txtReplaceFnd_3.MaxLength = 0
		Me._txtReplaceFnd_3.Name = "_txtReplaceFnd_3"
		Me._txtReplaceFnd_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtReplaceFnd_3.Size = New System.Drawing.Size(113, 20)
		Me._txtReplaceFnd_3.TabIndex = 34
		Me._txtReplaceFnd_3.Tag = "txtReplaceFnd"
		Me.ToolTip1.SetToolTip(Me._txtReplaceFnd_3, "(Gold Edition or Better)")
		Me._chkReplaceDesc_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkReplaceDesc_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkReplaceDesc_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkReplaceDesc_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkReplaceDesc.SetIndex(Me._chkReplaceDesc_3, CType(3, Short))
		Me._chkReplaceDesc_3.Location = New System.Drawing.Point(240, 104)
		Me._chkReplaceDesc_3.Name = "_chkReplaceDesc_3"
		Me._chkReplaceDesc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkReplaceDesc_3.Size = New System.Drawing.Size(17, 17)
		Me._chkReplaceDesc_3.TabIndex = 33
		Me._chkReplaceDesc_3.Tag = "chkReplaceDesc"
		Me._chkReplaceDesc_3.Text = "chkReplaceDesc"
		Me.ToolTip1.SetToolTip(Me._chkReplaceDesc_3, "Replace in Desc only (Gold Edition or Better)")
		Me._chkReplaceDesc_3.UseVisualStyleBackColor = False
		Me._cboReplaceWith_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboReplaceWith_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboReplaceWith_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboReplaceWith_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboReplaceWith.SetIndex(Me._cboReplaceWith_3, CType(3, Short))
		Me._cboReplaceWith_3.Items.AddRange(New Object(){"{TAB}", "{LF}", "{CR}", "{NL}"})
		Me._cboReplaceWith_3.Location = New System.Drawing.Point(128, 104)
		Me._cboReplaceWith_3.Name = "_cboReplaceWith_3"
		Me._cboReplaceWith_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboReplaceWith_3.Size = New System.Drawing.Size(105, 22)
		Me._cboReplaceWith_3.TabIndex = 32
		Me._cboReplaceWith_3.Tag = "cboReplaceWith"
		Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
		Me._lbl_1.Location = New System.Drawing.Point(8, 16)
		Me._lbl_1.Name = "_lbl_1"
		Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_1.Size = New System.Drawing.Size(185, 17)
		Me._lbl_1.TabIndex = 45
		Me._lbl_1.Text = "Replace                            With"
		Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
		Me._lbl_2.Location = New System.Drawing.Point(237, 13)
		Me._lbl_2.Name = "_lbl_2"
		Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_2.Size = New System.Drawing.Size(121, 17)
		Me._lbl_2.TabIndex = 44
		Me._lbl_2.Text = "On    Leftmost   Case"
		Me.ToolTip1.SetToolTip(Me._lbl_2, "Leftmost applies to desc only, Case Sensitive.")
		Me.chkPrintFormsUseDefaults.BackColor = System.Drawing.SystemColors.Control
		Me.chkPrintFormsUseDefaults.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrintFormsUseDefaults.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrintFormsUseDefaults.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrintFormsUseDefaults.Location = New System.Drawing.Point(16, 48)
		Me.chkPrintFormsUseDefaults.Name = "chkPrintFormsUseDefaults"
		Me.chkPrintFormsUseDefaults.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrintFormsUseDefaults.Size = New System.Drawing.Size(137, 17)
		Me.chkPrintFormsUseDefaults.TabIndex = 26
		Me.chkPrintFormsUseDefaults.Tag = "chkPrintFormsUseDefaults"
		Me.chkPrintFormsUseDefaults.Text = "Use Defaults and Print"
		Me.ToolTip1.SetToolTip(Me.chkPrintFormsUseDefaults, "Send Enter to accept defaults")
		Me.chkPrintFormsUseDefaults.UseVisualStyleBackColor = False
		Me.chkPrintFormsAfterImport.BackColor = System.Drawing.SystemColors.Control
		Me.chkPrintFormsAfterImport.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPrintFormsAfterImport.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPrintFormsAfterImport.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPrintFormsAfterImport.Location = New System.Drawing.Point(16, 24)
		Me.chkPrintFormsAfterImport.Name = "chkPrintFormsAfterImport"
		Me.chkPrintFormsAfterImport.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPrintFormsAfterImport.Size = New System.Drawing.Size(129, 17)
		Me.chkPrintFormsAfterImport.TabIndex = 25
		Me.chkPrintFormsAfterImport.Tag = "chkPrintFormsAfterImport"
		Me.chkPrintFormsAfterImport.Text = "Print Forms after Import"
		Me.ToolTip1.SetToolTip(Me.chkPrintFormsAfterImport, "Send Keystrokes to print the sales transactions just Imported (Silver Edition of B" & "etter)")
		Me.chkPrintFormsAfterImport.UseVisualStyleBackColor = False
		Me.chkPutDateTimeInFileName.BackColor = System.Drawing.SystemColors.Control
		Me.chkPutDateTimeInFileName.Checked = True
		Me.chkPutDateTimeInFileName.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPutDateTimeInFileName.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPutDateTimeInFileName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPutDateTimeInFileName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPutDateTimeInFileName.Location = New System.Drawing.Point(8, 392)
		Me.chkPutDateTimeInFileName.Name = "chkPutDateTimeInFileName"
		Me.chkPutDateTimeInFileName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPutDateTimeInFileName.Size = New System.Drawing.Size(241, 17)
		Me.chkPutDateTimeInFileName.TabIndex = 253
		Me.chkPutDateTimeInFileName.Tag = "chkPutDateTimeInFileName"
		Me.chkPutDateTimeInFileName.Text = "Put DateTime In FileName for downloaded files"
		Me.ToolTip1.SetToolTip(Me.chkPutDateTimeInFileName, "This will keep all downloaded files separate")
		Me.chkPutDateTimeInFileName.UseVisualStyleBackColor = False
		Me.chkRenameInputFile.BackColor = System.Drawing.SystemColors.Control
		Me.chkRenameInputFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRenameInputFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRenameInputFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRenameInputFile.Location = New System.Drawing.Point(8, 408)
		Me.chkRenameInputFile.Name = "chkRenameInputFile"
		Me.chkRenameInputFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRenameInputFile.Size = New System.Drawing.Size(241, 19)
		Me.chkRenameInputFile.TabIndex = 252
		Me.chkRenameInputFile.Tag = "chkRenameInputFile"
		Me.chkRenameInputFile.Text = "Rename FileName with Date Time after import"
		Me.ToolTip1.SetToolTip(Me.chkRenameInputFile, "This will rename any input file that you download with the date appended")
		Me.chkRenameInputFile.UseVisualStyleBackColor = False
		Me.optCustomerQuery.BackColor = System.Drawing.SystemColors.Control
		Me.optCustomerQuery.Checked = True
		Me.optCustomerQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCustomerQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCustomerQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCustomerQuery.Location = New System.Drawing.Point(16, 59)
		Me.optCustomerQuery.Name = "optCustomerQuery"
		Me.optCustomerQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCustomerQuery.Size = New System.Drawing.Size(113, 17)
		Me.optCustomerQuery.TabIndex = 169
		Me.optCustomerQuery.TabStop = True
		Me.optCustomerQuery.Tag = "optCustomerQuery"
		Me.optCustomerQuery.Text = "Customer Query"
		Me.ToolTip1.SetToolTip(Me.optCustomerQuery, "Customer Query")
		Me.optCustomerQuery.UseVisualStyleBackColor = False
		Me.optCustomerQueryEntity.BackColor = System.Drawing.SystemColors.Control
		Me.optCustomerQueryEntity.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCustomerQueryEntity.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCustomerQueryEntity.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCustomerQueryEntity.Location = New System.Drawing.Point(16, 41)
		Me.optCustomerQueryEntity.Name = "optCustomerQueryEntity"
		Me.optCustomerQueryEntity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCustomerQueryEntity.Size = New System.Drawing.Size(113, 17)
		Me.optCustomerQueryEntity.TabIndex = 168
		Me.optCustomerQueryEntity.TabStop = True
		Me.optCustomerQueryEntity.Tag = "optCustomerQueryEntity"
		Me.optCustomerQueryEntity.Text = "Entity Query"
		Me.ToolTip1.SetToolTip(Me.optCustomerQueryEntity, "Use Entiry Query to insure it is a Customer (Silver Edition or Better)")
		Me.optCustomerQueryEntity.UseVisualStyleBackColor = False
		Me.optCustomerQueryNone.BackColor = System.Drawing.SystemColors.Control
		Me.optCustomerQueryNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optCustomerQueryNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optCustomerQueryNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optCustomerQueryNone.Location = New System.Drawing.Point(16, 19)
		Me.optCustomerQueryNone.Name = "optCustomerQueryNone"
		Me.optCustomerQueryNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optCustomerQueryNone.Size = New System.Drawing.Size(65, 17)
		Me.optCustomerQueryNone.TabIndex = 167
		Me.optCustomerQueryNone.TabStop = True
		Me.optCustomerQueryNone.Tag = "optCustomerQueryNone"
		Me.optCustomerQueryNone.Text = "None"
		Me.ToolTip1.SetToolTip(Me.optCustomerQueryNone, "Don't do any queries (Faster)")
		Me.optCustomerQueryNone.UseVisualStyleBackColor = False
		Me.chkClipboardDisabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkClipboardDisabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkClipboardDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkClipboardDisabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkClipboardDisabled.Location = New System.Drawing.Point(6, 344)
	End Sub
#End Region 
End Class
