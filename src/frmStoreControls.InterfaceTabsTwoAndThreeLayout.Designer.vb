Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me._Frame10_1.Controls.Add(_lbl_13)
        Me._Frame10_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Frame10_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_1.Location = New System.Drawing.Point(368, 264)
        Me._Frame10_1.Name = "_Frame10_1"
        Me._Frame10_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_1.Size = New System.Drawing.Size(337, 153)
        Me._Frame10_1.TabIndex = 697
        Me._Frame10_1.TabStop = false
        Me._Frame10_1.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_1, "These status codes will be used to ignore or accepts the orders. (Gold Edition or"& _ 
                " Better)")
        Me._Frame10_1.Visible = false
        Me._chkStatusIgnoreIfBlank_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chkStatusIgnoreIfBlank_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_1.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_1.Name = "_chkStatusIgnoreIfBlank_1"
        Me._chkStatusIgnoreIfBlank_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_1.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_1.TabIndex = 703
        Me._chkStatusIgnoreIfBlank_1.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_1.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_1.UseVisualStyleBackColor = false
        Me._optUseStatus_3.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_3.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optUseStatus_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_3.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_3.Name = "_optUseStatus_3"
        Me._optUseStatus_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_3.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_3.TabIndex = 702
        Me._optUseStatus_3.TabStop = true
        Me._optUseStatus_3.Tag = "optUseStatus"
        Me._optUseStatus_3.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_3, "Use the ORDER Code")
        Me._optUseStatus_3.UseVisualStyleBackColor = false
        Me._optUseStatus_3.Visible = false
        Me._optUseStatus_2.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optUseStatus_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_2.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_2.Name = "_optUseStatus_2"
        Me._optUseStatus_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_2.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_2.TabIndex = 701
        Me._optUseStatus_2.TabStop = true
        Me._optUseStatus_2.Tag = "optUseStatus"
        Me._optUseStatus_2.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_2, "Use the STATUS code")
        Me._optUseStatus_2.UseVisualStyleBackColor = false
        Me._optUseStatus_2.Visible = false
        Me._txtOrderStatusCodesAccept_1.AcceptsReturn = true
        Me._txtOrderStatusCodesAccept_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAccept_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_1.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_1.MaxLength = 0
        Me._txtOrderStatusCodesAccept_1.Name = "_txtOrderStatusCodesAccept_1"
        Me._txtOrderStatusCodesAccept_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_1.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_1.TabIndex = 700
        Me._txtOrderStatusCodesAccept_1.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_1, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_1.AcceptsReturn = true
        Me._txtOrderStatusCodesIgnore_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesIgnore_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_1.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_1.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_1.Name = "_txtOrderStatusCodesIgnore_1"
        Me._txtOrderStatusCodesIgnore_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_1.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_1.TabIndex = 699
        Me._txtOrderStatusCodesIgnore_1.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_1, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_1.AcceptsReturn = true
        Me._txtOrderStatusCodesPending_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesPending_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_1.Location = New System.Drawing.Point(176, 120)
        Me._txtOrderStatusCodesPending_1.MaxLength = 0
        Me._txtOrderStatusCodesPending_1.Name = "_txtOrderStatusCodesPending_1"
        Me._txtOrderStatusCodesPending_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_1.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesPending_1.TabIndex = 698
        Me._txtOrderStatusCodesPending_1.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_1, "Separate values by commas if found in the status code will mark the transaction a"& _ 
                "s pending")
        Me._Label60_1.BackColor = System.Drawing.SystemColors.Control
        Me._Label60_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label60_1.Font = New System.Drawing.Font("Arial",12!,System.Drawing.FontStyle.Bold,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Label60_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label60_1.Location = New System.Drawing.Point(0, 48)
        Me._Label60_1.Name = "_Label60_1"
        Me._Label60_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label60_1.Size = New System.Drawing.Size(41, 25)
        Me._Label60_1.TabIndex = 707
        Me._Label60_1.Text = "OR"
        Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_15.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_15.Location = New System.Drawing.Point(56, 56)
        Me._lbl_15.Name = "_lbl_15"
        Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_15.Size = New System.Drawing.Size(81, 17)
        Me._lbl_15.TabIndex = 706
        Me._lbl_15.Text = "Accept Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_15, "This is the status code in the order (i.e. for canceled) that is part of the orde"& _ 
                "r.")
        Me._lbl_14.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_14.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_14.Location = New System.Drawing.Point(56, 16)
        Me._lbl_14.Name = "_lbl_14"
        Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_14.Size = New System.Drawing.Size(81, 17)
        Me._lbl_14.TabIndex = 705
        Me._lbl_14.Text = "Ignore Codes"
        Me.ToolTip1.SetToolTip(Me._lbl_14, "This is the status code in the order (i.e. for canceled) that is part of the orde"& _ 
                "r.")
        Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_13.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_13.Location = New System.Drawing.Point(24, 120)
        Me._lbl_13.Name = "_lbl_13"
        Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_13.Size = New System.Drawing.Size(137, 17)
        Me._lbl_13.TabIndex = 704
        Me._lbl_13.Text = "Status Values for Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_13, "These status will override the Pending checkbox and set the transaction Pending (i"& _ 
                "f supported)")
        Me._fraImportAs_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraImportAs_1.Controls.Add(_txtOrderStatusCodesAs1_1)
        Me._fraImportAs_1.Controls.Add(_cboStatusAsType1_1)
        Me._fraImportAs_1.Controls.Add(_txtOrderStatusCodesAs2_1)
        Me._fraImportAs_1.Controls.Add(_cboStatusAsType2_1)
        Me._fraImportAs_1.Controls.Add(_chksStatusDelType1_1)
        Me._fraImportAs_1.Controls.Add(_txtOrderStatusCodesAs3_1)
        Me._fraImportAs_1.Controls.Add(_cboStatusAsType3_1)
        Me._fraImportAs_1.Controls.Add(_txtOrderStatusCodesAs4_1)
        Me._fraImportAs_1.Controls.Add(_cboStatusAsType4_1)
        Me._fraImportAs_1.Controls.Add(_chksStatusDelType2_1)
        Me._fraImportAs_1.Controls.Add(_chksStatusDelType3_1)
        Me._fraImportAs_1.Controls.Add(_chksStatusDelType4_1)
        Me._fraImportAs_1.Controls.Add(_lbl_12)
        Me._fraImportAs_1.Controls.Add(_lbl_11)
        Me._fraImportAs_1.Controls.Add(_lbl_10)
        Me._fraImportAs_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._fraImportAs_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraImportAs_1.Location = New System.Drawing.Point(8, 16)
        Me._fraImportAs_1.Name = "_fraImportAs_1"
        Me._fraImportAs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraImportAs_1.Size = New System.Drawing.Size(377, 177)
        Me._fraImportAs_1.TabIndex = 681
        Me._fraImportAs_1.TabStop = false
        Me._fraImportAs_1.Text = "Import into QBPOS As"
        Me.ToolTip1.SetToolTip(Me._fraImportAs_1, "Select the type of transaction the order is to generate (Gold Edition or Better)"& _ 
                "")
        Me._txtOrderStatusCodesAs1_1.AcceptsReturn = true
        Me._txtOrderStatusCodesAs1_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs1_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAs1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs1_1.Location = New System.Drawing.Point(154, 48)
        Me._txtOrderStatusCodesAs1_1.MaxLength = 0
        Me._txtOrderStatusCodesAs1_1.Name = "_txtOrderStatusCodesAs1_1"
        Me._txtOrderStatusCodesAs1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs1_1.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs1_1.TabIndex = 693
        Me._txtOrderStatusCodesAs1_1.Tag = "txtOrderStatusCodesAs1"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_1, "Separate each value by a comma")
        Me._cboStatusAsType1_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType1_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType1_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboStatusAsType1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType1_1.Items.AddRange(New Object() {"Sales Receipt", "Sales Order", "Deposit", "Payment"})
        Me._cboStatusAsType1_1.Location = New System.Drawing.Point(8, 48)
        Me._cboStatusAsType1_1.Name = "_cboStatusAsType1_1"
        Me._cboStatusAsType1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType1_1.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType1_1.TabIndex = 692
        Me._cboStatusAsType1_1.Tag = "cboStatusAsType1"
        Me._txtOrderStatusCodesAs2_1.AcceptsReturn = true
        Me._txtOrderStatusCodesAs2_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs2_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs2_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAs2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs2_1.Location = New System.Drawing.Point(154, 72)
        Me._txtOrderStatusCodesAs2_1.MaxLength = 0
        Me._txtOrderStatusCodesAs2_1.Name = "_txtOrderStatusCodesAs2_1"
        Me._txtOrderStatusCodesAs2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs2_1.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs2_1.TabIndex = 691
        Me._txtOrderStatusCodesAs2_1.Tag = "txtOrderStatusCodesAs2"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_1, "Separate each value by a comma")
        Me._cboStatusAsType2_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType2_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType2_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboStatusAsType2_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType2_1.Items.AddRange(New Object() {"Sales Receive", "Sales Order", "Deposit", "Payment"})
        Me._cboStatusAsType2_1.Location = New System.Drawing.Point(8, 72)
        Me._cboStatusAsType2_1.Name = "_cboStatusAsType2_1"
        Me._cboStatusAsType2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType2_1.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType2_1.TabIndex = 690
        Me._cboStatusAsType2_1.Tag = "cboStatusAsType2"
        Me._chksStatusDelType1_1.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType1_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType1_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chksStatusDelType1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType1_1.Location = New System.Drawing.Point(353, 48)
        Me._chksStatusDelType1_1.Name = "_chksStatusDelType1_1"
        Me._chksStatusDelType1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType1_1.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType1_1.TabIndex = 689
        Me._chksStatusDelType1_1.Tag = "chksStatusDelType1"
        Me._chksStatusDelType1_1.Text = "Check1"
        Me._chksStatusDelType1_1.UseVisualStyleBackColor = false
        Me._txtOrderStatusCodesAs3_1.AcceptsReturn = true
        Me._txtOrderStatusCodesAs3_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs3_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs3_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAs3_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs3_1.Location = New System.Drawing.Point(154, 96)
        Me._txtOrderStatusCodesAs3_1.MaxLength = 0
        Me._txtOrderStatusCodesAs3_1.Name = "_txtOrderStatusCodesAs3_1"
        Me._txtOrderStatusCodesAs3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs3_1.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs3_1.TabIndex = 688
        Me._txtOrderStatusCodesAs3_1.Tag = "txtOrderStatusCodesAs3"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_1, "Separate each value by a comma")
        Me._cboStatusAsType3_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType3_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType3_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboStatusAsType3_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType3_1.Items.AddRange(New Object() {"Sales Receive", "Sales Order", "Deposit", "Payment"})
        Me._cboStatusAsType3_1.Location = New System.Drawing.Point(8, 96)
        Me._cboStatusAsType3_1.Name = "_cboStatusAsType3_1"
        Me._cboStatusAsType3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType3_1.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType3_1.TabIndex = 687
        Me._cboStatusAsType3_1.Tag = "cboStatusAsType3"
        Me._txtOrderStatusCodesAs4_1.AcceptsReturn = true
        Me._txtOrderStatusCodesAs4_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAs4_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAs4_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAs4_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAs4_1.Location = New System.Drawing.Point(154, 120)
        Me._txtOrderStatusCodesAs4_1.MaxLength = 0
        Me._txtOrderStatusCodesAs4_1.Name = "_txtOrderStatusCodesAs4_1"
        Me._txtOrderStatusCodesAs4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAs4_1.Size = New System.Drawing.Size(193, 20)
        Me._txtOrderStatusCodesAs4_1.TabIndex = 686
        Me._txtOrderStatusCodesAs4_1.Tag = "txtOrderStatusCodesAs4"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_1, "Separate each value by a comma")
        Me._cboStatusAsType4_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboStatusAsType4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboStatusAsType4_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboStatusAsType4_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboStatusAsType4_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboStatusAsType4_1.Items.AddRange(New Object() {"Sales Receive", "Sales Order", "Deposit", "Payment"})
        Me._cboStatusAsType4_1.Location = New System.Drawing.Point(8, 120)
        Me._cboStatusAsType4_1.Name = "_cboStatusAsType4_1"
        Me._cboStatusAsType4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboStatusAsType4_1.Size = New System.Drawing.Size(140, 22)
        Me._cboStatusAsType4_1.TabIndex = 685
        Me._cboStatusAsType4_1.Tag = "cboStatusAsType4"
        Me._chksStatusDelType2_1.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType2_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType2_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chksStatusDelType2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType2_1.Location = New System.Drawing.Point(353, 72)
        Me._chksStatusDelType2_1.Name = "_chksStatusDelType2_1"
        Me._chksStatusDelType2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType2_1.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType2_1.TabIndex = 684
        Me._chksStatusDelType2_1.Tag = "chksStatusDelType2"
        Me._chksStatusDelType2_1.Text = "Check1"
        Me._chksStatusDelType2_1.UseVisualStyleBackColor = false
        Me._chksStatusDelType3_1.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType3_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType3_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chksStatusDelType3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType3_1.Location = New System.Drawing.Point(353, 96)
        Me._chksStatusDelType3_1.Name = "_chksStatusDelType3_1"
        Me._chksStatusDelType3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType3_1.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType3_1.TabIndex = 683
        Me._chksStatusDelType3_1.Tag = "chksStatusDelType3"
        Me._chksStatusDelType3_1.Text = "Check1"
        Me._chksStatusDelType3_1.UseVisualStyleBackColor = false
        Me._chksStatusDelType4_1.BackColor = System.Drawing.SystemColors.Control
        Me._chksStatusDelType4_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chksStatusDelType4_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chksStatusDelType4_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chksStatusDelType4_1.Location = New System.Drawing.Point(353, 120)
        Me._chksStatusDelType4_1.Name = "_chksStatusDelType4_1"
        Me._chksStatusDelType4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chksStatusDelType4_1.Size = New System.Drawing.Size(17, 17)
        Me._chksStatusDelType4_1.TabIndex = 682
        Me._chksStatusDelType4_1.Tag = "chksStatusDelType4"
        Me._chksStatusDelType4_1.Text = "Check1"
        Me._chksStatusDelType4_1.UseVisualStyleBackColor = false
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_12.Location = New System.Drawing.Point(143, 16)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(193, 17)
        Me._lbl_12.TabIndex = 696
        Me._lbl_12.Text = "Status Codes (separated by commas)"
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_11.Location = New System.Drawing.Point(8, 16)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(81, 17)
        Me._lbl_11.TabIndex = 695
        Me._lbl_11.Text = "Transtype"
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_10.Location = New System.Drawing.Point(337, 16)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(41, 25)
        Me._lbl_10.TabIndex = 694
        Me._lbl_10.Text = "Delete Previous"
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(_cboCFCustOrderID_1)
        Me._Frame1_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(384, 16)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(337, 65)
        Me._Frame1_1.TabIndex = 679
        Me._Frame1_1.TabStop = false
        Me._Frame1_1.Text = "OrderID Custom Field"
        Me._Frame1_1.Visible = false
        Me._cboCFCustOrderID_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustOrderID_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustOrderID_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustOrderID_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboCFCustOrderID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustOrderID_1.Location = New System.Drawing.Point(8, 24)
        Me._cboCFCustOrderID_1.Name = "_cboCFCustOrderID_1"
        Me._cboCFCustOrderID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustOrderID_1.Size = New System.Drawing.Size(153, 22)
        Me._cboCFCustOrderID_1.TabIndex = 680
        Me._cboCFCustOrderID_1.Tag = "cboCFCustOrderID"
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(_cboTemplateInvoice_1)
        Me._Frame2_1.Controls.Add(_cboTemplateSalesReceipt_1)
        Me._Frame2_1.Controls.Add(_cboTemplateSalesOrder_1)
        Me._Frame2_1.Controls.Add(_cboTemplateEstimate_1)
        Me._Frame2_1.Controls.Add(_lbl_9)
        Me._Frame2_1.Controls.Add(_lbl_7)
        Me._Frame2_1.Controls.Add(_lbl_6)
        Me._Frame2_1.Controls.Add(_lbl_4)
        Me._Frame2_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_1.Location = New System.Drawing.Point(-8, 264)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(377, 153)
        Me._Frame2_1.TabIndex = 670
        Me._Frame2_1.TabStop = false
        Me._Frame2_1.Text = "Templates"
        Me._Frame2_1.Visible = false
        Me._cboTemplateInvoice_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateInvoice_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateInvoice_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateInvoice_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboTemplateInvoice_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateInvoice_1.Location = New System.Drawing.Point(88, 24)
        Me._cboTemplateInvoice_1.Name = "_cboTemplateInvoice_1"
        Me._cboTemplateInvoice_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateInvoice_1.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateInvoice_1.TabIndex = 674
        Me._cboTemplateInvoice_1.Tag = "cboTemplateInvoice"
        Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_1, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesReceipt_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesReceipt_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesReceipt_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesReceipt_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboTemplateSalesReceipt_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesReceipt_1.Location = New System.Drawing.Point(88, 48)
        Me._cboTemplateSalesReceipt_1.Name = "_cboTemplateSalesReceipt_1"
        Me._cboTemplateSalesReceipt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesReceipt_1.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesReceipt_1.TabIndex = 673
        Me._cboTemplateSalesReceipt_1.Tag = "cboTemplateSalesReceipt"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_1, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateSalesOrder_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateSalesOrder_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateSalesOrder_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateSalesOrder_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboTemplateSalesOrder_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateSalesOrder_1.Location = New System.Drawing.Point(88, 72)
        Me._cboTemplateSalesOrder_1.Name = "_cboTemplateSalesOrder_1"
        Me._cboTemplateSalesOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateSalesOrder_1.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateSalesOrder_1.TabIndex = 672
        Me._cboTemplateSalesOrder_1.Tag = "cboTemplateSalesOrder"
        Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_1, "This Template will be used on the sales transactions that are created")
        Me._cboTemplateEstimate_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboTemplateEstimate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboTemplateEstimate_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboTemplateEstimate_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboTemplateEstimate_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_1.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_1.Name = "_cboTemplateEstimate_1"
        Me._cboTemplateEstimate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_1.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_1.TabIndex = 671
        Me._cboTemplateEstimate_1.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_1, "This Template will be used on the sales transactions that are created")
        Me._lbl_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_9.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_9.Location = New System.Drawing.Point(16, 24)
        Me._lbl_9.Name = "_lbl_9"
        Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_9.Size = New System.Drawing.Size(49, 17)
        Me._lbl_9.TabIndex = 678
        Me._lbl_9.Text = "Invoice"
        Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_7.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_7.Location = New System.Drawing.Point(16, 48)
        Me._lbl_7.Name = "_lbl_7"
        Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_7.Size = New System.Drawing.Size(49, 17)
        Me._lbl_7.TabIndex = 677
        Me._lbl_7.Text = "Sales Rpt"
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_6.Location = New System.Drawing.Point(16, 72)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(49, 17)
        Me._lbl_6.TabIndex = 676
        Me._lbl_6.Text = "Sales Ord"
        Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_4.Location = New System.Drawing.Point(16, 96)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(49, 17)
        Me._lbl_4.TabIndex = 675
        Me._lbl_4.Text = "Estimate"
        Me._Frame3_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_1.Controls.Add(_optStoreSpNumNone_1)
        Me._Frame3_1.Controls.Add(_optStoreSpNumRefNo_1)
        Me._Frame3_1.Controls.Add(_txtStoreSpNumRefNo_1)
        Me._Frame3_1.Controls.Add(_optStoreSpNumCF_1)
        Me._Frame3_1.Controls.Add(_cboCFCustStoreSpNum_1)
        Me._Frame3_1.Controls.Add(_chkCFCustStoreSpNumUpdCust_1)
        Me._Frame3_1.Controls.Add(_lblStoreSpNumMinDigits_1)
        Me._Frame3_1.Controls.Add(_lbl_3)
        Me._Frame3_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Frame3_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_1.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_1.Name = "_Frame3_1"
        Me._Frame3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_1.Size = New System.Drawing.Size(337, 113)
        Me._Frame3_1.TabIndex = 660
        Me._Frame3_1.TabStop = false
        Me._Frame3_1.Text = "Special Reference Numbering"
        Me.ToolTip1.SetToolTip(Me._Frame3_1, "(Gold Edition or Better)")
        Me._Frame3_1.Visible = false
        Me._optStoreSpNumNone_1.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_1.Checked = true
        Me._optStoreSpNumNone_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optStoreSpNumNone_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_1.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_1.Name = "_optStoreSpNumNone_1"
        Me._optStoreSpNumNone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_1.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_1.TabIndex = 667
        Me._optStoreSpNumNone_1.TabStop = true
        Me._optStoreSpNumNone_1.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_1.Text = "None"
        Me._optStoreSpNumNone_1.UseVisualStyleBackColor = false
        Me._optStoreSpNumRefNo_1.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optStoreSpNumRefNo_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_1.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_1.Name = "_optStoreSpNumRefNo_1"
        Me._optStoreSpNumRefNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_1.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_1.TabIndex = 666
        Me._optStoreSpNumRefNo_1.TabStop = true
        Me._optStoreSpNumRefNo_1.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_1.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_1.UseVisualStyleBackColor = false
        Me._optStoreSpNumRefNo_1.Visible = false
        Me._txtStoreSpNumRefNo_1.AcceptsReturn = true
        Me._txtStoreSpNumRefNo_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtStoreSpNumRefNo_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_1.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_1.MaxLength = 0
        Me._txtStoreSpNumRefNo_1.Name = "_txtStoreSpNumRefNo_1"
        Me._txtStoreSpNumRefNo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_1.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_1.TabIndex = 665
        Me._txtStoreSpNumRefNo_1.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_1.Visible = false
        Me._optStoreSpNumCF_1.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optStoreSpNumCF_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_1.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_1.Name = "_optStoreSpNumCF_1"
        Me._optStoreSpNumCF_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_1.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_1.TabIndex = 664
        Me._optStoreSpNumCF_1.TabStop = true
        Me._optStoreSpNumCF_1.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_1.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_1.UseVisualStyleBackColor = false
        Me._cboCFCustStoreSpNum_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._cboCFCustStoreSpNum_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_1.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_1.Name = "_cboCFCustStoreSpNum_1"
        Me._cboCFCustStoreSpNum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_1.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_1.TabIndex = 663
        Me._cboCFCustStoreSpNum_1.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_1.Checked = true
        Me._chkCFCustStoreSpNumUpdCust_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chkCFCustStoreSpNumUpdCust_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_1.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_1.Name = "_chkCFCustStoreSpNumUpdCust_1"
        Me._chkCFCustStoreSpNumUpdCust_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_1.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_1.TabIndex = 661
        Me._chkCFCustStoreSpNumUpdCust_1.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_1.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_1.UseVisualStyleBackColor = false
        Me._lblStoreSpNumMinDigits_1.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_1.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lblStoreSpNumMinDigits_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_1.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_1.Name = "_lblStoreSpNumMinDigits_1"
        Me._lblStoreSpNumMinDigits_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_1.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_1.TabIndex = 669
        Me._lblStoreSpNumMinDigits_1.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_1.Text = "5"
        Me._lblStoreSpNumMinDigits_1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_3.Location = New System.Drawing.Point(264, 16)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(57, 17)
        Me._lbl_3.TabIndex = 668
        Me._lbl_3.Text = "Min Digits"
        Me._SSTab1_TabPage2.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPage2.Controls.Add(_fraBase_2)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(809, 455)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Interface  3"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = true
        Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_2.Controls.Add(_fraOrderStatus_2)
        Me._fraBase_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_2.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_2.Name = "_fraBase_2"
        Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_2.Size = New System.Drawing.Size(803, 449)
        Me._fraBase_2.TabIndex = 708
        Me._fraBase_2.TabStop = false
        Me._fraOrderStatus_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_2.Controls.Add(_chkDynaTrnsCMifNegMakePos_2)
        Me._fraOrderStatus_2.Controls.Add(_Frame10_2)
        Me._fraOrderStatus_2.Controls.Add(_fraImportAs_2)
        Me._fraOrderStatus_2.Controls.Add(_Frame1_2)
        Me._fraOrderStatus_2.Controls.Add(_Frame2_2)
        Me._fraOrderStatus_2.Controls.Add(_Frame3_2)
        Me._fraOrderStatus_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._fraOrderStatus_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_2.Location = New System.Drawing.Point(8, 16)
        Me._fraOrderStatus_2.Name = "_fraOrderStatus_2"
        Me._fraOrderStatus_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_2.Size = New System.Drawing.Size(795, 436)
        Me._fraOrderStatus_2.TabIndex = 709
        Me._fraOrderStatus_2.TabStop = false
        Me._fraOrderStatus_2.Text = "Order Status Values"
        Me._chkDynaTrnsCMifNegMakePos_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkDynaTrnsCMifNegMakePos_2.Checked = true
        Me._chkDynaTrnsCMifNegMakePos_2.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDynaTrnsCMifNegMakePos_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDynaTrnsCMifNegMakePos_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chkDynaTrnsCMifNegMakePos_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDynaTrnsCMifNegMakePos_2.Location = New System.Drawing.Point(16, 207)
        Me._chkDynaTrnsCMifNegMakePos_2.Name = "_chkDynaTrnsCMifNegMakePos_2"
        Me._chkDynaTrnsCMifNegMakePos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDynaTrnsCMifNegMakePos_2.Size = New System.Drawing.Size(185, 33)
        Me._chkDynaTrnsCMifNegMakePos_2.TabIndex = 748
        Me._chkDynaTrnsCMifNegMakePos_2.Tag = "chkDynaTrnsCMifNegMakePos"
        Me._chkDynaTrnsCMifNegMakePos_2.Text = "Make Qty and Amounts Positive for Credit Memos"
        Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_2, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
        Me._chkDynaTrnsCMifNegMakePos_2.UseVisualStyleBackColor = false
        Me._Frame10_2.BackColor = System.Drawing.SystemColors.Control
        Me._Frame10_2.Controls.Add(_chkStatusIgnoreIfBlank_2)
        Me._Frame10_2.Controls.Add(_optUseStatus_5)
        Me._Frame10_2.Controls.Add(_optUseStatus_4)
        Me._Frame10_2.Controls.Add(_txtOrderStatusCodesAccept_2)
        Me._Frame10_2.Controls.Add(_txtOrderStatusCodesIgnore_2)
        Me._Frame10_2.Controls.Add(_txtOrderStatusCodesPending_2)
        Me._Frame10_2.Controls.Add(_Label60_2)
        Me._Frame10_2.Controls.Add(_lbl_31)
        Me._Frame10_2.Controls.Add(_lbl_30)
        Me._Frame10_2.Controls.Add(_lbl_28)
        Me._Frame10_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._Frame10_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame10_2.Location = New System.Drawing.Point(384, 274)
        Me._Frame10_2.Name = "_Frame10_2"
        Me._Frame10_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame10_2.Size = New System.Drawing.Size(337, 153)
        Me._Frame10_2.TabIndex = 747
        Me._Frame10_2.TabStop = false
        Me._Frame10_2.Text = "Status code Ignore/Accept"
        Me.ToolTip1.SetToolTip(Me._Frame10_2, "These status codes will be used to ignore or accepts the orders. (Gold Edition or"& _ 
                " Better)")
        Me._Frame10_2.Visible = false
        Me._chkStatusIgnoreIfBlank_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._chkStatusIgnoreIfBlank_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_2.Location = New System.Drawing.Point(200, 48)
        Me._chkStatusIgnoreIfBlank_2.Name = "_chkStatusIgnoreIfBlank_2"
        Me._chkStatusIgnoreIfBlank_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_2.Size = New System.Drawing.Size(121, 33)
        Me._chkStatusIgnoreIfBlank_2.TabIndex = 753
        Me._chkStatusIgnoreIfBlank_2.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_2.Text = "Ignore Transaction if code is blank "
        Me._chkStatusIgnoreIfBlank_2.UseVisualStyleBackColor = false
        Me._optUseStatus_5.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_5.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optUseStatus_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_5.Location = New System.Drawing.Point(200, 32)
        Me._optUseStatus_5.Name = "_optUseStatus_5"
        Me._optUseStatus_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_5.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_5.TabIndex = 752
        Me._optUseStatus_5.TabStop = true
        Me._optUseStatus_5.Tag = "optUseStatus"
        Me._optUseStatus_5.Text = "Approval code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_5, "Use the ORDER Code")
        Me._optUseStatus_5.UseVisualStyleBackColor = false
        Me._optUseStatus_5.Visible = false
        Me._optUseStatus_4.BackColor = System.Drawing.SystemColors.Control
        Me._optUseStatus_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optUseStatus_4.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._optUseStatus_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optUseStatus_4.Location = New System.Drawing.Point(200, 16)
        Me._optUseStatus_4.Name = "_optUseStatus_4"
        Me._optUseStatus_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optUseStatus_4.Size = New System.Drawing.Size(105, 16)
        Me._optUseStatus_4.TabIndex = 751
        Me._optUseStatus_4.TabStop = true
        Me._optUseStatus_4.Tag = "optUseStatus"
        Me._optUseStatus_4.Text = "Status Code"
        Me.ToolTip1.SetToolTip(Me._optUseStatus_4, "Use the STATUS code")
        Me._optUseStatus_4.UseVisualStyleBackColor = false
        Me._optUseStatus_4.Visible = false
        Me._txtOrderStatusCodesAccept_2.AcceptsReturn = true
        Me._txtOrderStatusCodesAccept_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesAccept_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_2.Location = New System.Drawing.Point(40, 72)
        Me._txtOrderStatusCodesAccept_2.MaxLength = 0
        Me._txtOrderStatusCodesAccept_2.Name = "_txtOrderStatusCodesAccept_2"
        Me._txtOrderStatusCodesAccept_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_2.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesAccept_2.TabIndex = 750
        Me._txtOrderStatusCodesAccept_2.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_2, "Separate each value by a comma")
        Me._txtOrderStatusCodesIgnore_2.AcceptsReturn = true
        Me._txtOrderStatusCodesIgnore_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_2.Font = New System.Drawing.Font("Arial",8!,System.Drawing.FontStyle.Regular,System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me._txtOrderStatusCodesIgnore_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_2.Location = New System.Drawing.Point(40, 32)
        Me._txtOrderStatusCodesIgnore_2.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_2.Name = "_txtOrderStatusCodesIgnore_2"
        Me._txtOrderStatusCodesIgnore_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_2.Size = New System.Drawing.Size(129, 20)
        Me._txtOrderStatusCodesIgnore_2.TabIndex = 749
        Me._txtOrderStatusCodesIgnore_2.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_2, "Separate each value by a comma")
        Me._txtOrderStatusCodesPending_2.AcceptsReturn = true
    End Sub

End Class
