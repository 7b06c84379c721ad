Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
		Me._fraBase_9.Location = New System.Drawing.Point(12, 15)
		Me._fraBase_9.Name = "_fraBase_9"
		Me._fraBase_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_9.Size = New System.Drawing.Size(769, 377)
		Me._fraBase_9.TabIndex = 358
		Me._fraBase_9.TabStop = False
		Me._fraOrderStatus_9.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_9.Controls.Add(_Frame10_9)
		Me._fraOrderStatus_9.Controls.Add(_fraImportAs_9)
		Me._fraOrderStatus_9.Controls.Add(_Frame1_9)
		Me._fraOrderStatus_9.Controls.Add(_Frame2_9)
		Me._fraOrderStatus_9.Controls.Add(_Frame3_9)
		Me._fraOrderStatus_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_9.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_9.Name = "_fraOrderStatus_9"
		Me._fraOrderStatus_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_9.Size = New System.Drawing.Size(729, 353)
		Me._fraOrderStatus_9.TabIndex = 359
		Me._fraOrderStatus_9.TabStop = False
		Me._fraOrderStatus_9.Text = "Order Status Values"
		Me._Frame10_9.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_9.Controls.Add(_chkStatusIgnoreIfBlank_9)
		Me._Frame10_9.Controls.Add(_optUseStatus_19)
		Me._Frame10_9.Controls.Add(_optUseStatus_18)
		Me._Frame10_9.Controls.Add(_txtOrderStatusCodesAccept_9)
		Me._Frame10_9.Controls.Add(_txtOrderStatusCodesIgnore_9)
		Me._Frame10_9.Controls.Add(_txtOrderStatusCodesPending_9)
		Me._Frame10_9.Controls.Add(_Label60_9)
		Me._Frame10_9.Controls.Add(_lbl_109)
		Me._Frame10_9.Controls.Add(_lbl_108)
		Me._Frame10_9.Controls.Add(_lbl_107)
		Me._Frame10_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_9.Location = New System.Drawing.Point(384, 184)
		Me._Frame10_9.Name = "_Frame10_9"
		Me._Frame10_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_9.Size = New System.Drawing.Size(337, 145)
		Me._Frame10_9.TabIndex = 397
		Me._Frame10_9.TabStop = False
		Me._Frame10_9.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_9, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
		" Better)")
		Me._Frame10_9.Visible = False
		Me._chkStatusIgnoreIfBlank_9.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_9.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_9.Name = "_chkStatusIgnoreIfBlank_9"
		Me._chkStatusIgnoreIfBlank_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_9.Size = New System.Drawing.Size(121, 33)
		Me._chkStatusIgnoreIfBlank_9.TabIndex = 403
		Me._chkStatusIgnoreIfBlank_9.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_9.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_9.UseVisualStyleBackColor = False
		Me._optUseStatus_19.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_19.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_19.Name = "_optUseStatus_19"
		Me._optUseStatus_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_19.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_19.TabIndex = 402
		Me._optUseStatus_19.TabStop = True
		Me._optUseStatus_19.Tag = "optUseStatus"
		Me._optUseStatus_19.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_19, "Use the ORDER Code")
		Me._optUseStatus_19.UseVisualStyleBackColor = False
		Me._optUseStatus_19.Visible = False
		Me._optUseStatus_18.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_18.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_18.Name = "_optUseStatus_18"
		Me._optUseStatus_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_18.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_18.TabIndex = 401
		Me._optUseStatus_18.TabStop = True
		Me._optUseStatus_18.Tag = "optUseStatus"
		Me._optUseStatus_18.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_18, "Use the STATUS code")
		Me._optUseStatus_18.UseVisualStyleBackColor = False
		Me._optUseStatus_18.Visible = False
		Me._txtOrderStatusCodesAccept_9.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_9.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_9.MaxLength = 0
		Me._txtOrderStatusCodesAccept_9.Name = "_txtOrderStatusCodesAccept_9"
		Me._txtOrderStatusCodesAccept_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_9.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_9.TabIndex = 400
		Me._txtOrderStatusCodesAccept_9.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_9, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_9.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_9.Location = New System.Drawing.Point(40, 32)
		Me._txtOrderStatusCodesIgnore_9.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_9.Name = "_txtOrderStatusCodesIgnore_9"
		Me._txtOrderStatusCodesIgnore_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_9.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesIgnore_9.TabIndex = 399
		Me._txtOrderStatusCodesIgnore_9.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_9, "Separate each value by a comma")
		Me._txtOrderStatusCodesPending_9.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_9.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_9.MaxLength = 0
		Me._txtOrderStatusCodesPending_9.Name = "_txtOrderStatusCodesPending_9"
		Me._txtOrderStatusCodesPending_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_9.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_9.TabIndex = 398
		Me._txtOrderStatusCodesPending_9.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_9, "Separate values by commas if found in the status code will mark the transaction as" &
		" pending")
		Me._Label60_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_9.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_9.Location = New System.Drawing.Point(16, 48)
		Me._Label60_9.Name = "_Label60_9"
		Me._Label60_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_9.Size = New System.Drawing.Size(25, 25)
		Me._Label60_9.TabIndex = 407
		Me._Label60_9.Text = "OR"
		Me._lbl_109.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_109.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_109.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_109.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_109.Location = New System.Drawing.Point(56, 56)
		Me._lbl_109.Name = "_lbl_109"
		Me._lbl_109.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_109.Size = New System.Drawing.Size(81, 17)
		Me._lbl_109.TabIndex = 406
		Me._lbl_109.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_109, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
		"r.")
		Me._lbl_108.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_108.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_108.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_108.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_108.Location = New System.Drawing.Point(56, 16)
		Me._lbl_108.Name = "_lbl_108"
		Me._lbl_108.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_108.Size = New System.Drawing.Size(81, 17)
		Me._lbl_108.TabIndex = 405
		Me._lbl_108.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_108, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
		"r.")
		Me._lbl_107.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_107.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_107.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_107.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_107.Location = New System.Drawing.Point(24, 120)
		Me._lbl_107.Name = "_lbl_107"
		Me._lbl_107.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_107.Size = New System.Drawing.Size(137, 17)
		Me._lbl_107.TabIndex = 404
		Me._lbl_107.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_107, "These status will override the Pending checkbox and set the transaction Pending (i" &
		"f supported)")
		Me._fraImportAs_9.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_9.Controls.Add(_txtOrderStatusCodesAs1_9)
		Me._fraImportAs_9.Controls.Add(_cboStatusAsType1_9)
		Me._fraImportAs_9.Controls.Add(_txtOrderStatusCodesAs2_9)
		Me._fraImportAs_9.Controls.Add(_cboStatusAsType2_9)
		Me._fraImportAs_9.Controls.Add(_chksStatusDelType1_9)
		Me._fraImportAs_9.Controls.Add(_txtOrderStatusCodesAs3_9)
		Me._fraImportAs_9.Controls.Add(_cboStatusAsType3_9)
		Me._fraImportAs_9.Controls.Add(_txtOrderStatusCodesAs4_9)
		Me._fraImportAs_9.Controls.Add(_cboStatusAsType4_9)
		Me._fraImportAs_9.Controls.Add(_chksStatusDelType2_9)
		Me._fraImportAs_9.Controls.Add(_chksStatusDelType3_9)
		Me._fraImportAs_9.Controls.Add(_chksStatusDelType4_9)
		Me._fraImportAs_9.Controls.Add(_lbl_106)
		Me._fraImportAs_9.Controls.Add(_lbl_105)
		Me._fraImportAs_9.Controls.Add(_lbl_104)
		Me._fraImportAs_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_9.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_9.Name = "_fraImportAs_9"
		Me._fraImportAs_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraImportAs_9.Size = New System.Drawing.Size(377, 169)
		Me._fraImportAs_9.TabIndex = 381
		Me._fraImportAs_9.TabStop = False
		Me._fraImportAs_9.Text = "Import into QBPOS As:"
		Me.ToolTip1.SetToolTip(Me._fraImportAs_9, "Select the type of transaction the order is to generate (Gold Edition or Better)")
		Me._txtOrderStatusCodesAs1_9.AcceptsReturn = True
		Me._txtOrderStatusCodesAs1_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs1_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs1_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs1_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs1_9.Location = New System.Drawing.Point(104, 48)
		Me._txtOrderStatusCodesAs1_9.MaxLength = 0
		Me._txtOrderStatusCodesAs1_9.Name = "_txtOrderStatusCodesAs1_9"
		Me._txtOrderStatusCodesAs1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs1_9.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs1_9.TabIndex = 393
		Me._txtOrderStatusCodesAs1_9.Tag = "txtOrderStatusCodesAs1"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_9, "Separate each value by a comma")
		Me._cboStatusAsType1_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType1_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType1_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType1_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType1_9.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType1_9.Location = New System.Drawing.Point(8, 48)
		Me._cboStatusAsType1_9.Name = "_cboStatusAsType1_9"
		Me._cboStatusAsType1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType1_9.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType1_9.TabIndex = 392
		Me._cboStatusAsType1_9.Tag = "cboStatusAsType1"
		Me._txtOrderStatusCodesAs2_9.AcceptsReturn = True
		Me._txtOrderStatusCodesAs2_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs2_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs2_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs2_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs2_9.Location = New System.Drawing.Point(104, 72)
		Me._txtOrderStatusCodesAs2_9.MaxLength = 0
		Me._txtOrderStatusCodesAs2_9.Name = "_txtOrderStatusCodesAs2_9"
		Me._txtOrderStatusCodesAs2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs2_9.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs2_9.TabIndex = 391
		Me._txtOrderStatusCodesAs2_9.Tag = "txtOrderStatusCodesAs2"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_9, "Separate each value by a comma")
		Me._cboStatusAsType2_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType2_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType2_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType2_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType2_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType2_9.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType2_9.Location = New System.Drawing.Point(8, 72)
		Me._cboStatusAsType2_9.Name = "_cboStatusAsType2_9"
		Me._cboStatusAsType2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType2_9.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType2_9.TabIndex = 390
		Me._cboStatusAsType2_9.Tag = "cboStatusAsType2"
		Me._chksStatusDelType1_9.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType1_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType1_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType1_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType1_9.Location = New System.Drawing.Point(304, 48)
		Me._chksStatusDelType1_9.Name = "_chksStatusDelType1_9"
		Me._chksStatusDelType1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType1_9.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType1_9.TabIndex = 389
		Me._chksStatusDelType1_9.Tag = "chksStatusDelType1"
		Me._chksStatusDelType1_9.Text = "Check1"
		Me._chksStatusDelType1_9.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAs3_9.AcceptsReturn = True
		Me._txtOrderStatusCodesAs3_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs3_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs3_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs3_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs3_9.Location = New System.Drawing.Point(104, 96)
		Me._txtOrderStatusCodesAs3_9.MaxLength = 0
		Me._txtOrderStatusCodesAs3_9.Name = "_txtOrderStatusCodesAs3_9"
		Me._txtOrderStatusCodesAs3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs3_9.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_9.TabIndex = 388
		Me._txtOrderStatusCodesAs3_9.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_9, "Separate each value by a comma")
		Me._cboStatusAsType3_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_9.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType3_9.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_9.Name = "_cboStatusAsType3_9"
		Me._cboStatusAsType3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_9.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType3_9.TabIndex = 387
		Me._cboStatusAsType3_9.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs4_9.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_9.Location = New System.Drawing.Point(104, 120)
		Me._txtOrderStatusCodesAs4_9.MaxLength = 0
		Me._txtOrderStatusCodesAs4_9.Name = "_txtOrderStatusCodesAs4_9"
		Me._txtOrderStatusCodesAs4_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_9.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_9.TabIndex = 386
		Me._txtOrderStatusCodesAs4_9.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_9, "Separate each value by a comma")
		Me._cboStatusAsType4_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_9.Items.AddRange(New Object(){"Invoice", "Sales Receive", "Sales Order", "Estimate"})
		Me._cboStatusAsType4_9.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_9.Name = "_cboStatusAsType4_9"
		Me._cboStatusAsType4_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_9.Size = New System.Drawing.Size(89, 22)
		Me._cboStatusAsType4_9.TabIndex = 385
		Me._cboStatusAsType4_9.Tag = "cboStatusAsType4"
		Me._chksStatusDelType2_9.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_9.Location = New System.Drawing.Point(304, 72)
		Me._chksStatusDelType2_9.Name = "_chksStatusDelType2_9"
		Me._chksStatusDelType2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_9.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_9.TabIndex = 384
		Me._chksStatusDelType2_9.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_9.Text = "Check1"
		Me._chksStatusDelType2_9.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_9.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_9.Location = New System.Drawing.Point(304, 96)
		Me._chksStatusDelType3_9.Name = "_chksStatusDelType3_9"
		Me._chksStatusDelType3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_9.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_9.TabIndex = 383
		Me._chksStatusDelType3_9.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_9.Text = "Check1"
		Me._chksStatusDelType3_9.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_9.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_9.Location = New System.Drawing.Point(304, 120)
		Me._chksStatusDelType4_9.Name = "_chksStatusDelType4_9"
		Me._chksStatusDelType4_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_9.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_9.TabIndex = 382
		Me._chksStatusDelType4_9.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_9.Text = "Check1"
		Me._chksStatusDelType4_9.UseVisualStyleBackColor = False
		Me._lbl_106.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_106.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_106.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_106.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_106.Location = New System.Drawing.Point(104, 16)
		Me._lbl_106.Name = "_lbl_106"
		Me._lbl_106.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_106.Size = New System.Drawing.Size(185, 17)
		Me._lbl_106.TabIndex = 396
		Me._lbl_106.Text = "Status Codes (separated by commas)"
		Me._lbl_105.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_105.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_105.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_105.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_105.Location = New System.Drawing.Point(8, 16)
		Me._lbl_105.Name = "_lbl_105"
		Me._lbl_105.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_105.Size = New System.Drawing.Size(81, 17)
		Me._lbl_105.TabIndex = 395
		Me._lbl_105.Text = "Transtype"
		Me._lbl_104.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_104.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_104.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_104.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_104.Location = New System.Drawing.Point(296, 16)
		Me._lbl_104.Name = "_lbl_104"
		Me._lbl_104.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_104.Size = New System.Drawing.Size(41, 25)
		Me._lbl_104.TabIndex = 394
		Me._lbl_104.Text = "Delete Previous"
		Me._Frame1_9.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_9.Controls.Add(_cboCFCustOrderID_9)
		Me._Frame1_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_9.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_9.Name = "_Frame1_9"
		Me._Frame1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_9.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_9.TabIndex = 379
		Me._Frame1_9.TabStop = False
		Me._Frame1_9.Text = "OrderID Custom Field"
		Me._cboCFCustOrderID_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_9.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_9.Name = "_cboCFCustOrderID_9"
		Me._cboCFCustOrderID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_9.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_9.TabIndex = 380
		Me._cboCFCustOrderID_9.Tag = "cboCFCustOrderID"
		Me._Frame2_9.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_9.Controls.Add(_cboTemplateInvoice_9)
		Me._Frame2_9.Controls.Add(_cboTemplateSalesReceipt_9)
		Me._Frame2_9.Controls.Add(_cboTemplateSalesOrder_9)
		Me._Frame2_9.Controls.Add(_cboTemplateEstimate_9)
		Me._Frame2_9.Controls.Add(_lbl_103)
		Me._Frame2_9.Controls.Add(_lbl_102)
		Me._Frame2_9.Controls.Add(_lbl_101)
		Me._Frame2_9.Controls.Add(_lbl_100)
		Me._Frame2_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_9.Location = New System.Drawing.Point(8, 184)
		Me._Frame2_9.Name = "_Frame2_9"
		Me._Frame2_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_9.Size = New System.Drawing.Size(377, 145)
		Me._Frame2_9.TabIndex = 370
		Me._Frame2_9.TabStop = False
		Me._Frame2_9.Text = "Templates"
		Me._Frame2_9.Visible = False
		Me._cboTemplateInvoice_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_9.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_9.Name = "_cboTemplateInvoice_9"
		Me._cboTemplateInvoice_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_9.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_9.TabIndex = 374
		Me._cboTemplateInvoice_9.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_9, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesReceipt_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesReceipt_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesReceipt_9.Location = New System.Drawing.Point(88, 48)
		Me._cboTemplateSalesReceipt_9.Name = "_cboTemplateSalesReceipt_9"
		Me._cboTemplateSalesReceipt_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesReceipt_9.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesReceipt_9.TabIndex = 373
		Me._cboTemplateSalesReceipt_9.Tag = "cboTemplateSalesReceipt"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_9, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesOrder_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesOrder_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesOrder_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesOrder_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesOrder_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesOrder_9.Location = New System.Drawing.Point(88, 72)
		Me._cboTemplateSalesOrder_9.Name = "_cboTemplateSalesOrder_9"
		Me._cboTemplateSalesOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesOrder_9.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesOrder_9.TabIndex = 372
		Me._cboTemplateSalesOrder_9.Tag = "cboTemplateSalesOrder"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_9, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateEstimate_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateEstimate_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateEstimate_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateEstimate_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateEstimate_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateEstimate_9.Location = New System.Drawing.Point(88, 96)
		Me._cboTemplateEstimate_9.Name = "_cboTemplateEstimate_9"
		Me._cboTemplateEstimate_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateEstimate_9.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateEstimate_9.TabIndex = 371
		Me._cboTemplateEstimate_9.Tag = "cboTemplateEstimate"
		Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_9, "This Template will be used on the sales transactions that are created")
		Me._lbl_103.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_103.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_103.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_103.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_103.Location = New System.Drawing.Point(16, 24)
		Me._lbl_103.Name = "_lbl_103"
		Me._lbl_103.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_103.Size = New System.Drawing.Size(49, 17)
		Me._lbl_103.TabIndex = 378
		Me._lbl_103.Text = "Invoice"
		Me._lbl_102.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_102.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_102.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_102.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_102.Location = New System.Drawing.Point(16, 48)
		Me._lbl_102.Name = "_lbl_102"
		Me._lbl_102.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_102.Size = New System.Drawing.Size(49, 17)
		Me._lbl_102.TabIndex = 377
		Me._lbl_102.Text = "Sales Rpt"
		Me._lbl_101.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_101.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_101.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_101.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_101.Location = New System.Drawing.Point(16, 72)
		Me._lbl_101.Name = "_lbl_101"
		Me._lbl_101.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_101.Size = New System.Drawing.Size(49, 17)
		Me._lbl_101.TabIndex = 376
		Me._lbl_101.Text = "Sales Ord"
		Me._lbl_100.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_100.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_100.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_100.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_100.Location = New System.Drawing.Point(16, 96)
		Me._lbl_100.Name = "_lbl_100"
		Me._lbl_100.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_100.Size = New System.Drawing.Size(49, 17)
		Me._lbl_100.TabIndex = 375
		Me._lbl_100.Text = "Estimate"
		Me._Frame3_9.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_9.Controls.Add(_optStoreSpNumNone_9)
		Me._Frame3_9.Controls.Add(_optStoreSpNumRefNo_9)
		Me._Frame3_9.Controls.Add(_txtStoreSpNumRefNo_9)
		Me._Frame3_9.Controls.Add(_optStoreSpNumCF_9)
		Me._Frame3_9.Controls.Add(_cboCFCustStoreSpNum_9)
		Me._Frame3_9.Controls.Add(_chkCFCustStoreSpNumUpdCust_9)
		Me._Frame3_9.Controls.Add(_lblStoreSpNumMinDigits_9)
		Me._Frame3_9.Controls.Add(_lbl_99)
		Me._Frame3_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3_9.Location = New System.Drawing.Point(384, 80)
		Me._Frame3_9.Name = "_Frame3_9"
		Me._Frame3_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_9.Size = New System.Drawing.Size(337, 105)
		Me._Frame3_9.TabIndex = 360
		Me._Frame3_9.TabStop = False
		Me._Frame3_9.Text = "Special Reference Numbering"
		Me.ToolTip1.SetToolTip(Me._Frame3_9, "(Gold Edition or Better)")
		Me._optStoreSpNumNone_9.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumNone_9.Checked = True
		Me._optStoreSpNumNone_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumNone_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumNone_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumNone_9.Location = New System.Drawing.Point(8, 16)
		Me._optStoreSpNumNone_9.Name = "_optStoreSpNumNone_9"
		Me._optStoreSpNumNone_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumNone_9.Size = New System.Drawing.Size(89, 17)
		Me._optStoreSpNumNone_9.TabIndex = 367
		Me._optStoreSpNumNone_9.TabStop = True
		Me._optStoreSpNumNone_9.Tag = "optStoreSpNumNone"
		Me._optStoreSpNumNone_9.Text = "None"
		Me._optStoreSpNumNone_9.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_9.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumRefNo_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumRefNo_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumRefNo_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumRefNo_9.Location = New System.Drawing.Point(8, 32)
		Me._optStoreSpNumRefNo_9.Name = "_optStoreSpNumRefNo_9"
		Me._optStoreSpNumRefNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumRefNo_9.Size = New System.Drawing.Size(97, 25)
		Me._optStoreSpNumRefNo_9.TabIndex = 366
		Me._optStoreSpNumRefNo_9.TabStop = True
		Me._optStoreSpNumRefNo_9.Tag = "optStoreSpNumRefNo"
		Me._optStoreSpNumRefNo_9.Text = "Use Reference numbers below"
		Me._optStoreSpNumRefNo_9.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_9.Visible = False
		Me._txtStoreSpNumRefNo_9.AcceptsReturn = True
		Me._txtStoreSpNumRefNo_9.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreSpNumRefNo_9.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreSpNumRefNo_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreSpNumRefNo_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreSpNumRefNo_9.Location = New System.Drawing.Point(128, 32)
		Me._txtStoreSpNumRefNo_9.MaxLength = 0
		Me._txtStoreSpNumRefNo_9.Name = "_txtStoreSpNumRefNo_9"
		Me._txtStoreSpNumRefNo_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreSpNumRefNo_9.Size = New System.Drawing.Size(89, 20)
		Me._txtStoreSpNumRefNo_9.TabIndex = 365
		Me._txtStoreSpNumRefNo_9.Tag = "txtStoreSpNumRefNo"
		Me._txtStoreSpNumRefNo_9.Visible = False
		Me._optStoreSpNumCF_9.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumCF_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumCF_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumCF_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumCF_9.Location = New System.Drawing.Point(8, 56)
		Me._optStoreSpNumCF_9.Name = "_optStoreSpNumCF_9"
		Me._optStoreSpNumCF_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumCF_9.Size = New System.Drawing.Size(161, 17)
		Me._optStoreSpNumCF_9.TabIndex = 364
		Me._optStoreSpNumCF_9.TabStop = True
		Me._optStoreSpNumCF_9.Tag = "optStoreSpNumCF"
		Me._optStoreSpNumCF_9.Text = "Use Custom Field below "
		Me._optStoreSpNumCF_9.UseVisualStyleBackColor = False
		Me._cboCFCustStoreSpNum_9.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustStoreSpNum_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustStoreSpNum_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustStoreSpNum_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustStoreSpNum_9.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustStoreSpNum_9.Location = New System.Drawing.Point(8, 72)
		Me._cboCFCustStoreSpNum_9.Name = "_cboCFCustStoreSpNum_9"
		Me._cboCFCustStoreSpNum_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustStoreSpNum_9.Size = New System.Drawing.Size(169, 22)
		Me._cboCFCustStoreSpNum_9.TabIndex = 363
		Me._cboCFCustStoreSpNum_9.Tag = "cboCFCustStoreSpNum"
		Me._chkCFCustStoreSpNumUpdCust_9.BackColor = System.Drawing.SystemColors.Control
		Me._chkCFCustStoreSpNumUpdCust_9.Checked = True
		Me._chkCFCustStoreSpNumUpdCust_9.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkCFCustStoreSpNumUpdCust_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCFCustStoreSpNumUpdCust_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCFCustStoreSpNumUpdCust_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCFCustStoreSpNumUpdCust_9.Location = New System.Drawing.Point(184, 72)
		Me._chkCFCustStoreSpNumUpdCust_9.Name = "_chkCFCustStoreSpNumUpdCust_9"
		Me._chkCFCustStoreSpNumUpdCust_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCFCustStoreSpNumUpdCust_9.Size = New System.Drawing.Size(145, 35)
		Me._chkCFCustStoreSpNumUpdCust_9.TabIndex = 361
		Me._chkCFCustStoreSpNumUpdCust_9.Tag = "chkCFCustStoreSpNumUpdCust"
		Me._chkCFCustStoreSpNumUpdCust_9.Text = "Update Customer for Every Trans"
		Me._chkCFCustStoreSpNumUpdCust_9.UseVisualStyleBackColor = False
		Me._lblStoreSpNumMinDigits_9.BackColor = System.Drawing.SystemColors.Control
		Me._lblStoreSpNumMinDigits_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblStoreSpNumMinDigits_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblStoreSpNumMinDigits_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblStoreSpNumMinDigits_9.Location = New System.Drawing.Point(256, 40)
		Me._lblStoreSpNumMinDigits_9.Name = "_lblStoreSpNumMinDigits_9"
		Me._lblStoreSpNumMinDigits_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblStoreSpNumMinDigits_9.Size = New System.Drawing.Size(31, 17)
		Me._lblStoreSpNumMinDigits_9.TabIndex = 369
		Me._lblStoreSpNumMinDigits_9.Tag = "lblStoreSpNumMinDigits"
		Me._lblStoreSpNumMinDigits_9.Text = "5"
		Me._lblStoreSpNumMinDigits_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_99.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_99.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_99.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_99.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_99.Location = New System.Drawing.Point(264, 16)
		Me._lbl_99.Name = "_lbl_99"
		Me._lbl_99.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_99.Size = New System.Drawing.Size(57, 17)
		Me._lbl_99.TabIndex = 368
		Me._lbl_99.Text = "Min Digits"
		Me._SSTab1_TabPage10.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage10.Controls.Add(_fraBase_10)
		Me._SSTab1_TabPage10.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage10.Name = "_SSTab1_TabPage10"
		Me._SSTab1_TabPage10.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage10.TabIndex = 10
		Me._SSTab1_TabPage10.Text = "Tab 10"
		Me._SSTab1_TabPage10.UseVisualStyleBackColor = True
		Me._fraBase_10.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_10.Controls.Add(_fraOrderStatus_10)
		Me._fraBase_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_10.Location = New System.Drawing.Point(3, 13)
		Me._fraBase_10.Name = "_fraBase_10"
		Me._fraBase_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_10.Size = New System.Drawing.Size(769, 377)
		Me._fraBase_10.TabIndex = 408
		Me._fraBase_10.TabStop = False
		Me._fraOrderStatus_10.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_10.Controls.Add(_Frame10_10)
		Me._fraOrderStatus_10.Controls.Add(_fraImportAs_10)
		Me._fraOrderStatus_10.Controls.Add(_Frame1_10)
		Me._fraOrderStatus_10.Controls.Add(_Frame2_10)
		Me._fraOrderStatus_10.Controls.Add(_Frame3_10)
		Me._fraOrderStatus_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_10.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_10.Name = "_fraOrderStatus_10"
		Me._fraOrderStatus_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_10.Size = New System.Drawing.Size(729, 353)
		Me._fraOrderStatus_10.TabIndex = 409
		Me._fraOrderStatus_10.TabStop = False
		Me._fraOrderStatus_10.Text = "Order Status Values"
		Me._Frame10_10.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_10.Controls.Add(_chkStatusIgnoreIfBlank_10)
		Me._Frame10_10.Controls.Add(_optUseStatus_21)
		Me._Frame10_10.Controls.Add(_optUseStatus_20)
		Me._Frame10_10.Controls.Add(_txtOrderStatusCodesAccept_10)
		Me._Frame10_10.Controls.Add(_txtOrderStatusCodesIgnore_10)
		Me._Frame10_10.Controls.Add(_txtOrderStatusCodesPending_10)
		Me._Frame10_10.Controls.Add(_Label60_10)
		Me._Frame10_10.Controls.Add(_lbl_120)
		Me._Frame10_10.Controls.Add(_lbl_119)
		Me._Frame10_10.Controls.Add(_lbl_118)
		Me._Frame10_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_10.Location = New System.Drawing.Point(384, 184)
		Me._Frame10_10.Name = "_Frame10_10"
		Me._Frame10_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_10.Size = New System.Drawing.Size(337, 145)
		Me._Frame10_10.TabIndex = 447
		Me._Frame10_10.TabStop = False
		Me._Frame10_10.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_10, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" &
		" Better)")
		Me._Frame10_10.Visible = False
		Me._chkStatusIgnoreIfBlank_10.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_10.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_10.Name = "_chkStatusIgnoreIfBlank_10"
		Me._chkStatusIgnoreIfBlank_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_10.Size = New System.Drawing.Size(121, 33)
		Me._chkStatusIgnoreIfBlank_10.TabIndex = 453
		Me._chkStatusIgnoreIfBlank_10.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_10.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_10.UseVisualStyleBackColor = False
		Me._optUseStatus_21.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_21.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_21.Name = "_optUseStatus_21"
		Me._optUseStatus_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_21.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_21.TabIndex = 452
		Me._optUseStatus_21.TabStop = True
		Me._optUseStatus_21.Tag = "optUseStatus"
		Me._optUseStatus_21.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_21, "Use the ORDER Code")
		Me._optUseStatus_21.UseVisualStyleBackColor = False
		Me._optUseStatus_21.Visible = False
		Me._optUseStatus_20.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_20.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_20.Name = "_optUseStatus_20"
		Me._optUseStatus_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_20.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_20.TabIndex = 451
		Me._optUseStatus_20.TabStop = True
		Me._optUseStatus_20.Tag = "optUseStatus"
		Me._optUseStatus_20.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_20, "Use the STATUS code")
		Me._optUseStatus_20.UseVisualStyleBackColor = False
		Me._optUseStatus_20.Visible = False
		Me._txtOrderStatusCodesAccept_10.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_10.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_10.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_10.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_10.MaxLength = 0
		Me._txtOrderStatusCodesAccept_10.Name = "_txtOrderStatusCodesAccept_10"
		Me._txtOrderStatusCodesAccept_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_10.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_10.TabIndex = 450
		Me._txtOrderStatusCodesAccept_10.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_10, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_10.AcceptsReturn = True
	End Sub
#End Region 
End Class
