Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Me._fraPayPlan_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraPayPlan_2.Size = New System.Drawing.Size(785, 193)
		Me._fraPayPlan_2.TabIndex = 314
		Me._fraPayPlan_2.TabStop = False
		Me._fraPayPlan_2.Text = "Special Processing (from the Speicial Processing Field in the map and data)"
		Me.ToolTip1.SetToolTip(Me._fraPayPlan_2, "(Gold Edition or Better)")
		Me._txtPayPlanTrnsNoPrefix_3.AcceptsReturn = True
		Me._txtPayPlanTrnsNoPrefix_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtPayPlanTrnsNoPrefix_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPayPlanTrnsNoPrefix_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPayPlanTrnsNoPrefix_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPayPlanTrnsNoPrefix.SetIndex(Me._txtPayPlanTrnsNoPrefix_3, CType(3, Short))
		Me._txtPayPlanTrnsNoPrefix_3.Location = New System.Drawing.Point(584, 40)
		Me._txtPayPlanTrnsNoPrefix_3.MaxLength = 0
		Me._txtPayPlanTrnsNoPrefix_3.Name = "_txtPayPlanTrnsNoPrefix_3"
		Me._txtPayPlanTrnsNoPrefix_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPayPlanTrnsNoPrefix_3.Size = New System.Drawing.Size(97, 20)
		Me._txtPayPlanTrnsNoPrefix_3.TabIndex = 388
		Me._txtPayPlanTrnsNoPrefix_3.Tag = "txtPayPlanTrnsNoPrefix"
		Me.ToolTip1.SetToolTip(Me._txtPayPlanTrnsNoPrefix_3, "This will be appended to the beginning of the QB transaction #. Use -- Blank -- t" & "o not use the defailt or -- to use the default")
		Me._cboPayPlanCustomerType_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboPayPlanCustomerType_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboPayPlanCustomerType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboPayPlanCustomerType_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboPayPlanCustomerType_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPayPlanCustomerType.SetIndex(Me._cboPayPlanCustomerType_3, CType(3, Short))
		Me._cboPayPlanCustomerType_3.Location = New System.Drawing.Point(584, 88)
		Me._cboPayPlanCustomerType_3.Name = "_cboPayPlanCustomerType_3"
		Me._cboPayPlanCustomerType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboPayPlanCustomerType_3.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerType_3.TabIndex = 385
		Me._cboPayPlanCustomerType_3.Tag = "cboPayPlanCustomerType"
		Me._cboPayPlanCustomerTerms_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboPayPlanCustomerTerms_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboPayPlanCustomerTerms_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboPayPlanCustomerTerms_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboPayPlanCustomerTerms_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboPayPlanCustomerTerms.SetIndex(Me._cboPayPlanCustomerTerms_3, CType(3, Short))
		Me._cboPayPlanCustomerTerms_3.Location = New System.Drawing.Point(584, 128)
		Me._cboPayPlanCustomerTerms_3.Name = "_cboPayPlanCustomerTerms_3"
		Me._cboPayPlanCustomerTerms_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboPayPlanCustomerTerms_3.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerTerms_3.TabIndex = 384
		Me._cboPayPlanCustomerTerms_3.Tag = "cboPayPlanCustomerTerms"
		Me._txtSpecialValue_2.AcceptsReturn = True
		Me._txtSpecialValue_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtSpecialValue_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSpecialValue_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSpecialValue_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpecialValue.SetIndex(Me._txtSpecialValue_2, CType(2, Short))
		Me._txtSpecialValue_2.Location = New System.Drawing.Point(16, 32)
		Me._txtSpecialValue_2.MaxLength = 0
		Me._txtSpecialValue_2.Name = "_txtSpecialValue_2"
		Me._txtSpecialValue_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSpecialValue_2.Size = New System.Drawing.Size(49, 20)
		Me._txtSpecialValue_2.TabIndex = 333
		Me._txtSpecialValue_2.Tag = "txtSpecialValue"
		Me.ToolTip1.SetToolTip(Me._txtSpecialValue_2, "The the Special Processing value is this then do the functions indicated")
		Me._chkSpecialProcNoOfTrans_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkSpecialProcNoOfTrans_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSpecialProcNoOfTrans_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSpecialProcNoOfTrans_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSpecialProcNoOfTrans.SetIndex(Me._chkSpecialProcNoOfTrans_2, CType(2, Short))
		Me._chkSpecialProcNoOfTrans_2.Location = New System.Drawing.Point(80, 16)
		Me._chkSpecialProcNoOfTrans_2.Name = "_chkSpecialProcNoOfTrans_2"
		Me._chkSpecialProcNoOfTrans_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSpecialProcNoOfTrans_2.Size = New System.Drawing.Size(217, 17)
		Me._chkSpecialProcNoOfTrans_2.TabIndex = 332
		Me._chkSpecialProcNoOfTrans_2.Tag = "chkSpecialProcNoOfTrans"
		Me._chkSpecialProcNoOfTrans_2.Text = "Number of Sales Transactions to create"
		Me.ToolTip1.SetToolTip(Me._chkSpecialProcNoOfTrans_2, "Create this many trans dividing the Qty by this number")
		Me._chkSpecialProcNoOfTrans_2.UseVisualStyleBackColor = False
		Me._optSpecialProcessNoOfTransBasedOn1st_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Checked = True
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcessNoOfTransBasedOn1st_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcessNoOfTransBasedOn1st.SetIndex(Me._optSpecialProcessNoOfTransBasedOn1st_2, CType(2, Short))
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Location = New System.Drawing.Point(80, 32)
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Name = "_optSpecialProcessNoOfTransBasedOn1st_2"
		Me._optSpecialProcessNoOfTransBasedOn1st_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Size = New System.Drawing.Size(193, 17)
		Me._optSpecialProcessNoOfTransBasedOn1st_2.TabIndex = 331
		Me._optSpecialProcessNoOfTransBasedOn1st_2.TabStop = True
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Tag = "optSpecialProcessNoOfTransBasedOn1st"
		Me._optSpecialProcessNoOfTransBasedOn1st_2.Text = "Base on 1st Item + Tax + Shipping"
		Me._optSpecialProcessNoOfTransBasedOn1st_2.UseVisualStyleBackColor = False
		Me._fraPayDiv_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraPayDiv_2.Controls.Add(Me._optSpecialProcDivideQty_2)
		Me._fraPayDiv_2.Controls.Add(Me._optSpecialProcDividePriceAmt_2)
		Me._fraPayDiv_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraPayDiv_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPayDiv.SetIndex(Me._fraPayDiv_2, CType(2, Short))
		Me._fraPayDiv_2.Location = New System.Drawing.Point(304, 16)
		Me._fraPayDiv_2.Name = "_fraPayDiv_2"
		Me._fraPayDiv_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraPayDiv_2.Size = New System.Drawing.Size(105, 49)
		Me._fraPayDiv_2.TabIndex = 328
		Me._fraPayDiv_2.TabStop = False
		Me._fraPayDiv_2.Text = "What to Divide"
		Me._optSpecialProcDivideQty_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcDivideQty_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcDivideQty_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcDivideQty_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcDivideQty.SetIndex(Me._optSpecialProcDivideQty_2, CType(2, Short))
		Me._optSpecialProcDivideQty_2.Location = New System.Drawing.Point(8, 16)
		Me._optSpecialProcDivideQty_2.Name = "_optSpecialProcDivideQty_2"
		Me._optSpecialProcDivideQty_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcDivideQty_2.Size = New System.Drawing.Size(41, 13)
		Me._optSpecialProcDivideQty_2.TabIndex = 330
		Me._optSpecialProcDivideQty_2.TabStop = True
		Me._optSpecialProcDivideQty_2.Tag = "optSpecialProcDivideQty"
		Me._optSpecialProcDivideQty_2.Text = "Qty"
		Me._optSpecialProcDivideQty_2.UseVisualStyleBackColor = False
		Me._optSpecialProcDividePriceAmt_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcDividePriceAmt_2.Checked = True
		Me._optSpecialProcDividePriceAmt_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcDividePriceAmt_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcDividePriceAmt_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcDividePriceAmt.SetIndex(Me._optSpecialProcDividePriceAmt_2, CType(2, Short))
		Me._optSpecialProcDividePriceAmt_2.Location = New System.Drawing.Point(8, 32)
		Me._optSpecialProcDividePriceAmt_2.Name = "_optSpecialProcDividePriceAmt_2"
		Me._optSpecialProcDividePriceAmt_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcDividePriceAmt_2.Size = New System.Drawing.Size(73, 13)
		Me._optSpecialProcDividePriceAmt_2.TabIndex = 329
		Me._optSpecialProcDividePriceAmt_2.TabStop = True
		Me._optSpecialProcDividePriceAmt_2.Tag = "optSpecialProcDividePriceAmt"
		Me._optSpecialProcDividePriceAmt_2.Text = "Price / Amt"
		Me._optSpecialProcDividePriceAmt_2.UseVisualStyleBackColor = False
		Me._fraPayDate_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraPayDate_2.Controls.Add(Me._optSpecialProcessingIncrNone_2)
		Me._fraPayDate_2.Controls.Add(Me._optSpecialProcessingIncrDateMo_2)
		Me._fraPayDate_2.Controls.Add(Me._txtSpecialProcessingIncr_2)
		Me._fraPayDate_2.Controls.Add(Me._optSpecialProcessingIncrDateWk_2)
		Me._fraPayDate_2.Controls.Add(Me._optSpecialProcessingIncrDateDay_2)
		Me._fraPayDate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraPayDate_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPayDate.SetIndex(Me._fraPayDate_2, CType(2, Short))
		Me._fraPayDate_2.Location = New System.Drawing.Point(408, 16)
		Me._fraPayDate_2.Name = "_fraPayDate_2"
		Me._fraPayDate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraPayDate_2.Size = New System.Drawing.Size(169, 49)
		Me._fraPayDate_2.TabIndex = 322
		Me._fraPayDate_2.TabStop = False
		Me._fraPayDate_2.Text = "Date Increment by    #"
		Me.ToolTip1.SetToolTip(Me._fraPayDate_2, "The dateof additional transactions is incremented by this amount ")
		Me._optSpecialProcessingIncrNone_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcessingIncrNone_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcessingIncrNone_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcessingIncrNone_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcessingIncrNone.SetIndex(Me._optSpecialProcessingIncrNone_2, CType(2, Short))
		Me._optSpecialProcessingIncrNone_2.Location = New System.Drawing.Point(104, 16)
		Me._optSpecialProcessingIncrNone_2.Name = "_optSpecialProcessingIncrNone_2"
		Me._optSpecialProcessingIncrNone_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcessingIncrNone_2.Size = New System.Drawing.Size(49, 13)
		Me._optSpecialProcessingIncrNone_2.TabIndex = 327
		Me._optSpecialProcessingIncrNone_2.TabStop = True
		Me._optSpecialProcessingIncrNone_2.Tag = "optSpecialProcessingIncrNone"
		Me._optSpecialProcessingIncrNone_2.Text = "None"
		Me._optSpecialProcessingIncrNone_2.UseVisualStyleBackColor = False
		Me._optSpecialProcessingIncrDateMo_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcessingIncrDateMo_2.Checked = True
		Me._optSpecialProcessingIncrDateMo_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcessingIncrDateMo_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcessingIncrDateMo_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcessingIncrDateMo.SetIndex(Me._optSpecialProcessingIncrDateMo_2, CType(2, Short))
		Me._optSpecialProcessingIncrDateMo_2.Location = New System.Drawing.Point(8, 32)
		Me._optSpecialProcessingIncrDateMo_2.Name = "_optSpecialProcessingIncrDateMo_2"
		Me._optSpecialProcessingIncrDateMo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcessingIncrDateMo_2.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateMo_2.TabIndex = 326
		Me._optSpecialProcessingIncrDateMo_2.TabStop = True
		Me._optSpecialProcessingIncrDateMo_2.Tag = "optSpecialProcessingIncrDateMo"
		Me._optSpecialProcessingIncrDateMo_2.Text = "Month"
		Me._optSpecialProcessingIncrDateMo_2.UseVisualStyleBackColor = False
		Me._txtSpecialProcessingIncr_2.AcceptsReturn = True
		Me._txtSpecialProcessingIncr_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtSpecialProcessingIncr_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSpecialProcessingIncr_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSpecialProcessingIncr_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpecialProcessingIncr.SetIndex(Me._txtSpecialProcessingIncr_2, CType(2, Short))
		Me._txtSpecialProcessingIncr_2.Location = New System.Drawing.Point(64, 16)
		Me._txtSpecialProcessingIncr_2.MaxLength = 0
		Me._txtSpecialProcessingIncr_2.Name = "_txtSpecialProcessingIncr_2"
		Me._txtSpecialProcessingIncr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSpecialProcessingIncr_2.Size = New System.Drawing.Size(25, 20)
		Me._txtSpecialProcessingIncr_2.TabIndex = 325
		Me._txtSpecialProcessingIncr_2.Tag = "txtSpecialProcessingIncr"
		Me._txtSpecialProcessingIncr_2.Text = "1"
		Me.ToolTip1.SetToolTip(Me._txtSpecialProcessingIncr_2, "How Many of the units to the left")
		Me._optSpecialProcessingIncrDateWk_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcessingIncrDateWk_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcessingIncrDateWk_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcessingIncrDateWk_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcessingIncrDateWk.SetIndex(Me._optSpecialProcessingIncrDateWk_2, CType(2, Short))
		Me._optSpecialProcessingIncrDateWk_2.Location = New System.Drawing.Point(104, 32)
		Me._optSpecialProcessingIncrDateWk_2.Name = "_optSpecialProcessingIncrDateWk_2"
		Me._optSpecialProcessingIncrDateWk_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcessingIncrDateWk_2.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateWk_2.TabIndex = 324
		Me._optSpecialProcessingIncrDateWk_2.TabStop = True
		Me._optSpecialProcessingIncrDateWk_2.Tag = "optSpecialProcessingIncrDateWk"
		Me._optSpecialProcessingIncrDateWk_2.Text = "Week"
		Me._optSpecialProcessingIncrDateWk_2.UseVisualStyleBackColor = False
		Me._optSpecialProcessingIncrDateDay_2.BackColor = System.Drawing.SystemColors.Control
		Me._optSpecialProcessingIncrDateDay_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optSpecialProcessingIncrDateDay_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optSpecialProcessingIncrDateDay_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSpecialProcessingIncrDateDay.SetIndex(Me._optSpecialProcessingIncrDateDay_2, CType(2, Short))
		Me._optSpecialProcessingIncrDateDay_2.Location = New System.Drawing.Point(8, 16)
		Me._optSpecialProcessingIncrDateDay_2.Name = "_optSpecialProcessingIncrDateDay_2"
		Me._optSpecialProcessingIncrDateDay_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optSpecialProcessingIncrDateDay_2.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateDay_2.TabIndex = 323
		Me._optSpecialProcessingIncrDateDay_2.TabStop = True
		Me._optSpecialProcessingIncrDateDay_2.Tag = "optSpecialProcessingIncrDateDay"
		Me._optSpecialProcessingIncrDateDay_2.Text = "Day"
		Me._optSpecialProcessingIncrDateDay_2.UseVisualStyleBackColor = False
		Me._cboSpecTemplate_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboSpecTemplate_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboSpecTemplate_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboSpecTemplate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboSpecTemplate_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSpecTemplate.SetIndex(Me._cboSpecTemplate_2, CType(2, Short))
		Me._cboSpecTemplate_2.Location = New System.Drawing.Point(96, 88)
		Me._cboSpecTemplate_2.Name = "_cboSpecTemplate_2"
		Me._cboSpecTemplate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboSpecTemplate_2.Size = New System.Drawing.Size(177, 22)
		Me._cboSpecTemplate_2.TabIndex = 321
		Me._cboSpecTemplate_2.Tag = "cboSpecTemplate"
		Me._cboSpecRep_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboSpecRep_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboSpecRep_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboSpecRep_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboSpecRep_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSpecRep.SetIndex(Me._cboSpecRep_2, CType(2, Short))
		Me._cboSpecRep_2.Location = New System.Drawing.Point(16, 136)
		Me._cboSpecRep_2.Name = "_cboSpecRep_2"
		Me._cboSpecRep_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboSpecRep_2.Size = New System.Drawing.Size(73, 22)
		Me._cboSpecRep_2.TabIndex = 320
		Me._cboSpecRep_2.Tag = "cboSpecRep"
		Me.ToolTip1.SetToolTip(Me._cboSpecRep_2, "Use this rep if the condition is true")
		Me._cboSpecTrnsType_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboSpecTrnsType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboSpecTrnsType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboSpecTrnsType_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboSpecTrnsType_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSpecTrnsType.SetIndex(Me._cboSpecTrnsType_2, CType(2, Short))
		Me._cboSpecTrnsType_2.Items.AddRange(New Object(){"Invoice"})
		Me._cboSpecTrnsType_2.Location = New System.Drawing.Point(16, 88)
		Me._cboSpecTrnsType_2.Name = "_cboSpecTrnsType_2"
		Me._cboSpecTrnsType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboSpecTrnsType_2.Size = New System.Drawing.Size(73, 22)
		Me._cboSpecTrnsType_2.TabIndex = 319
		Me._txtSpecNextInstall1_2.AcceptsReturn = True
		Me._txtSpecNextInstall1_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtSpecNextInstall1_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSpecNextInstall1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSpecNextInstall1_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpecNextInstall1.SetIndex(Me._txtSpecNextInstall1_2, CType(2, Short))
		Me._txtSpecNextInstall1_2.Location = New System.Drawing.Point(96, 136)
		Me._txtSpecNextInstall1_2.MaxLength = 0
		Me._txtSpecNextInstall1_2.Name = "_txtSpecNextInstall1_2"
		Me._txtSpecNextInstall1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSpecNextInstall1_2.Size = New System.Drawing.Size(177, 20)
		Me._txtSpecNextInstall1_2.TabIndex = 318
		Me._txtSpecNextInstall1_2.Tag = "txtSpecNextInstall1"
		Me._txtSpecNextInstall1_2.Text = "Next Installs is as follows:"
		Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall1_2, "First Line of text")
		Me._txtSpecNextInstall2_2.AcceptsReturn = True
		Me._txtSpecNextInstall2_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtSpecNextInstall2_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSpecNextInstall2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSpecNextInstall2_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSpecNextInstall2.SetIndex(Me._txtSpecNextInstall2_2, CType(2, Short))
		Me._txtSpecNextInstall2_2.Location = New System.Drawing.Point(96, 160)
		Me._txtSpecNextInstall2_2.MaxLength = 0
		Me._txtSpecNextInstall2_2.Name = "_txtSpecNextInstall2_2"
		Me._txtSpecNextInstall2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSpecNextInstall2_2.Size = New System.Drawing.Size(177, 20)
		Me._txtSpecNextInstall2_2.TabIndex = 317
		Me._txtSpecNextInstall2_2.Tag = "txtSpecNextInstall2"
		Me._txtSpecNextInstall2_2.Text = "$%amt% on %date%"
		Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall2_2, "Subsequent line of text")
		Me._cboSpecAccntAR_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboSpecAccntAR_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboSpecAccntAR_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboSpecAccntAR_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboSpecAccntAR_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSpecAccntAR.SetIndex(Me._cboSpecAccntAR_2, CType(2, Short))
		Me._cboSpecAccntAR_2.Location = New System.Drawing.Point(304, 88)
		Me._cboSpecAccntAR_2.Name = "_cboSpecAccntAR_2"
		Me._cboSpecAccntAR_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboSpecAccntAR_2.Size = New System.Drawing.Size(233, 22)
		Me._cboSpecAccntAR_2.TabIndex = 316
		Me._cboSpecAccntAR_2.Tag = "cboSpecAccntAR"
		Me._cboSpecClass_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboSpecClass_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboSpecClass_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboSpecClass_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboSpecClass_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSpecClass.SetIndex(Me._cboSpecClass_2, CType(2, Short))
		Me._cboSpecClass_2.Location = New System.Drawing.Point(304, 128)
		Me._cboSpecClass_2.Name = "_cboSpecClass_2"
		Me._cboSpecClass_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboSpecClass_2.Size = New System.Drawing.Size(233, 22)
		Me._cboSpecClass_2.TabIndex = 315
		Me._cboSpecClass_2.Tag = "cboSpecClass"
		Me._lbl_55.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_55.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_55.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_55.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_55, CType(55, Short))
		Me._lbl_55.Location = New System.Drawing.Point(584, 24)
		Me._lbl_55.Name = "_lbl_55"
		Me._lbl_55.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_55.Size = New System.Drawing.Size(153, 17)
		Me._lbl_55.TabIndex = 389
		Me._lbl_55.Text = "Transaction Prefix Override"
		Me._lbl_54.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_54.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_54.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_54.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_54, CType(54, Short))
		Me._lbl_54.Location = New System.Drawing.Point(584, 72)
		Me._lbl_54.Name = "_lbl_54"
		Me._lbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_54.Size = New System.Drawing.Size(177, 17)
		Me._lbl_54.TabIndex = 387
		Me._lbl_54.Text = "Customer Type (For New Customers)"
		Me._lbl_53.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_53.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_53.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_53.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_53, CType(53, Short))
		Me._lbl_53.Location = New System.Drawing.Point(584, 112)
		Me._lbl_53.Name = "_lbl_53"
		Me._lbl_53.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_53.Size = New System.Drawing.Size(153, 17)
		Me._lbl_53.TabIndex = 386
		Me._lbl_53.Text = "Terms (For New Customers)"
		Me._lbl_36.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_36.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_36.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_36.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_36, CType(36, Short))
		Me._lbl_36.Location = New System.Drawing.Point(16, 16)
		Me._lbl_36.Name = "_lbl_36"
		Me._lbl_36.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_36.Size = New System.Drawing.Size(41, 17)
		Me._lbl_36.TabIndex = 339
		Me._lbl_36.Text = "Value"
		Me.ToolTip1.SetToolTip(Me._lbl_36, "Value of the Special Processing field")
		Me._lbl_35.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_35.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_35, CType(35, Short))
		Me._lbl_35.Location = New System.Drawing.Point(16, 72)
		Me._lbl_35.Name = "_lbl_35"
		Me._lbl_35.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_35.Size = New System.Drawing.Size(257, 17)
		Me._lbl_35.TabIndex = 338
		Me._lbl_35.Text = "Trans Type        Template"
		Me.ToolTip1.SetToolTip(Me._lbl_35, "Value of the Special Processing field")
		Me._lbl_34.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_34.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_34, CType(34, Short))
		Me._lbl_34.Location = New System.Drawing.Point(16, 120)
		Me._lbl_34.Name = "_lbl_34"
		Me._lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_34.Size = New System.Drawing.Size(257, 17)
		Me._lbl_34.TabIndex = 337
		Me._lbl_34.Text = "Rep                    Wording  (First len then subsequent)"
		Me.ToolTip1.SetToolTip(Me._lbl_34, "Value of the Special Processing field")
		Me._lbl_31.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_31.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_31.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_31.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_31, CType(31, Short))
		Me._lbl_31.Location = New System.Drawing.Point(280, 160)
		Me._lbl_31.Name = "_lbl_31"
		Me._lbl_31.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_31.Size = New System.Drawing.Size(97, 17)
		Me._lbl_31.TabIndex = 336
		Me._lbl_31.Text = "subsequent lines"
		Me.ToolTip1.SetToolTip(Me._lbl_31, "Value of the Special Processing field")
		Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_30, CType(30, Short))
		Me._lbl_30.Location = New System.Drawing.Point(304, 72)
		Me._lbl_30.Name = "_lbl_30"
		Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_30.Size = New System.Drawing.Size(41, 17)
		Me._lbl_30.TabIndex = 335
		Me._lbl_30.Text = "AR Account"
		Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_29, CType(29, Short))
		Me._lbl_29.Location = New System.Drawing.Point(304, 112)
		Me._lbl_29.Name = "_lbl_29"
		Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_29.Size = New System.Drawing.Size(41, 17)
		Me._lbl_29.TabIndex = 334
		Me._lbl_29.Text = "Class"
		Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox1.Controls.Add(Me.txtLineStatusIgnore)
		Me.GroupBox1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox1.Location = New System.Drawing.Point(372, 325)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox1.Size = New System.Drawing.Size(289, 74)
		Me.GroupBox1.TabIndex = 197
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Item Status to IGNORE - separate multiples with Comma"
		Me.ToolTip1.SetToolTip(Me.GroupBox1, "This data from the cart/database will just be ignored ")
		Me.txtLineStatusIgnore.AcceptsReturn = True
		Me.txtLineStatusIgnore.AllowDrop = True
		Me.txtLineStatusIgnore.BackColor = System.Drawing.SystemColors.Window
		Me.txtLineStatusIgnore.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLineStatusIgnore.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLineStatusIgnore.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLineStatusIgnore.ImeMode = System.Windows.Forms.ImeMode.On
		Me.txtLineStatusIgnore.Location = New System.Drawing.Point(8, 24)
		Me.txtLineStatusIgnore.MaxLength = 0
		Me.txtLineStatusIgnore.Name = "txtLineStatusIgnore"
		Me.txtLineStatusIgnore.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLineStatusIgnore.Size = New System.Drawing.Size(265, 20)
		Me.txtLineStatusIgnore.TabIndex = 199
		Me.txtLineStatusIgnore.Tag = "txtLineStatusIgnore"
		Me.ToolTip1.SetToolTip(Me.txtLineStatusIgnore, "Item Statuses to be ignored")
		Me.txtItemPaymentOnAccount.AcceptsReturn = True
		Me.txtItemPaymentOnAccount.BackColor = System.Drawing.SystemColors.Window
		Me.txtItemPaymentOnAccount.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtItemPaymentOnAccount.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtItemPaymentOnAccount.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtItemPaymentOnAccount.Location = New System.Drawing.Point(16, 95)
		Me.txtItemPaymentOnAccount.MaxLength = 0
		Me.txtItemPaymentOnAccount.Name = "txtItemPaymentOnAccount"
		Me.txtItemPaymentOnAccount.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtItemPaymentOnAccount.Size = New System.Drawing.Size(144, 20)
		Me.txtItemPaymentOnAccount.TabIndex = 178
		Me.txtItemPaymentOnAccount.Tag = "txtItemPaymentOnAccount"
		Me.txtItemPaymentOnAccount.Text = "Payment On Account"
		Me.ToolTip1.SetToolTip(Me.txtItemPaymentOnAccount, "Case Insensitive, words separated by commas")
		Me.txtItemWriteOff.AcceptsReturn = True
		Me.txtItemWriteOff.BackColor = System.Drawing.SystemColors.Window
		Me.txtItemWriteOff.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtItemWriteOff.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtItemWriteOff.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtItemWriteOff.Location = New System.Drawing.Point(6, 159)
		Me.txtItemWriteOff.MaxLength = 0
		Me.txtItemWriteOff.Name = "txtItemWriteOff"
		Me.txtItemWriteOff.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtItemWriteOff.Size = New System.Drawing.Size(289, 20)
		Me.txtItemWriteOff.TabIndex = 180
		Me.txtItemWriteOff.Tag = "txtItemWriteOff"
		Me.txtItemWriteOff.Text = "Write Off"
		Me.ToolTip1.SetToolTip(Me.txtItemWriteOff, "Case Insensitive, words separated by commas")
		Me.optCurrencyGoogleURL.AutoSize = True
		Me.optCurrencyGoogleURL.Location = New System.Drawing.Point(6, 30)
		Me.optCurrencyGoogleURL.Name = "optCurrencyGoogleURL"
		Me.optCurrencyGoogleURL.Size = New System.Drawing.Size(143, 18)
		Me.optCurrencyGoogleURL.TabIndex = 0
		Me.optCurrencyGoogleURL.Tag = "optCurrencyGoogleURL"
		Me.optCurrencyGoogleURL.Text = "Google Finance URL Get"
		Me.ToolTip1.SetToolTip(Me.optCurrencyGoogleURL, "Use the Google Finance URL to get exchange rates")
		Me.optCurrencyGoogleURL.UseVisualStyleBackColor = True
		Me.optCurrencyWebServiceX.AutoSize = True
		Me.optCurrencyWebServiceX.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.optCurrencyWebServiceX.Location = New System.Drawing.Point(6, 45)
		Me.optCurrencyWebServiceX.Name = "optCurrencyWebServiceX"
		Me.optCurrencyWebServiceX.Size = New System.Drawing.Size(295, 18)
		Me.optCurrencyWebServiceX.TabIndex = 1
		Me.optCurrencyWebServiceX.Tag = "optCurrencyWebServiceX"
		Me.optCurrencyWebServiceX.Text = "webServicesX.net by Generic Objects Technologies Ltd"
		Me.ToolTip1.SetToolTip(Me.optCurrencyWebServiceX, "Use the Google Finance URL to get exchange rates")
		Me.optCurrencyWebServiceX.UseVisualStyleBackColor = True
		Me.txtCurrencyExchangeRateURL.Location = New System.Drawing.Point(6, 129)
		Me.txtCurrencyExchangeRateURL.Name = "txtCurrencyExchangeRateURL"
		Me.txtCurrencyExchangeRateURL.Size = New System.Drawing.Size(315, 20)
		Me.txtCurrencyExchangeRateURL.TabIndex = 2
		Me.txtCurrencyExchangeRateURL.Tag = "txtCurrencyExchangeRateURL"
		Me.ToolTip1.SetToolTip(Me.txtCurrencyExchangeRateURL, "Use your URL for the exchange rate (For Testing Only)")
		Me.optCurrencyUseYours.AutoSize = True
		Me.optCurrencyUseYours.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.optCurrencyUseYours.Location = New System.Drawing.Point(6, 107)
		Me.optCurrencyUseYours.Name = "optCurrencyUseYours"
		Me.optCurrencyUseYours.Size = New System.Drawing.Size(101, 18)
		Me.optCurrencyUseYours.TabIndex = 3
		Me.optCurrencyUseYours.Tag = "optCurrencyUseYours"
		Me.optCurrencyUseYours.Text = "Use URL Below"
		Me.ToolTip1.SetToolTip(Me.optCurrencyUseYours, "Use the URL below (For Testing Only)")
		Me.optCurrencyUseYours.UseVisualStyleBackColor = True
		Me.txtCurrencyStringB4.Location = New System.Drawing.Point(162, 149)
		Me.txtCurrencyStringB4.Name = "txtCurrencyStringB4"
		Me.txtCurrencyStringB4.Size = New System.Drawing.Size(79, 20)
		Me.txtCurrencyStringB4.TabIndex = 4
		Me.txtCurrencyStringB4.Tag = "txtCurrencyStringB4"
		Me.ToolTip1.SetToolTip(Me.txtCurrencyStringB4, "String before Exchange Rate (For Testing Only)")
		Me.Label18.AutoSize = True
		Me.Label18.Location = New System.Drawing.Point(11, 152)
		Me.Label18.Name = "Label18"
		Me.Label18.Size = New System.Drawing.Size(155, 14)
		Me.Label18.TabIndex = 5
		Me.Label18.Text = "String before Exchange Rate ="
		Me.ToolTip1.SetToolTip(Me.Label18, "String before Exchange Rate (For Testing Only)")
		Me.Label19.AutoSize = True
		Me.Label19.Location = New System.Drawing.Point(11, 174)
		Me.Label19.Name = "Label19"
		Me.Label19.Size = New System.Drawing.Size(146, 14)
		Me.Label19.TabIndex = 7
		Me.Label19.Text = "String after Exchange Rate ="
		Me.ToolTip1.SetToolTip(Me.Label19, "String after Exchange Rate (For Testing Only)")
		Me.txtCurrencyStringAfter.Location = New System.Drawing.Point(162, 171)
		Me.txtCurrencyStringAfter.Name = "txtCurrencyStringAfter"
		Me.txtCurrencyStringAfter.Size = New System.Drawing.Size(79, 20)
		Me.txtCurrencyStringAfter.TabIndex = 6
		Me.txtCurrencyStringAfter.Tag = "txtCurrencyStringAfter"
		Me.ToolTip1.SetToolTip(Me.txtCurrencyStringAfter, "String AFTER the Exchange Rate (For Testing Only)")
		Me.optCurrencyNone.AutoSize = True
		Me.optCurrencyNone.Checked = True
		Me.optCurrencyNone.Location = New System.Drawing.Point(6, 15)
		Me.optCurrencyNone.Name = "optCurrencyNone"
		Me.optCurrencyNone.Size = New System.Drawing.Size(50, 18)
		Me.optCurrencyNone.TabIndex = 8
		Me.optCurrencyNone.TabStop = True
		Me.optCurrencyNone.Tag = "optCurrencyNone"
		Me.optCurrencyNone.Text = "None"
		Me.ToolTip1.SetToolTip(Me.optCurrencyNone, "Use the Google Finance URL to get exchange rates")
		Me.optCurrencyNone.UseVisualStyleBackColor = True
		Me.optCurrencyManual.AutoSize = True
		Me.optCurrencyManual.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
		Me.optCurrencyManual.Location = New System.Drawing.Point(6, 92)
		Me.optCurrencyManual.Name = "optCurrencyManual"
		Me.optCurrencyManual.Size = New System.Drawing.Size(107, 18)
		Me.optCurrencyManual.TabIndex = 9
		Me.optCurrencyManual.Tag = "optCurrencyManual"
		Me.optCurrencyManual.Text = "Manually Entered"
		Me.ToolTip1.SetToolTip(Me.optCurrencyManual, "Exchange Rates to be entered manually")
		Me.optCurrencyManual.UseVisualStyleBackColor = True
		Me.chkDontCheckUpdates.AutoSize = True
		Me.chkDontCheckUpdates.BackColor = System.Drawing.SystemColors.Control
		Me.chkDontCheckUpdates.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDontCheckUpdates.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDontCheckUpdates.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDontCheckUpdates.Location = New System.Drawing.Point(554, 19)
		Me.chkDontCheckUpdates.Name = "chkDontCheckUpdates"
		Me.chkDontCheckUpdates.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDontCheckUpdates.Size = New System.Drawing.Size(192, 18)
		Me.chkDontCheckUpdates.TabIndex = 391
		Me.chkDontCheckUpdates.Tag = "chkDontCheckUpdates"
		Me.chkDontCheckUpdates.Text = "Don't Check for Updates at startup"
		Me.ToolTip1.SetToolTip(Me.chkDontCheckUpdates, "Do not check for updates upon startup - needs internet access")
		Me.chkDontCheckUpdates.UseVisualStyleBackColor = False
		Me.chkGroupExpand.AutoSize = True
		Me.chkGroupExpand.BackColor = System.Drawing.SystemColors.Control
		Me.chkGroupExpand.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkGroupExpand.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkGroupExpand.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkGroupExpand.Location = New System.Drawing.Point(460, 431)
		Me.chkGroupExpand.Name = "chkGroupExpand"
		Me.chkGroupExpand.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkGroupExpand.Size = New System.Drawing.Size(255, 18)
		Me.chkGroupExpand.TabIndex = 421
		Me.chkGroupExpand.Tag = "chkGroupExpand"
		Me.chkGroupExpand.Text = "Expand Group Into Items (Gold Edition or Better)"
		Me.ToolTip1.SetToolTip(Me.chkGroupExpand, "Expand Group into Items  (Platinum Edition or Better) (For Testing Only)")
		Me.chkGroupExpand.UseVisualStyleBackColor = False
		Me.chkItemRepNoQuery.BackColor = System.Drawing.SystemColors.Control
		Me.chkItemRepNoQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkItemRepNoQuery.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkItemRepNoQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkItemRepNoQuery.Location = New System.Drawing.Point(460, 384)
		Me.chkItemRepNoQuery.Name = "chkItemRepNoQuery"
		Me.chkItemRepNoQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkItemRepNoQuery.Size = New System.Drawing.Size(193, 17)
		Me.chkItemRepNoQuery.TabIndex = 420
		Me.chkItemRepNoQuery.Tag = "cmdItemRepNoQuery"
		Me.chkItemRepNoQuery.Text = "Don't Query Items in Item Rep list"
		Me.ToolTip1.SetToolTip(Me.chkItemRepNoQuery, "If Rep items are used the program will check for each in QB. This will bypass tha" &
		"t step (For Testing Only)")
		Me.chkItemRepNoQuery.UseVisualStyleBackColor = False
		Me.cmdWriteItemXML.BackColor = System.Drawing.SystemColors.Control
		Me.cmdWriteItemXML.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdWriteItemXML.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdWriteItemXML.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdWriteItemXML.Location = New System.Drawing.Point(665, 384)
		Me.cmdWriteItemXML.Name = "cmdWriteItemXML"
		Me.cmdWriteItemXML.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdWriteItemXML.Size = New System.Drawing.Size(137, 25)
		Me.cmdWriteItemXML.TabIndex = 263
		Me.cmdWriteItemXML.Text = "Write Item XML files"
		Me.ToolTip1.SetToolTip(Me.cmdWriteItemXML, "(Gold Edition or Better) (For Testing Only)")
		Me.cmdWriteItemXML.UseVisualStyleBackColor = False
		Me.chkAssemblyExpand1.BackColor = System.Drawing.SystemColors.Control
		Me.chkAssemblyExpand1.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkAssemblyExpand1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkAssemblyExpand1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkAssemblyExpand1.Location = New System.Drawing.Point(460, 408)
		Me.chkAssemblyExpand1.Name = "chkAssemblyExpand1"
		Me.chkAssemblyExpand1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkAssemblyExpand1.Size = New System.Drawing.Size(201, 17)
		Me.chkAssemblyExpand1.TabIndex = 262
		Me.chkAssemblyExpand1.Tag = "chkAssemblyExpand1"
		Me.chkAssemblyExpand1.Text = "Assembly Item - Use 1st Component"
		Me.ToolTip1.SetToolTip(Me.chkAssemblyExpand1, "Use 1st Component of Assembly (Platinum Edition or Better)  (For Testing Only)")
		Me.chkAssemblyExpand1.UseVisualStyleBackColor = False
		Me._fraBase_10.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_10.Controls.Add(Me.GroupBox17)
		Me._fraBase_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraBase_10.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_10.Name = "_fraBase_10"
		Me._fraBase_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_10.Size = New System.Drawing.Size(819, 505)
		Me._fraBase_10.TabIndex = 225
		Me._fraBase_10.TabStop = False
		Me.ToolTip1.SetToolTip(Me._fraBase_10, "Defines defaults for major cart types.")
		Me.GroupBox17.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox17.Controls.Add(Me.grpAggreageItems)
		Me.GroupBox17.Controls.Add(Me.chkItemCustomizationOpt4)
		Me.GroupBox17.Controls.Add(Me.lblItemCustomizationOpt4)
		Me.GroupBox17.Controls.Add(Me.txtItemCustomizationOpt4)
		Me.GroupBox17.Controls.Add(Me.chkItemCustomizationOpt3)
		Me.GroupBox17.Controls.Add(Me.lblItemCustomizationOpt3)
		Me.GroupBox17.Controls.Add(Me.txtItemCustomizationOpt3)
		Me.GroupBox17.Controls.Add(Me.chkItemCustomizationOpt1)
		Me.GroupBox17.Controls.Add(Me.chkItemCustomizationOpt2)
		Me.GroupBox17.Controls.Add(Me.lblItemCustomizationOpt2)
		Me.GroupBox17.Controls.Add(Me.txtItemCustomizationOpt2)
		Me.GroupBox17.Controls.Add(Me.lblItemCustomizationOpt1)
		Me.GroupBox17.Controls.Add(Me.txtItemCustomizationOpt1)
		Me.GroupBox17.Controls.Add(Me.cboItemNameCustomizationCF)
		Me.GroupBox17.Controls.Add(Me.Label60)
		Me.GroupBox17.Controls.Add(Me.txtItemNameCustomizationFFn)
		Me.GroupBox17.Controls.Add(Me.Label61)
		Me.GroupBox17.Controls.Add(Me.cboItemNameCustomization)
		Me.GroupBox17.Controls.Add(Me.Label62)
		Me.GroupBox17.Location = New System.Drawing.Point(1, 7)
		Me.GroupBox17.Name = "GroupBox17"
		Me.GroupBox17.Size = New System.Drawing.Size(816, 491)
		Me.GroupBox17.TabIndex = 1
		Me.GroupBox17.TabStop = False
		Me.GroupBox17.Text = "Item Customizations - Gold Edition or Better"
		Me.grpAggreageItems.Controls.Add(Me.Label68)
		Me.grpAggreageItems.Controls.Add(Me.cboItemAgrAction)
		Me.grpAggreageItems.Controls.Add(Me.Label67)
		Me.grpAggreageItems.Controls.Add(Me.cboItemAgrComponentID)
		Me.grpAggreageItems.Controls.Add(Me.Label66)
		Me.grpAggreageItems.Location = New System.Drawing.Point(18, 346)
		Me.grpAggreageItems.Name = "grpAggreageItems"
		Me.grpAggreageItems.Size = New System.Drawing.Size(729, 139)
		Me.grpAggreageItems.TabIndex = 443
		Me.grpAggreageItems.TabStop = False
		Me.grpAggreageItems.Text = "Master / Aggregate Items (Gold Edition or Better)"
		Me.ToolTip1.SetToolTip(Me.grpAggreageItems, "Some web items may be aggrates or having multiple items as part of or added to th" &
		"em.  This section provides some control on how these are to be handled.")
		Me.Label68.AutoSize = True
		Me.Label68.BackColor = System.Drawing.SystemColors.Control
		Me.Label68.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Label68.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label68.Location = New System.Drawing.Point(6, 22)
		Me.Label68.Name = "Label68"
		Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label68.Size = New System.Drawing.Size(136, 14)
		Me.Label68.TabIndex = 453
		Me.Label68.Text = "Master / Component Action"
		Me.Label68.Visible = False
		Me.cboItemAgrAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboItemAgrAction.FormattingEnabled = True
		Me.cboItemAgrAction.Items.AddRange(New Object(){"--NONE--", "Master Item Ignore ", "Master Item Set Price to 0", "Master Item data as Description Line ", "Component Items Ignore", "Component Items Set Price to 0", "Compoent Items as Description Line"})
		Me.cboItemAgrAction.Location = New System.Drawing.Point(9, 44)
		Me.cboItemAgrAction.Name = "cboItemAgrAction"
		Me.cboItemAgrAction.Size = New System.Drawing.Size(224, 22)
		Me.cboItemAgrAction.TabIndex = 452
		Me.cboItemAgrAction.Tag = "cboItemAgrAction"
		Me.Label67.AutoSize = True
		Me.Label67.BackColor = System.Drawing.SystemColors.Control
		Me.Label67.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Label67.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label67.Location = New System.Drawing.Point(272, 27)
		Me.Label67.Name = "Label67"
		Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label67.Size = New System.Drawing.Size(201, 14)
		Me.Label67.TabIndex = 450
		Me.Label67.Text = "Value of the IsComponent to be checked"
		Me.Label67.Visible = False
		Me.cboItemAgrComponentID.FormattingEnabled = True
		Me.cboItemAgrComponentID.Location = New System.Drawing.Point(275, 44)
		Me.cboItemAgrComponentID.Name = "cboItemAgrComponentID"
		Me.cboItemAgrComponentID.Size = New System.Drawing.Size(283, 22)
		Me.cboItemAgrComponentID.TabIndex = 449
		Me.cboItemAgrComponentID.Tag = "cboItemAgrComponentID"
		Me.cboItemAgrComponentID.Text = "Y, T, 1   -- Only the first character is checked."
		Me.ToolTip1.SetToolTip(Me.cboItemAgrComponentID, "Data to compare from your eCommerce system. .Wildcards are supported so those char" &
		"acters are not useable (*,#,?, etc.)")
		Me.Label66.AutoSize = True
		Me.Label66.BackColor = System.Drawing.SystemColors.Control
		Me.Label66.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.Label66.Font = New System.Drawing.Font("Arial", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label66.Location = New System.Drawing.Point(50, 105)
		Me.Label66.Name = "Label66"
		Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label66.Size = New System.Drawing.Size(460, 19)
		Me.Label66.TabIndex = 448
		Me.Label66.Text = "Components are identified via the Map Field IsComponent.  "
		Me.Label66.Visible = False
		Me.chkItemCustomizationOpt4.AutoSize = True
		Me.chkItemCustomizationOpt4.Location = New System.Drawing.Point(566, 207)
		Me.chkItemCustomizationOpt4.Name = "chkItemCustomizationOpt4"
		Me.chkItemCustomizationOpt4.Size = New System.Drawing.Size(152, 18)
		Me.chkItemCustomizationOpt4.TabIndex = 442
		Me.chkItemCustomizationOpt4.Tag = "chkItemCustomizationOpt4"
		Me.chkItemCustomizationOpt4.Text = "chkItemCustomizationOpt4"
		Me.chkItemCustomizationOpt4.UseVisualStyleBackColor = True
		Me.chkItemCustomizationOpt4.Visible = False
		Me.lblItemCustomizationOpt4.AutoSize = True
		Me.lblItemCustomizationOpt4.BackColor = System.Drawing.SystemColors.Control
		Me.lblItemCustomizationOpt4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblItemCustomizationOpt4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblItemCustomizationOpt4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblItemCustomizationOpt4.Location = New System.Drawing.Point(416, 188)
		Me.lblItemCustomizationOpt4.Name = "lblItemCustomizationOpt4"
		Me.lblItemCustomizationOpt4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblItemCustomizationOpt4.Size = New System.Drawing.Size(126, 14)
		Me.lblItemCustomizationOpt4.TabIndex = 441
		Me.lblItemCustomizationOpt4.Text = "lblItemCustomizationOpt4"
		Me.lblItemCustomizationOpt4.Visible = False
		Me.txtItemCustomizationOpt4.Location = New System.Drawing.Point(416, 207)
		Me.txtItemCustomizationOpt4.Name = "txtItemCustomizationOpt4"
		Me.txtItemCustomizationOpt4.Size = New System.Drawing.Size(125, 20)
		Me.txtItemCustomizationOpt4.TabIndex = 440
		Me.txtItemCustomizationOpt4.Tag = "txtItemCustomizationOpt4"
		Me.txtItemCustomizationOpt4.Visible = False
		Me.chkItemCustomizationOpt3.AutoSize = True
		Me.chkItemCustomizationOpt3.Location = New System.Drawing.Point(566, 153)
		Me.chkItemCustomizationOpt3.Name = "chkItemCustomizationOpt3"
		Me.chkItemCustomizationOpt3.Size = New System.Drawing.Size(152, 18)
		Me.chkItemCustomizationOpt3.TabIndex = 439
		Me.chkItemCustomizationOpt3.Tag = "chkItemCustomizationOpt3"
		Me.chkItemCustomizationOpt3.Text = "chkItemCustomizationOpt3"
		Me.chkItemCustomizationOpt3.UseVisualStyleBackColor = True
		Me.chkItemCustomizationOpt3.Visible = False
		Me.lblItemCustomizationOpt3.AutoSize = True
		Me.lblItemCustomizationOpt3.BackColor = System.Drawing.SystemColors.Control
		Me.lblItemCustomizationOpt3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.lblItemCustomizationOpt3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblItemCustomizationOpt3.ForeColor = System.Drawing.SystemColors.ControlText
	End Sub
#End Region 
End Class
