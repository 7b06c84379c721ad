Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart4()
		Me._txtOrderStatusCodesPending_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_2.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_2.MaxLength = 0
		Me._txtOrderStatusCodesPending_2.Name = "_txtOrderStatusCodesPending_2"
		Me._txtOrderStatusCodesPending_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_2.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_2.TabIndex = 748
		Me._txtOrderStatusCodesPending_2.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_2, "Separate values by commas if found in the status code will mark the transaction a" & "s pending")
		Me._Label60_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_2.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_2.Location = New System.Drawing.Point(8, 48)
		Me._Label60_2.Name = "_Label60_2"
		Me._Label60_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_2.Size = New System.Drawing.Size(33, 25)
		Me._Label60_2.TabIndex = 757
		Me._Label60_2.Text = "OR"
		Me._lbl_31.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_31.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_31.Location = New System.Drawing.Point(56, 56)
		Me._lbl_31.Name = "_lbl_31"
		Me._lbl_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_31.Size = New System.Drawing.Size(81, 17)
		Me._lbl_31.TabIndex = 756
		Me._lbl_31.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_31, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
		Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_30.Location = New System.Drawing.Point(56, 16)
		Me._lbl_30.Name = "_lbl_30"
		Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_30.Size = New System.Drawing.Size(81, 17)
		Me._lbl_30.TabIndex = 755
		Me._lbl_30.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_30, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
		Me._lbl_28.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_28.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_28.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_28.Location = New System.Drawing.Point(24, 120)
		Me._lbl_28.Name = "_lbl_28"
		Me._lbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_28.Size = New System.Drawing.Size(137, 17)
		Me._lbl_28.TabIndex = 754
		Me._lbl_28.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_28, "These status will override the Pending checkbox and set the transaction Pending " & "(if supported)")
		Me._fraImportAs_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_2.Controls.Add(Me._txtOrderStatusCodesAs1_2)
		Me._fraImportAs_2.Controls.Add(Me._cboStatusAsType1_2)
		Me._fraImportAs_2.Controls.Add(Me._txtOrderStatusCodesAs2_2)
		Me._fraImportAs_2.Controls.Add(Me._cboStatusAsType2_2)
		Me._fraImportAs_2.Controls.Add(Me._chksStatusDelType1_2)
		Me._fraImportAs_2.Controls.Add(Me._txtOrderStatusCodesAs3_2)
		Me._fraImportAs_2.Controls.Add(Me._cboStatusAsType3_2)
		Me._fraImportAs_2.Controls.Add(Me._txtOrderStatusCodesAs4_2)
		Me._fraImportAs_2.Controls.Add(Me._cboStatusAsType4_2)
		Me._fraImportAs_2.Controls.Add(Me._chksStatusDelType2_2)
		Me._fraImportAs_2.Controls.Add(Me._chksStatusDelType3_2)
		Me._fraImportAs_2.Controls.Add(Me._chksStatusDelType4_2)
		Me._fraImportAs_2.Controls.Add(Me._lbl_27)
		Me._fraImportAs_2.Controls.Add(Me._lbl_26)
		Me._fraImportAs_2.Controls.Add(Me._lbl_25)
		Me._fraImportAs_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_2.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_2.Name = "_fraImportAs_2"
		Me._fraImportAs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraImportAs_2.Size = New System.Drawing.Size(377, 177)
		Me._fraImportAs_2.TabIndex = 731
		Me._fraImportAs_2.TabStop = False
		Me._fraImportAs_2.Text = "Import into QBPOS As"
		Me.ToolTip1.SetToolTip(Me._fraImportAs_2, "Select the type of transaction the order is to generate (Gold Edition or Better)" & "")
		Me._txtOrderStatusCodesAs1_2.AcceptsReturn = True
		Me._txtOrderStatusCodesAs1_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs1_2.Location = New System.Drawing.Point(154, 48)
		Me._txtOrderStatusCodesAs1_2.MaxLength = 0
		Me._txtOrderStatusCodesAs1_2.Name = "_txtOrderStatusCodesAs1_2"
		Me._txtOrderStatusCodesAs1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs1_2.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs1_2.TabIndex = 743
		Me._txtOrderStatusCodesAs1_2.Tag = "txtOrderStatusCodesAs1"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs1_2, "Separate each value by a comma")
		Me._cboStatusAsType1_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType1_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType1_2.Items.AddRange(New Object(){"Sales Receive", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType1_2.Location = New System.Drawing.Point(8, 48)
		Me._cboStatusAsType1_2.Name = "_cboStatusAsType1_2"
		Me._cboStatusAsType1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType1_2.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType1_2.TabIndex = 742
		Me._cboStatusAsType1_2.Tag = "cboStatusAsType1"
		Me._txtOrderStatusCodesAs2_2.AcceptsReturn = True
		Me._txtOrderStatusCodesAs2_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs2_2.Location = New System.Drawing.Point(154, 72)
		Me._txtOrderStatusCodesAs2_2.MaxLength = 0
		Me._txtOrderStatusCodesAs2_2.Name = "_txtOrderStatusCodesAs2_2"
		Me._txtOrderStatusCodesAs2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs2_2.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs2_2.TabIndex = 741
		Me._txtOrderStatusCodesAs2_2.Tag = "txtOrderStatusCodesAs2"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs2_2, "Separate each value by a comma")
		Me._cboStatusAsType2_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType2_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType2_2.Items.AddRange(New Object(){"Sales Receive", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType2_2.Location = New System.Drawing.Point(8, 72)
		Me._cboStatusAsType2_2.Name = "_cboStatusAsType2_2"
		Me._cboStatusAsType2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType2_2.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType2_2.TabIndex = 740
		Me._cboStatusAsType2_2.Tag = "cboStatusAsType2"
		Me._chksStatusDelType1_2.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType1_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType1_2.Location = New System.Drawing.Point(353, 48)
		Me._chksStatusDelType1_2.Name = "_chksStatusDelType1_2"
		Me._chksStatusDelType1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType1_2.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType1_2.TabIndex = 739
		Me._chksStatusDelType1_2.Tag = "chksStatusDelType1"
		Me._chksStatusDelType1_2.Text = "Check1"
		Me._chksStatusDelType1_2.UseVisualStyleBackColor = False
		Me._txtOrderStatusCodesAs3_2.AcceptsReturn = True
		Me._txtOrderStatusCodesAs3_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs3_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs3_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs3_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs3_2.Location = New System.Drawing.Point(154, 96)
		Me._txtOrderStatusCodesAs3_2.MaxLength = 0
		Me._txtOrderStatusCodesAs3_2.Name = "_txtOrderStatusCodesAs3_2"
		Me._txtOrderStatusCodesAs3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs3_2.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs3_2.TabIndex = 738
		Me._txtOrderStatusCodesAs3_2.Tag = "txtOrderStatusCodesAs3"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs3_2, "Separate each value by a comma")
		Me._cboStatusAsType3_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType3_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType3_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType3_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType3_2.Items.AddRange(New Object(){"Sales Receive", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType3_2.Location = New System.Drawing.Point(8, 96)
		Me._cboStatusAsType3_2.Name = "_cboStatusAsType3_2"
		Me._cboStatusAsType3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType3_2.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType3_2.TabIndex = 737
		Me._cboStatusAsType3_2.Tag = "cboStatusAsType3"
		Me._txtOrderStatusCodesAs4_2.AcceptsReturn = True
		Me._txtOrderStatusCodesAs4_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAs4_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAs4_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAs4_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAs4_2.Location = New System.Drawing.Point(154, 120)
		Me._txtOrderStatusCodesAs4_2.MaxLength = 0
		Me._txtOrderStatusCodesAs4_2.Name = "_txtOrderStatusCodesAs4_2"
		Me._txtOrderStatusCodesAs4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAs4_2.Size = New System.Drawing.Size(193, 20)
		Me._txtOrderStatusCodesAs4_2.TabIndex = 736
		Me._txtOrderStatusCodesAs4_2.Tag = "txtOrderStatusCodesAs4"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAs4_2, "Separate each value by a comma")
		Me._cboStatusAsType4_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboStatusAsType4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboStatusAsType4_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboStatusAsType4_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboStatusAsType4_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboStatusAsType4_2.Items.AddRange(New Object(){"Sales Receive", "Sales Order", "Deposit", "Payment"})
		Me._cboStatusAsType4_2.Location = New System.Drawing.Point(8, 120)
		Me._cboStatusAsType4_2.Name = "_cboStatusAsType4_2"
		Me._cboStatusAsType4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboStatusAsType4_2.Size = New System.Drawing.Size(140, 22)
		Me._cboStatusAsType4_2.TabIndex = 735
		Me._cboStatusAsType4_2.Tag = "cboStatusAsType4"
		Me._chksStatusDelType2_2.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType2_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType2_2.Location = New System.Drawing.Point(353, 72)
		Me._chksStatusDelType2_2.Name = "_chksStatusDelType2_2"
		Me._chksStatusDelType2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType2_2.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType2_2.TabIndex = 734
		Me._chksStatusDelType2_2.Tag = "chksStatusDelType2"
		Me._chksStatusDelType2_2.Text = "Check1"
		Me._chksStatusDelType2_2.UseVisualStyleBackColor = False
		Me._chksStatusDelType3_2.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType3_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType3_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType3_2.Location = New System.Drawing.Point(353, 96)
		Me._chksStatusDelType3_2.Name = "_chksStatusDelType3_2"
		Me._chksStatusDelType3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType3_2.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType3_2.TabIndex = 733
		Me._chksStatusDelType3_2.Tag = "chksStatusDelType3"
		Me._chksStatusDelType3_2.Text = "Check1"
		Me._chksStatusDelType3_2.UseVisualStyleBackColor = False
		Me._chksStatusDelType4_2.BackColor = System.Drawing.SystemColors.Control
		Me._chksStatusDelType4_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chksStatusDelType4_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chksStatusDelType4_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chksStatusDelType4_2.Location = New System.Drawing.Point(353, 120)
		Me._chksStatusDelType4_2.Name = "_chksStatusDelType4_2"
		Me._chksStatusDelType4_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chksStatusDelType4_2.Size = New System.Drawing.Size(17, 17)
		Me._chksStatusDelType4_2.TabIndex = 732
		Me._chksStatusDelType4_2.Tag = "chksStatusDelType4"
		Me._chksStatusDelType4_2.Text = "Check1"
		Me._chksStatusDelType4_2.UseVisualStyleBackColor = False
		Me._lbl_27.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_27.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_27.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_27.Location = New System.Drawing.Point(154, 19)
		Me._lbl_27.Name = "_lbl_27"
		Me._lbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_27.Size = New System.Drawing.Size(193, 17)
		Me._lbl_27.TabIndex = 746
		Me._lbl_27.Text = "Status Codes (separated by commas)"
		Me._lbl_26.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_26.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_26.Location = New System.Drawing.Point(8, 16)
		Me._lbl_26.Name = "_lbl_26"
		Me._lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_26.Size = New System.Drawing.Size(81, 17)
		Me._lbl_26.TabIndex = 745
		Me._lbl_26.Text = "Transtype"
		Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_25.Location = New System.Drawing.Point(336, 16)
		Me._lbl_25.Name = "_lbl_25"
		Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_25.Size = New System.Drawing.Size(41, 25)
		Me._lbl_25.TabIndex = 744
		Me._lbl_25.Text = "Delete Previous"
		Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_2.Controls.Add(Me._cboCFCustOrderID_2)
		Me._Frame1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_2.Location = New System.Drawing.Point(384, 16)
		Me._Frame1_2.Name = "_Frame1_2"
		Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_2.Size = New System.Drawing.Size(337, 65)
		Me._Frame1_2.TabIndex = 729
		Me._Frame1_2.TabStop = False
		Me._Frame1_2.Text = "OrderID Custom Field"
		Me._Frame1_2.Visible = False
		Me._cboCFCustOrderID_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustOrderID_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustOrderID_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustOrderID_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustOrderID_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustOrderID_2.Location = New System.Drawing.Point(8, 24)
		Me._cboCFCustOrderID_2.Name = "_cboCFCustOrderID_2"
		Me._cboCFCustOrderID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustOrderID_2.Size = New System.Drawing.Size(153, 22)
		Me._cboCFCustOrderID_2.TabIndex = 730
		Me._cboCFCustOrderID_2.Tag = "cboCFCustOrderID"
		Me._Frame2_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_2.Controls.Add(Me._cboTemplateInvoice_2)
		Me._Frame2_2.Controls.Add(Me._cboTemplateSalesReceipt_2)
		Me._Frame2_2.Controls.Add(Me._cboTemplateSalesOrder_2)
		Me._Frame2_2.Controls.Add(Me._cboTemplateEstimate_2)
		Me._Frame2_2.Controls.Add(Me._lbl_24)
		Me._Frame2_2.Controls.Add(Me._lbl_23)
		Me._Frame2_2.Controls.Add(Me._lbl_22)
		Me._Frame2_2.Controls.Add(Me._lbl_21)
		Me._Frame2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_2.Location = New System.Drawing.Point(8, 274)
		Me._Frame2_2.Name = "_Frame2_2"
		Me._Frame2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_2.Size = New System.Drawing.Size(377, 153)
		Me._Frame2_2.TabIndex = 720
		Me._Frame2_2.TabStop = False
		Me._Frame2_2.Text = "Templates"
		Me._Frame2_2.Visible = False
		Me._cboTemplateInvoice_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateInvoice_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateInvoice_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateInvoice_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateInvoice_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateInvoice_2.Location = New System.Drawing.Point(88, 24)
		Me._cboTemplateInvoice_2.Name = "_cboTemplateInvoice_2"
		Me._cboTemplateInvoice_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateInvoice_2.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateInvoice_2.TabIndex = 724
		Me._cboTemplateInvoice_2.Tag = "cboTemplateInvoice"
		Me.ToolTip1.SetToolTip(Me._cboTemplateInvoice_2, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesReceipt_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesReceipt_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesReceipt_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesReceipt_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesReceipt_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesReceipt_2.Location = New System.Drawing.Point(88, 48)
		Me._cboTemplateSalesReceipt_2.Name = "_cboTemplateSalesReceipt_2"
		Me._cboTemplateSalesReceipt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesReceipt_2.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesReceipt_2.TabIndex = 723
		Me._cboTemplateSalesReceipt_2.Tag = "cboTemplateSalesReceipt"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesReceipt_2, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateSalesOrder_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateSalesOrder_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateSalesOrder_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateSalesOrder_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateSalesOrder_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateSalesOrder_2.Location = New System.Drawing.Point(88, 72)
		Me._cboTemplateSalesOrder_2.Name = "_cboTemplateSalesOrder_2"
		Me._cboTemplateSalesOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateSalesOrder_2.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateSalesOrder_2.TabIndex = 722
		Me._cboTemplateSalesOrder_2.Tag = "cboTemplateSalesOrder"
		Me.ToolTip1.SetToolTip(Me._cboTemplateSalesOrder_2, "This Template will be used on the sales transactions that are created")
		Me._cboTemplateEstimate_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplateEstimate_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplateEstimate_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplateEstimate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplateEstimate_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboTemplateEstimate_2.Location = New System.Drawing.Point(88, 96)
		Me._cboTemplateEstimate_2.Name = "_cboTemplateEstimate_2"
		Me._cboTemplateEstimate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplateEstimate_2.Size = New System.Drawing.Size(265, 22)
		Me._cboTemplateEstimate_2.TabIndex = 721
		Me._cboTemplateEstimate_2.Tag = "cboTemplateEstimate"
		Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_2, "This Template will be used on the sales transactions that are created")
		Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_24.Location = New System.Drawing.Point(16, 24)
		Me._lbl_24.Name = "_lbl_24"
		Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_24.Size = New System.Drawing.Size(49, 17)
		Me._lbl_24.TabIndex = 728
		Me._lbl_24.Text = "Invoice"
		Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_23.Location = New System.Drawing.Point(16, 48)
		Me._lbl_23.Name = "_lbl_23"
		Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_23.Size = New System.Drawing.Size(49, 17)
		Me._lbl_23.TabIndex = 727
		Me._lbl_23.Text = "Sales Rpt"
		Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_22.Location = New System.Drawing.Point(16, 72)
		Me._lbl_22.Name = "_lbl_22"
		Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_22.Size = New System.Drawing.Size(49, 17)
		Me._lbl_22.TabIndex = 726
		Me._lbl_22.Text = "Sales Ord"
		Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_21.Location = New System.Drawing.Point(16, 96)
		Me._lbl_21.Name = "_lbl_21"
		Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_21.Size = New System.Drawing.Size(49, 17)
		Me._lbl_21.TabIndex = 725
		Me._lbl_21.Text = "Estimate"
		Me._Frame3_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_2.Controls.Add(Me._optStoreSpNumNone_2)
		Me._Frame3_2.Controls.Add(Me._optStoreSpNumRefNo_2)
		Me._Frame3_2.Controls.Add(Me._txtStoreSpNumRefNo_2)
		Me._Frame3_2.Controls.Add(Me._optStoreSpNumCF_2)
		Me._Frame3_2.Controls.Add(Me._cboCFCustStoreSpNum_2)
		Me._Frame3_2.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_2)
		Me._Frame3_2.Controls.Add(Me._lblStoreSpNumMinDigits_2)
		Me._Frame3_2.Controls.Add(Me._lbl_16)
		Me._Frame3_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame3_2.Location = New System.Drawing.Point(384, 80)
		Me._Frame3_2.Name = "_Frame3_2"
		Me._Frame3_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_2.Size = New System.Drawing.Size(337, 113)
		Me._Frame3_2.TabIndex = 710
		Me._Frame3_2.TabStop = False
		Me._Frame3_2.Text = "Special Reference Numbering"
		Me.ToolTip1.SetToolTip(Me._Frame3_2, "(Gold Edition or Better)")
		Me._Frame3_2.Visible = False
		Me._optStoreSpNumNone_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumNone_2.Checked = True
		Me._optStoreSpNumNone_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumNone_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumNone_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumNone_2.Location = New System.Drawing.Point(8, 16)
		Me._optStoreSpNumNone_2.Name = "_optStoreSpNumNone_2"
		Me._optStoreSpNumNone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumNone_2.Size = New System.Drawing.Size(89, 17)
		Me._optStoreSpNumNone_2.TabIndex = 717
		Me._optStoreSpNumNone_2.TabStop = True
		Me._optStoreSpNumNone_2.Tag = "optStoreSpNumNone"
		Me._optStoreSpNumNone_2.Text = "None"
		Me._optStoreSpNumNone_2.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumRefNo_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumRefNo_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumRefNo_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumRefNo_2.Location = New System.Drawing.Point(8, 32)
		Me._optStoreSpNumRefNo_2.Name = "_optStoreSpNumRefNo_2"
		Me._optStoreSpNumRefNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumRefNo_2.Size = New System.Drawing.Size(97, 25)
		Me._optStoreSpNumRefNo_2.TabIndex = 716
		Me._optStoreSpNumRefNo_2.TabStop = True
		Me._optStoreSpNumRefNo_2.Tag = "optStoreSpNumRefNo"
		Me._optStoreSpNumRefNo_2.Text = "Use Reference numbers below"
		Me._optStoreSpNumRefNo_2.UseVisualStyleBackColor = False
		Me._optStoreSpNumRefNo_2.Visible = False
		Me._txtStoreSpNumRefNo_2.AcceptsReturn = True
		Me._txtStoreSpNumRefNo_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtStoreSpNumRefNo_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtStoreSpNumRefNo_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtStoreSpNumRefNo_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtStoreSpNumRefNo_2.Location = New System.Drawing.Point(128, 32)
		Me._txtStoreSpNumRefNo_2.MaxLength = 0
		Me._txtStoreSpNumRefNo_2.Name = "_txtStoreSpNumRefNo_2"
		Me._txtStoreSpNumRefNo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtStoreSpNumRefNo_2.Size = New System.Drawing.Size(89, 20)
		Me._txtStoreSpNumRefNo_2.TabIndex = 715
		Me._txtStoreSpNumRefNo_2.Tag = "txtStoreSpNumRefNo"
		Me._txtStoreSpNumRefNo_2.Visible = False
		Me._optStoreSpNumCF_2.BackColor = System.Drawing.SystemColors.Control
		Me._optStoreSpNumCF_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optStoreSpNumCF_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optStoreSpNumCF_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optStoreSpNumCF_2.Location = New System.Drawing.Point(8, 56)
		Me._optStoreSpNumCF_2.Name = "_optStoreSpNumCF_2"
		Me._optStoreSpNumCF_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optStoreSpNumCF_2.Size = New System.Drawing.Size(161, 17)
		Me._optStoreSpNumCF_2.TabIndex = 714
		Me._optStoreSpNumCF_2.TabStop = True
		Me._optStoreSpNumCF_2.Tag = "optStoreSpNumCF"
		Me._optStoreSpNumCF_2.Text = "Use Custom Field below "
		Me._optStoreSpNumCF_2.UseVisualStyleBackColor = False
		Me._cboCFCustStoreSpNum_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFCustStoreSpNum_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFCustStoreSpNum_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFCustStoreSpNum_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFCustStoreSpNum_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._cboCFCustStoreSpNum_2.Location = New System.Drawing.Point(8, 72)
		Me._cboCFCustStoreSpNum_2.Name = "_cboCFCustStoreSpNum_2"
		Me._cboCFCustStoreSpNum_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFCustStoreSpNum_2.Size = New System.Drawing.Size(169, 22)
		Me._cboCFCustStoreSpNum_2.TabIndex = 713
		Me._cboCFCustStoreSpNum_2.Tag = "cboCFCustStoreSpNum"
		Me._chkCFCustStoreSpNumUpdCust_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkCFCustStoreSpNumUpdCust_2.Checked = True
		Me._chkCFCustStoreSpNumUpdCust_2.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkCFCustStoreSpNumUpdCust_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkCFCustStoreSpNumUpdCust_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkCFCustStoreSpNumUpdCust_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkCFCustStoreSpNumUpdCust_2.Location = New System.Drawing.Point(184, 72)
		Me._chkCFCustStoreSpNumUpdCust_2.Name = "_chkCFCustStoreSpNumUpdCust_2"
		Me._chkCFCustStoreSpNumUpdCust_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkCFCustStoreSpNumUpdCust_2.Size = New System.Drawing.Size(145, 35)
		Me._chkCFCustStoreSpNumUpdCust_2.TabIndex = 711
		Me._chkCFCustStoreSpNumUpdCust_2.Tag = "chkCFCustStoreSpNumUpdCust"
		Me._chkCFCustStoreSpNumUpdCust_2.Text = "Update Customer for Every Trans"
		Me._chkCFCustStoreSpNumUpdCust_2.UseVisualStyleBackColor = False
		Me._lblStoreSpNumMinDigits_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblStoreSpNumMinDigits_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblStoreSpNumMinDigits_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblStoreSpNumMinDigits_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblStoreSpNumMinDigits_2.Location = New System.Drawing.Point(256, 40)
		Me._lblStoreSpNumMinDigits_2.Name = "_lblStoreSpNumMinDigits_2"
		Me._lblStoreSpNumMinDigits_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblStoreSpNumMinDigits_2.Size = New System.Drawing.Size(31, 17)
		Me._lblStoreSpNumMinDigits_2.TabIndex = 719
		Me._lblStoreSpNumMinDigits_2.Tag = "lblStoreSpNumMinDigits"
		Me._lblStoreSpNumMinDigits_2.Text = "5"
		Me._lblStoreSpNumMinDigits_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_16.Location = New System.Drawing.Point(264, 16)
		Me._lbl_16.Name = "_lbl_16"
		Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_16.Size = New System.Drawing.Size(57, 17)
		Me._lbl_16.TabIndex = 718
		Me._lbl_16.Text = "Min Digits"
		Me._SSTab1_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._SSTab1_TabPage3.Controls.Add(Me._fraBase_3)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(809, 455)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "Interface  4"
		Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
		Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_3.Controls.Add(Me._fraOrderStatus_3)
		Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_3.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_3.Name = "_fraBase_3"
		Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_3.Size = New System.Drawing.Size(803, 449)
		Me._fraBase_3.TabIndex = 58
		Me._fraBase_3.TabStop = False
		Me._fraOrderStatus_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderStatus_3.Controls.Add(Me._chkDynaTrnsCMifNegMakePos_3)
		Me._fraOrderStatus_3.Controls.Add(Me._Frame10_3)
		Me._fraOrderStatus_3.Controls.Add(Me._fraImportAs_3)
		Me._fraOrderStatus_3.Controls.Add(Me._Frame1_3)
		Me._fraOrderStatus_3.Controls.Add(Me._Frame2_3)
		Me._fraOrderStatus_3.Controls.Add(Me._Frame3_3)
		Me._fraOrderStatus_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderStatus_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderStatus_3.Location = New System.Drawing.Point(8, 16)
		Me._fraOrderStatus_3.Name = "_fraOrderStatus_3"
		Me._fraOrderStatus_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderStatus_3.Size = New System.Drawing.Size(789, 427)
		Me._fraOrderStatus_3.TabIndex = 59
		Me._fraOrderStatus_3.TabStop = False
		Me._fraOrderStatus_3.Text = "Order Status Values"
		Me._chkDynaTrnsCMifNegMakePos_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkDynaTrnsCMifNegMakePos_3.Checked = True
		Me._chkDynaTrnsCMifNegMakePos_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDynaTrnsCMifNegMakePos_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDynaTrnsCMifNegMakePos_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDynaTrnsCMifNegMakePos_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDynaTrnsCMifNegMakePos_3.Location = New System.Drawing.Point(16, 207)
		Me._chkDynaTrnsCMifNegMakePos_3.Name = "_chkDynaTrnsCMifNegMakePos_3"
		Me._chkDynaTrnsCMifNegMakePos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDynaTrnsCMifNegMakePos_3.Size = New System.Drawing.Size(185, 33)
		Me._chkDynaTrnsCMifNegMakePos_3.TabIndex = 240
		Me._chkDynaTrnsCMifNegMakePos_3.Tag = "chkDynaTrnsCMifNegMakePos"
		Me._chkDynaTrnsCMifNegMakePos_3.Text = "Make Qty and Amounts Positive for Credit Memos"
		Me.ToolTip1.SetToolTip(Me._chkDynaTrnsCMifNegMakePos_3, "Change Negative Quantities, Prices and Amounts to possitive for Credit Memo")
		Me._chkDynaTrnsCMifNegMakePos_3.UseVisualStyleBackColor = False
		Me._Frame10_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame10_3.Controls.Add(Me._chkStatusIgnoreIfBlank_3)
		Me._Frame10_3.Controls.Add(Me._optUseStatus_7)
		Me._Frame10_3.Controls.Add(Me._optUseStatus_6)
		Me._Frame10_3.Controls.Add(Me._txtOrderStatusCodesAccept_3)
		Me._Frame10_3.Controls.Add(Me._txtOrderStatusCodesIgnore_3)
		Me._Frame10_3.Controls.Add(Me._txtOrderStatusCodesPending_3)
		Me._Frame10_3.Controls.Add(Me._Label60_3)
		Me._Frame10_3.Controls.Add(Me._lbl_42)
		Me._Frame10_3.Controls.Add(Me._lbl_41)
		Me._Frame10_3.Controls.Add(Me._lbl_40)
		Me._Frame10_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame10_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame10_3.Location = New System.Drawing.Point(368, 282)
		Me._Frame10_3.Name = "_Frame10_3"
		Me._Frame10_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame10_3.Size = New System.Drawing.Size(337, 145)
		Me._Frame10_3.TabIndex = 97
		Me._Frame10_3.TabStop = False
		Me._Frame10_3.Text = "Status code Ignore/Accept"
		Me.ToolTip1.SetToolTip(Me._Frame10_3, "These status codes will be used to ignore or accepts the orders. (Gold Edition or" & " Better)")
		Me._Frame10_3.Visible = False
		Me._chkStatusIgnoreIfBlank_3.AutoSize = True
		Me._chkStatusIgnoreIfBlank_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkStatusIgnoreIfBlank_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStatusIgnoreIfBlank_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStatusIgnoreIfBlank_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStatusIgnoreIfBlank_3.Location = New System.Drawing.Point(200, 48)
		Me._chkStatusIgnoreIfBlank_3.Name = "_chkStatusIgnoreIfBlank_3"
		Me._chkStatusIgnoreIfBlank_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStatusIgnoreIfBlank_3.Size = New System.Drawing.Size(194, 18)
		Me._chkStatusIgnoreIfBlank_3.TabIndex = 103
		Me._chkStatusIgnoreIfBlank_3.Tag = "chkStatusIgnoreIfBlank"
		Me._chkStatusIgnoreIfBlank_3.Text = "Ignore Transaction if code is blank "
		Me._chkStatusIgnoreIfBlank_3.UseVisualStyleBackColor = False
		Me._optUseStatus_7.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_7.Location = New System.Drawing.Point(200, 32)
		Me._optUseStatus_7.Name = "_optUseStatus_7"
		Me._optUseStatus_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_7.Size = New System.Drawing.Size(105, 16)
		Me._optUseStatus_7.TabIndex = 102
		Me._optUseStatus_7.TabStop = True
		Me._optUseStatus_7.Tag = "optUseStatus"
		Me._optUseStatus_7.Text = "Approval code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_7, "Use the ORDER Code")
		Me._optUseStatus_7.UseVisualStyleBackColor = False
		Me._optUseStatus_7.Visible = False
		Me._optUseStatus_6.AutoSize = True
		Me._optUseStatus_6.BackColor = System.Drawing.SystemColors.Control
		Me._optUseStatus_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optUseStatus_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optUseStatus_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optUseStatus_6.Location = New System.Drawing.Point(200, 16)
		Me._optUseStatus_6.Name = "_optUseStatus_6"
		Me._optUseStatus_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optUseStatus_6.Size = New System.Drawing.Size(84, 18)
		Me._optUseStatus_6.TabIndex = 101
		Me._optUseStatus_6.TabStop = True
		Me._optUseStatus_6.Tag = "optUseStatus"
		Me._optUseStatus_6.Text = "Status Code"
		Me.ToolTip1.SetToolTip(Me._optUseStatus_6, "Use the STATUS code")
		Me._optUseStatus_6.UseVisualStyleBackColor = False
		Me._optUseStatus_6.Visible = False
		Me._txtOrderStatusCodesAccept_3.AcceptsReturn = True
		Me._txtOrderStatusCodesAccept_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesAccept_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesAccept_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesAccept_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesAccept_3.Location = New System.Drawing.Point(40, 72)
		Me._txtOrderStatusCodesAccept_3.MaxLength = 0
		Me._txtOrderStatusCodesAccept_3.Name = "_txtOrderStatusCodesAccept_3"
		Me._txtOrderStatusCodesAccept_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesAccept_3.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesAccept_3.TabIndex = 100
		Me._txtOrderStatusCodesAccept_3.Tag = "txtOrderStatusCodesAccept"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_3, "Separate each value by a comma")
		Me._txtOrderStatusCodesIgnore_3.AcceptsReturn = True
		Me._txtOrderStatusCodesIgnore_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesIgnore_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesIgnore_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesIgnore_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesIgnore_3.Location = New System.Drawing.Point(40, 32)
		Me._txtOrderStatusCodesIgnore_3.MaxLength = 0
		Me._txtOrderStatusCodesIgnore_3.Name = "_txtOrderStatusCodesIgnore_3"
		Me._txtOrderStatusCodesIgnore_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesIgnore_3.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesIgnore_3.TabIndex = 99
		Me._txtOrderStatusCodesIgnore_3.Tag = "txtOrderStatusCodesIgnore"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_3, "Separate each value by a comma")
		Me._txtOrderStatusCodesPending_3.AcceptsReturn = True
		Me._txtOrderStatusCodesPending_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtOrderStatusCodesPending_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtOrderStatusCodesPending_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtOrderStatusCodesPending_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtOrderStatusCodesPending_3.Location = New System.Drawing.Point(176, 120)
		Me._txtOrderStatusCodesPending_3.MaxLength = 0
		Me._txtOrderStatusCodesPending_3.Name = "_txtOrderStatusCodesPending_3"
		Me._txtOrderStatusCodesPending_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtOrderStatusCodesPending_3.Size = New System.Drawing.Size(129, 20)
		Me._txtOrderStatusCodesPending_3.TabIndex = 98
		Me._txtOrderStatusCodesPending_3.Tag = "txtOrderStatusCodesPending"
		Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_3, "Separate values by commas if found in the status code will mark the transaction a" & "s pending")
		Me._Label60_3.AutoSize = True
		Me._Label60_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label60_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label60_3.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label60_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label60_3.Location = New System.Drawing.Point(16, 48)
		Me._Label60_3.Name = "_Label60_3"
		Me._Label60_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label60_3.Size = New System.Drawing.Size(33, 19)
		Me._Label60_3.TabIndex = 107
		Me._Label60_3.Text = "OR"
		Me._lbl_42.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_42.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_42.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_42.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_42.Location = New System.Drawing.Point(56, 56)
		Me._lbl_42.Name = "_lbl_42"
		Me._lbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_42.Size = New System.Drawing.Size(81, 17)
		Me._lbl_42.TabIndex = 106
		Me._lbl_42.Text = "Accept Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_42, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
		Me._lbl_41.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_41.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_41.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_41.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_41.Location = New System.Drawing.Point(56, 16)
		Me._lbl_41.Name = "_lbl_41"
		Me._lbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_41.Size = New System.Drawing.Size(81, 17)
		Me._lbl_41.TabIndex = 105
		Me._lbl_41.Text = "Ignore Codes"
		Me.ToolTip1.SetToolTip(Me._lbl_41, "This is the status code in the order (i.e. for canceled) that is part of the ord" & "er.")
		Me._lbl_40.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_40.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_40.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_40.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_40.Location = New System.Drawing.Point(24, 120)
		Me._lbl_40.Name = "_lbl_40"
		Me._lbl_40.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_40.Size = New System.Drawing.Size(137, 17)
		Me._lbl_40.TabIndex = 104
		Me._lbl_40.Text = "Status Values for Pending"
		Me.ToolTip1.SetToolTip(Me._lbl_40, "These status will override the Pending checkbox and set the transaction Pending " & "(if supported)")
		Me._fraImportAs_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraImportAs_3.Controls.Add(Me._txtOrderStatusCodesAs1_3)
		Me._fraImportAs_3.Controls.Add(Me._cboStatusAsType1_3)
		Me._fraImportAs_3.Controls.Add(Me._txtOrderStatusCodesAs2_3)
		Me._fraImportAs_3.Controls.Add(Me._cboStatusAsType2_3)
		Me._fraImportAs_3.Controls.Add(Me._chksStatusDelType1_3)
		Me._fraImportAs_3.Controls.Add(Me._txtOrderStatusCodesAs3_3)
		Me._fraImportAs_3.Controls.Add(Me._cboStatusAsType3_3)
		Me._fraImportAs_3.Controls.Add(Me._txtOrderStatusCodesAs4_3)
		Me._fraImportAs_3.Controls.Add(Me._cboStatusAsType4_3)
		Me._fraImportAs_3.Controls.Add(Me._chksStatusDelType2_3)
		Me._fraImportAs_3.Controls.Add(Me._chksStatusDelType3_3)
		Me._fraImportAs_3.Controls.Add(Me._chksStatusDelType4_3)
		Me._fraImportAs_3.Controls.Add(Me._lbl_39)
		Me._fraImportAs_3.Controls.Add(Me._lbl_38)
		Me._fraImportAs_3.Controls.Add(Me._lbl_37)
		Me._fraImportAs_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraImportAs_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraImportAs_3.Location = New System.Drawing.Point(8, 16)
		Me._fraImportAs_3.Name = "_fraImportAs_3"
		Me._fraImportAs_3.RightToLeft = System.Windows.Forms.RightToLeft.No
	End Sub
#End Region 
End Class
