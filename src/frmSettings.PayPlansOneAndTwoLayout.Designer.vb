Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart5()
		Me._txtPickFldEndPos_3.Name = "_txtPickFldEndPos_3"
			Me._txtPickFldEndPos_3.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldEndPos_3.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldEndPos_3.TabIndex = 230
			Me._txtPickFldEndPos_3.Tag = "txtPickFldEndPos"
		ToolTip1.SetToolTip(Me._txtPickFldEndPos_3, "Order in the file")
		Me._txtPickFldEndPos_2.AcceptsReturn = True
			Me._txtPickFldEndPos_2.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldEndPos_2.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldEndPos_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldEndPos_2.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldEndPos.SetIndex(Me._txtPickFldEndPos_2, CType(2, Short))
			Me._txtPickFldEndPos_2.Location = New System.Drawing.Point(152, 96)
			Me._txtPickFldEndPos_2.MaxLength = 0
			Me._txtPickFldEndPos_2.Name = "_txtPickFldEndPos_2"
			Me._txtPickFldEndPos_2.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldEndPos_2.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldEndPos_2.TabIndex = 228
			Me._txtPickFldEndPos_2.Tag = "txtPickFldEndPos"
		ToolTip1.SetToolTip(Me._txtPickFldEndPos_2, "Order in the file")
		Me._txtPickFldEndPos_1.AcceptsReturn = True
			Me._txtPickFldEndPos_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldEndPos_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldEndPos_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldEndPos_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldEndPos.SetIndex(Me._txtPickFldEndPos_1, CType(1, Short))
			Me._txtPickFldEndPos_1.Location = New System.Drawing.Point(152, 72)
			Me._txtPickFldEndPos_1.MaxLength = 0
			Me._txtPickFldEndPos_1.Name = "_txtPickFldEndPos_1"
			Me._txtPickFldEndPos_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldEndPos_1.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldEndPos_1.TabIndex = 226
			Me._txtPickFldEndPos_1.Tag = "txtPickFldEndPos"
		ToolTip1.SetToolTip(Me._txtPickFldEndPos_1, "Order in the file")
		Me._txtPickFldEndPos_0.AcceptsReturn = True
			Me._txtPickFldEndPos_0.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldEndPos_0.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldEndPos_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldEndPos_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldEndPos.SetIndex(Me._txtPickFldEndPos_0, CType(0, Short))
			Me._txtPickFldEndPos_0.Location = New System.Drawing.Point(152, 48)
			Me._txtPickFldEndPos_0.MaxLength = 0
			Me._txtPickFldEndPos_0.Name = "_txtPickFldEndPos_0"
			Me._txtPickFldEndPos_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldEndPos_0.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldEndPos_0.TabIndex = 224
			Me._txtPickFldEndPos_0.Tag = "txtPickFldEndPos"
		ToolTip1.SetToolTip(Me._txtPickFldEndPos_0, "Order in the file")
		Me._txtPickFldOrder_3.AcceptsReturn = True
			Me._txtPickFldOrder_3.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldOrder_3.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldOrder_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldOrder_3.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldOrder.SetIndex(Me._txtPickFldOrder_3, CType(3, Short))
			Me._txtPickFldOrder_3.Location = New System.Drawing.Point(104, 120)
			Me._txtPickFldOrder_3.MaxLength = 0
			Me._txtPickFldOrder_3.Name = "_txtPickFldOrder_3"
			Me._txtPickFldOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldOrder_3.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldOrder_3.TabIndex = 229
			Me._txtPickFldOrder_3.Tag = "txtPickFldOrder"
		ToolTip1.SetToolTip(Me._txtPickFldOrder_3, "Order in the file")
		Me._txtPickFldOrder_0.AcceptsReturn = True
			Me._txtPickFldOrder_0.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldOrder_0.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldOrder_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldOrder_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldOrder.SetIndex(Me._txtPickFldOrder_0, CType(0, Short))
			Me._txtPickFldOrder_0.Location = New System.Drawing.Point(104, 48)
			Me._txtPickFldOrder_0.MaxLength = 0
			Me._txtPickFldOrder_0.Name = "_txtPickFldOrder_0"
			Me._txtPickFldOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldOrder_0.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldOrder_0.TabIndex = 223
			Me._txtPickFldOrder_0.Tag = "txtPickFldOrder"
		ToolTip1.SetToolTip(Me._txtPickFldOrder_0, "Order in the file")
		Me._txtPickFldOrder_1.AcceptsReturn = True
			Me._txtPickFldOrder_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldOrder_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldOrder_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldOrder_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldOrder.SetIndex(Me._txtPickFldOrder_1, CType(1, Short))
			Me._txtPickFldOrder_1.Location = New System.Drawing.Point(104, 72)
			Me._txtPickFldOrder_1.MaxLength = 0
			Me._txtPickFldOrder_1.Name = "_txtPickFldOrder_1"
			Me._txtPickFldOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldOrder_1.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldOrder_1.TabIndex = 225
			Me._txtPickFldOrder_1.Tag = "txtPickFldOrder"
		ToolTip1.SetToolTip(Me._txtPickFldOrder_1, "Order in the file")
		Me._txtPickFldOrder_2.AcceptsReturn = True
			Me._txtPickFldOrder_2.BackColor = System.Drawing.SystemColors.Window
			Me._txtPickFldOrder_2.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPickFldOrder_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPickFldOrder_2.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPickFldOrder.SetIndex(Me._txtPickFldOrder_2, CType(2, Short))
			Me._txtPickFldOrder_2.Location = New System.Drawing.Point(104, 96)
			Me._txtPickFldOrder_2.MaxLength = 0
			Me._txtPickFldOrder_2.Name = "_txtPickFldOrder_2"
			Me._txtPickFldOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPickFldOrder_2.Size = New System.Drawing.Size(33, 20)
		Me._txtPickFldOrder_2.TabIndex = 227
			Me._txtPickFldOrder_2.Tag = "txtPickFldOrder"
		ToolTip1.SetToolTip(Me._txtPickFldOrder_2, "Order in the file")
		Me.chkPickExcpOnlySameVendor.BackColor = System.Drawing.SystemColors.Control
			Me.chkPickExcpOnlySameVendor.Cursor = System.Windows.Forms.Cursors.Default
			Me.chkPickExcpOnlySameVendor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me.chkPickExcpOnlySameVendor.ForeColor = System.Drawing.SystemColors.ControlText
			Me.chkPickExcpOnlySameVendor.Location = New System.Drawing.Point(8, 16)
			Me.chkPickExcpOnlySameVendor.Name = "chkPickExcpOnlySameVendor"
			Me.chkPickExcpOnlySameVendor.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me.chkPickExcpOnlySameVendor.Size = New System.Drawing.Size(161, 21)
		Me.chkPickExcpOnlySameVendor.TabIndex = 219
			Me.chkPickExcpOnlySameVendor.Tag = "chkPickExcpOnlySameVendor"
			Me.chkPickExcpOnlySameVendor.Text = "Must be Same Vendor and not blank"
		ToolTip1.SetToolTip(Me.chkPickExcpOnlySameVendor, "Only the same Prefered Vendor and cannot have NO vendor")
			Me.chkPickExcpOnlySameVendor.UseVisualStyleBackColor = False
		Me._fraPayPlan_1.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayPlan_1.Controls.Add(Me._txtPayPlanTrnsNoPrefix_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboPayPlanCustomerType_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboPayPlanCustomerTerms_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboSpecClass_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboSpecAccntAR_1)
			Me._fraPayPlan_1.Controls.Add(Me._txtSpecNextInstall2_1)
			Me._fraPayPlan_1.Controls.Add(Me._txtSpecNextInstall1_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboSpecTrnsType_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboSpecRep_1)
			Me._fraPayPlan_1.Controls.Add(Me._cboSpecTemplate_1)
			Me._fraPayPlan_1.Controls.Add(Me._fraPayDate_1)
			Me._fraPayPlan_1.Controls.Add(Me._fraPayDiv_1)
			Me._fraPayPlan_1.Controls.Add(Me._optSpecialProcessNoOfTransBasedOn1st_1)
			Me._fraPayPlan_1.Controls.Add(Me._chkSpecialProcNoOfTrans_1)
			Me._fraPayPlan_1.Controls.Add(Me._txtSpecialValue_1)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_48)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_47)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_46)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_28)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_27)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_26)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_24)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_23)
			Me._fraPayPlan_1.Controls.Add(Me._lbl_22)
			Me._fraPayPlan_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayPlan_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayPlan.SetIndex(Me._fraPayPlan_1, CType(1, Short))
			Me._fraPayPlan_1.Location = New System.Drawing.Point(8, 216)
			Me._fraPayPlan_1.Name = "_fraPayPlan_1"
			Me._fraPayPlan_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraPayPlan_1.Size = New System.Drawing.Size(785, 193)
		Me._fraPayPlan_1.TabIndex = 287
			Me._fraPayPlan_1.TabStop = False
			Me._fraPayPlan_1.Text = "Special Processing (from the Speicial Processing Field in the map and data)"
		ToolTip1.SetToolTip(Me._fraPayPlan_1, "(Gold Edition or Better)")
		Me._txtPayPlanTrnsNoPrefix_1.AcceptsReturn = True
			Me._txtPayPlanTrnsNoPrefix_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtPayPlanTrnsNoPrefix_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPayPlanTrnsNoPrefix_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPayPlanTrnsNoPrefix_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPayPlanTrnsNoPrefix.SetIndex(Me._txtPayPlanTrnsNoPrefix_1, CType(1, Short))
			Me._txtPayPlanTrnsNoPrefix_1.Location = New System.Drawing.Point(584, 40)
			Me._txtPayPlanTrnsNoPrefix_1.MaxLength = 0
			Me._txtPayPlanTrnsNoPrefix_1.Name = "_txtPayPlanTrnsNoPrefix_1"
			Me._txtPayPlanTrnsNoPrefix_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPayPlanTrnsNoPrefix_1.Size = New System.Drawing.Size(97, 20)
		Me._txtPayPlanTrnsNoPrefix_1.TabIndex = 376
			Me._txtPayPlanTrnsNoPrefix_1.Tag = "txtPayPlanTrnsNoPrefix"
		ToolTip1.SetToolTip(Me._txtPayPlanTrnsNoPrefix_1, "This will be appended to the beginning of the QB transaction #. Use -- Blank -- t" &
			"o not use the defailt or -- to use the default")
		Me._cboPayPlanCustomerType_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboPayPlanCustomerType_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboPayPlanCustomerType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboPayPlanCustomerType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboPayPlanCustomerType_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboPayPlanCustomerType.SetIndex(Me._cboPayPlanCustomerType_1, CType(1, Short))
			Me._cboPayPlanCustomerType_1.Location = New System.Drawing.Point(584, 88)
			Me._cboPayPlanCustomerType_1.Name = "_cboPayPlanCustomerType_1"
			Me._cboPayPlanCustomerType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboPayPlanCustomerType_1.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerType_1.TabIndex = 373
			Me._cboPayPlanCustomerType_1.Tag = "cboPayPlanCustomerType"
			Me._cboPayPlanCustomerTerms_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboPayPlanCustomerTerms_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboPayPlanCustomerTerms_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboPayPlanCustomerTerms_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboPayPlanCustomerTerms_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboPayPlanCustomerTerms.SetIndex(Me._cboPayPlanCustomerTerms_1, CType(1, Short))
			Me._cboPayPlanCustomerTerms_1.Location = New System.Drawing.Point(584, 128)
			Me._cboPayPlanCustomerTerms_1.Name = "_cboPayPlanCustomerTerms_1"
			Me._cboPayPlanCustomerTerms_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboPayPlanCustomerTerms_1.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerTerms_1.TabIndex = 372
			Me._cboPayPlanCustomerTerms_1.Tag = "cboPayPlanCustomerTerms"
			Me._cboSpecClass_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboSpecClass_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboSpecClass_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboSpecClass_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboSpecClass_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboSpecClass.SetIndex(Me._cboSpecClass_1, CType(1, Short))
			Me._cboSpecClass_1.Location = New System.Drawing.Point(304, 128)
			Me._cboSpecClass_1.Name = "_cboSpecClass_1"
			Me._cboSpecClass_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboSpecClass_1.Size = New System.Drawing.Size(233, 22)
		Me._cboSpecClass_1.TabIndex = 306
			Me._cboSpecClass_1.Tag = "cboSpecClass"
			Me._cboSpecAccntAR_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboSpecAccntAR_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboSpecAccntAR_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboSpecAccntAR_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboSpecAccntAR_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboSpecAccntAR.SetIndex(Me._cboSpecAccntAR_1, CType(1, Short))
			Me._cboSpecAccntAR_1.Location = New System.Drawing.Point(304, 88)
			Me._cboSpecAccntAR_1.Name = "_cboSpecAccntAR_1"
			Me._cboSpecAccntAR_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboSpecAccntAR_1.Size = New System.Drawing.Size(233, 22)
		Me._cboSpecAccntAR_1.TabIndex = 305
			Me._cboSpecAccntAR_1.Tag = "cboSpecAccntAR"
			Me._txtSpecNextInstall2_1.AcceptsReturn = True
			Me._txtSpecNextInstall2_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtSpecNextInstall2_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtSpecNextInstall2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtSpecNextInstall2_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtSpecNextInstall2.SetIndex(Me._txtSpecNextInstall2_1, CType(1, Short))
			Me._txtSpecNextInstall2_1.Location = New System.Drawing.Point(96, 160)
			Me._txtSpecNextInstall2_1.MaxLength = 0
			Me._txtSpecNextInstall2_1.Name = "_txtSpecNextInstall2_1"
			Me._txtSpecNextInstall2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtSpecNextInstall2_1.Size = New System.Drawing.Size(177, 20)
		Me._txtSpecNextInstall2_1.TabIndex = 304
			Me._txtSpecNextInstall2_1.Tag = "txtSpecNextInstall2"
			Me._txtSpecNextInstall2_1.Text = "$%amt% on %date%"
		ToolTip1.SetToolTip(Me._txtSpecNextInstall2_1, "Subsequent line of text")
			Me._txtSpecNextInstall1_1.AcceptsReturn = True
			Me._txtSpecNextInstall1_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtSpecNextInstall1_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtSpecNextInstall1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtSpecNextInstall1_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtSpecNextInstall1.SetIndex(Me._txtSpecNextInstall1_1, CType(1, Short))
			Me._txtSpecNextInstall1_1.Location = New System.Drawing.Point(96, 136)
			Me._txtSpecNextInstall1_1.MaxLength = 0
			Me._txtSpecNextInstall1_1.Name = "_txtSpecNextInstall1_1"
			Me._txtSpecNextInstall1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtSpecNextInstall1_1.Size = New System.Drawing.Size(177, 20)
		Me._txtSpecNextInstall1_1.TabIndex = 303
			Me._txtSpecNextInstall1_1.Tag = "txtSpecNextInstall1"
			Me._txtSpecNextInstall1_1.Text = "Next Installs is as follows:"
		ToolTip1.SetToolTip(Me._txtSpecNextInstall1_1, "First Line of text")
			Me._cboSpecTrnsType_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboSpecTrnsType_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboSpecTrnsType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboSpecTrnsType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboSpecTrnsType_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboSpecTrnsType.SetIndex(Me._cboSpecTrnsType_1, CType(1, Short))
			Me._cboSpecTrnsType_1.Items.AddRange(New Object(){"Invoice"})
			Me._cboSpecTrnsType_1.Location = New System.Drawing.Point(16, 88)
			Me._cboSpecTrnsType_1.Name = "_cboSpecTrnsType_1"
			Me._cboSpecTrnsType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboSpecTrnsType_1.Size = New System.Drawing.Size(73, 22)
		Me._cboSpecTrnsType_1.TabIndex = 302
			Me._cboSpecRep_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboSpecRep_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboSpecRep_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboSpecRep_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboSpecRep_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboSpecRep.SetIndex(Me._cboSpecRep_1, CType(1, Short))
			Me._cboSpecRep_1.Location = New System.Drawing.Point(16, 136)
			Me._cboSpecRep_1.Name = "_cboSpecRep_1"
			Me._cboSpecRep_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboSpecRep_1.Size = New System.Drawing.Size(73, 22)
		Me._cboSpecRep_1.TabIndex = 301
			Me._cboSpecRep_1.Tag = "cboSpecRep"
		ToolTip1.SetToolTip(Me._cboSpecRep_1, "Use this rep if the condition is true")
			Me._cboSpecTemplate_1.BackColor = System.Drawing.SystemColors.Window
			Me._cboSpecTemplate_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboSpecTemplate_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
			Me._cboSpecTemplate_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboSpecTemplate_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboSpecTemplate.SetIndex(Me._cboSpecTemplate_1, CType(1, Short))
			Me._cboSpecTemplate_1.Location = New System.Drawing.Point(96, 88)
			Me._cboSpecTemplate_1.Name = "_cboSpecTemplate_1"
			Me._cboSpecTemplate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboSpecTemplate_1.Size = New System.Drawing.Size(177, 22)
		Me._cboSpecTemplate_1.TabIndex = 300
			Me._cboSpecTemplate_1.Tag = "cboSpecTemplate"
		Me._fraPayDate_1.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayDate_1.Controls.Add(Me._optSpecialProcessingIncrDateDay_1)
			Me._fraPayDate_1.Controls.Add(Me._optSpecialProcessingIncrDateWk_1)
			Me._fraPayDate_1.Controls.Add(Me._txtSpecialProcessingIncr_1)
			Me._fraPayDate_1.Controls.Add(Me._optSpecialProcessingIncrDateMo_1)
			Me._fraPayDate_1.Controls.Add(Me._optSpecialProcessingIncrNone_1)
			Me._fraPayDate_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayDate_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayDate.SetIndex(Me._fraPayDate_1, CType(1, Short))
			Me._fraPayDate_1.Location = New System.Drawing.Point(408, 16)
			Me._fraPayDate_1.Name = "_fraPayDate_1"
			Me._fraPayDate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraPayDate_1.Size = New System.Drawing.Size(169, 49)
		Me._fraPayDate_1.TabIndex = 294
			Me._fraPayDate_1.TabStop = False
			Me._fraPayDate_1.Text = "Date Increment by    #"
		ToolTip1.SetToolTip(Me._fraPayDate_1, "The dateof additional transactions is incremented by this amount ")
			Me._optSpecialProcessingIncrDateDay_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessingIncrDateDay_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessingIncrDateDay_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessingIncrDateDay_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessingIncrDateDay.SetIndex(Me._optSpecialProcessingIncrDateDay_1, CType(1, Short))
			Me._optSpecialProcessingIncrDateDay_1.Location = New System.Drawing.Point(8, 16)
			Me._optSpecialProcessingIncrDateDay_1.Name = "_optSpecialProcessingIncrDateDay_1"
			Me._optSpecialProcessingIncrDateDay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessingIncrDateDay_1.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateDay_1.TabIndex = 299
			Me._optSpecialProcessingIncrDateDay_1.TabStop = True
			Me._optSpecialProcessingIncrDateDay_1.Tag = "optSpecialProcessingIncrDateDay"
			Me._optSpecialProcessingIncrDateDay_1.Text = "Day"
			Me._optSpecialProcessingIncrDateDay_1.UseVisualStyleBackColor = False
			Me._optSpecialProcessingIncrDateWk_0.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessingIncrDateWk_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessingIncrDateWk_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessingIncrDateWk_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessingIncrDateWk.SetIndex(Me._optSpecialProcessingIncrDateWk_0, CType(0, Short))
			Me._optSpecialProcessingIncrDateWk_0.Location = New System.Drawing.Point(104, 32)
			Me._optSpecialProcessingIncrDateWk_0.Name = "_optSpecialProcessingIncrDateWk_0"
			Me._optSpecialProcessingIncrDateWk_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessingIncrDateWk_0.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateWk_0.TabIndex = 298
			Me._optSpecialProcessingIncrDateWk_0.TabStop = True
			Me._optSpecialProcessingIncrDateWk_0.Tag = "optSpecialProcessingIncrDateWk"
			Me._optSpecialProcessingIncrDateWk_0.Text = "Week"
			Me._optSpecialProcessingIncrDateWk_0.UseVisualStyleBackColor = False
			Me._txtSpecialProcessingIncr_1.AcceptsReturn = True
			Me._txtSpecialProcessingIncr_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtSpecialProcessingIncr_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtSpecialProcessingIncr_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtSpecialProcessingIncr_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtSpecialProcessingIncr.SetIndex(Me._txtSpecialProcessingIncr_1, CType(1, Short))
			Me._txtSpecialProcessingIncr_1.Location = New System.Drawing.Point(64, 16)
			Me._txtSpecialProcessingIncr_1.MaxLength = 0
			Me._txtSpecialProcessingIncr_1.Name = "_txtSpecialProcessingIncr_1"
			Me._txtSpecialProcessingIncr_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtSpecialProcessingIncr_1.Size = New System.Drawing.Size(25, 20)
		Me._txtSpecialProcessingIncr_1.TabIndex = 297
			Me._txtSpecialProcessingIncr_1.Tag = "txtSpecialProcessingIncr"
			Me._txtSpecialProcessingIncr_1.Text = "1"
		ToolTip1.SetToolTip(Me._txtSpecialProcessingIncr_1, "How Many of the units to the left")
			Me._optSpecialProcessingIncrDateMo_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessingIncrDateMo_1.Checked = True
			Me._optSpecialProcessingIncrDateMo_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessingIncrDateMo_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessingIncrDateMo_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessingIncrDateMo.SetIndex(Me._optSpecialProcessingIncrDateMo_1, CType(1, Short))
			Me._optSpecialProcessingIncrDateMo_1.Location = New System.Drawing.Point(8, 32)
			Me._optSpecialProcessingIncrDateMo_1.Name = "_optSpecialProcessingIncrDateMo_1"
			Me._optSpecialProcessingIncrDateMo_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessingIncrDateMo_1.Size = New System.Drawing.Size(57, 13)
		Me._optSpecialProcessingIncrDateMo_1.TabIndex = 296
			Me._optSpecialProcessingIncrDateMo_1.TabStop = True
			Me._optSpecialProcessingIncrDateMo_1.Tag = "optSpecialProcessingIncrDateMo"
			Me._optSpecialProcessingIncrDateMo_1.Text = "Month"
			Me._optSpecialProcessingIncrDateMo_1.UseVisualStyleBackColor = False
			Me._optSpecialProcessingIncrNone_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessingIncrNone_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessingIncrNone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessingIncrNone_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessingIncrNone.SetIndex(Me._optSpecialProcessingIncrNone_1, CType(1, Short))
			Me._optSpecialProcessingIncrNone_1.Location = New System.Drawing.Point(104, 16)
			Me._optSpecialProcessingIncrNone_1.Name = "_optSpecialProcessingIncrNone_1"
			Me._optSpecialProcessingIncrNone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessingIncrNone_1.Size = New System.Drawing.Size(49, 13)
		Me._optSpecialProcessingIncrNone_1.TabIndex = 295
			Me._optSpecialProcessingIncrNone_1.TabStop = True
			Me._optSpecialProcessingIncrNone_1.Tag = "optSpecialProcessingIncrNone"
			Me._optSpecialProcessingIncrNone_1.Text = "None"
			Me._optSpecialProcessingIncrNone_1.UseVisualStyleBackColor = False
			Me._fraPayDiv_1.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayDiv_1.Controls.Add(Me._optSpecialProcDividePriceAmt_1)
			Me._fraPayDiv_1.Controls.Add(Me._optSpecialProcDivideQty_1)
			Me._fraPayDiv_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayDiv_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayDiv.SetIndex(Me._fraPayDiv_1, CType(1, Short))
			Me._fraPayDiv_1.Location = New System.Drawing.Point(304, 16)
			Me._fraPayDiv_1.Name = "_fraPayDiv_1"
			Me._fraPayDiv_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraPayDiv_1.Size = New System.Drawing.Size(105, 49)
		Me._fraPayDiv_1.TabIndex = 291
			Me._fraPayDiv_1.TabStop = False
			Me._fraPayDiv_1.Text = "What to Divide"
			Me._optSpecialProcDividePriceAmt_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcDividePriceAmt_1.Checked = True
			Me._optSpecialProcDividePriceAmt_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcDividePriceAmt_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcDividePriceAmt_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcDividePriceAmt.SetIndex(Me._optSpecialProcDividePriceAmt_1, CType(1, Short))
			Me._optSpecialProcDividePriceAmt_1.Location = New System.Drawing.Point(8, 32)
			Me._optSpecialProcDividePriceAmt_1.Name = "_optSpecialProcDividePriceAmt_1"
			Me._optSpecialProcDividePriceAmt_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcDividePriceAmt_1.Size = New System.Drawing.Size(73, 13)
		Me._optSpecialProcDividePriceAmt_1.TabIndex = 293
			Me._optSpecialProcDividePriceAmt_1.TabStop = True
			Me._optSpecialProcDividePriceAmt_1.Tag = "optSpecialProcDividePriceAmt"
			Me._optSpecialProcDividePriceAmt_1.Text = "Price / Amt"
			Me._optSpecialProcDividePriceAmt_1.UseVisualStyleBackColor = False
			Me._optSpecialProcDivideQty_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcDivideQty_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcDivideQty_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcDivideQty_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcDivideQty.SetIndex(Me._optSpecialProcDivideQty_1, CType(1, Short))
			Me._optSpecialProcDivideQty_1.Location = New System.Drawing.Point(8, 16)
			Me._optSpecialProcDivideQty_1.Name = "_optSpecialProcDivideQty_1"
			Me._optSpecialProcDivideQty_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcDivideQty_1.Size = New System.Drawing.Size(41, 13)
		Me._optSpecialProcDivideQty_1.TabIndex = 292
			Me._optSpecialProcDivideQty_1.TabStop = True
			Me._optSpecialProcDivideQty_1.Tag = "optSpecialProcDivideQty"
			Me._optSpecialProcDivideQty_1.Text = "Qty"
			Me._optSpecialProcDivideQty_1.UseVisualStyleBackColor = False
			Me._optSpecialProcessNoOfTransBasedOn1st_1.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Checked = True
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessNoOfTransBasedOn1st_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessNoOfTransBasedOn1st.SetIndex(Me._optSpecialProcessNoOfTransBasedOn1st_1, CType(1, Short))
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Location = New System.Drawing.Point(80, 32)
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Name = "_optSpecialProcessNoOfTransBasedOn1st_1"
			Me._optSpecialProcessNoOfTransBasedOn1st_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Size = New System.Drawing.Size(193, 17)
		Me._optSpecialProcessNoOfTransBasedOn1st_1.TabIndex = 290
			Me._optSpecialProcessNoOfTransBasedOn1st_1.TabStop = True
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Tag = "optSpecialProcessNoOfTransBasedOn1st"
			Me._optSpecialProcessNoOfTransBasedOn1st_1.Text = "Base on 1st Item + Tax + Shipping"
			Me._optSpecialProcessNoOfTransBasedOn1st_1.UseVisualStyleBackColor = False
			Me._chkSpecialProcNoOfTrans_1.BackColor = System.Drawing.SystemColors.Control
			Me._chkSpecialProcNoOfTrans_1.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkSpecialProcNoOfTrans_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkSpecialProcNoOfTrans_1.ForeColor = System.Drawing.SystemColors.ControlText
			Me.chkSpecialProcNoOfTrans.SetIndex(Me._chkSpecialProcNoOfTrans_1, CType(1, Short))
			Me._chkSpecialProcNoOfTrans_1.Location = New System.Drawing.Point(80, 16)
			Me._chkSpecialProcNoOfTrans_1.Name = "_chkSpecialProcNoOfTrans_1"
			Me._chkSpecialProcNoOfTrans_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkSpecialProcNoOfTrans_1.Size = New System.Drawing.Size(217, 17)
		Me._chkSpecialProcNoOfTrans_1.TabIndex = 289
			Me._chkSpecialProcNoOfTrans_1.Tag = "chkSpecialProcNoOfTrans"
			Me._chkSpecialProcNoOfTrans_1.Text = "Number of Sales Transactions to create"
		ToolTip1.SetToolTip(Me._chkSpecialProcNoOfTrans_1, "Create this many trans dividing the Qty by this number")
			Me._chkSpecialProcNoOfTrans_1.UseVisualStyleBackColor = False
			Me._txtSpecialValue_1.AcceptsReturn = True
			Me._txtSpecialValue_1.BackColor = System.Drawing.SystemColors.Window
			Me._txtSpecialValue_1.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtSpecialValue_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtSpecialValue_1.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtSpecialValue.SetIndex(Me._txtSpecialValue_1, CType(1, Short))
			Me._txtSpecialValue_1.Location = New System.Drawing.Point(16, 32)
			Me._txtSpecialValue_1.MaxLength = 0
			Me._txtSpecialValue_1.Name = "_txtSpecialValue_1"
			Me._txtSpecialValue_1.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtSpecialValue_1.Size = New System.Drawing.Size(49, 20)
		Me._txtSpecialValue_1.TabIndex = 288
			Me._txtSpecialValue_1.Tag = "txtSpecialValue"
		ToolTip1.SetToolTip(Me._txtSpecialValue_1, "The the Special Processing value is this then do the functions indicated")
			Me._lbl_48.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_48.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_48.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_48, CType(48, Short))
			Me._lbl_48.Location = New System.Drawing.Point(584, 24)
			Me._lbl_48.Name = "_lbl_48"
			Me._lbl_48.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_48.Size = New System.Drawing.Size(153, 17)
		Me._lbl_48.TabIndex = 377
			Me._lbl_48.Text = "Transaction Prefix Override"
			Me._lbl_47.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_47.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_47, CType(47, Short))
			Me._lbl_47.Location = New System.Drawing.Point(584, 72)
			Me._lbl_47.Name = "_lbl_47"
			Me._lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_47.Size = New System.Drawing.Size(177, 17)
		Me._lbl_47.TabIndex = 375
			Me._lbl_47.Text = "Customer Type (For New Customers)"
			Me._lbl_46.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_46.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_46.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_46, CType(46, Short))
			Me._lbl_46.Location = New System.Drawing.Point(584, 112)
			Me._lbl_46.Name = "_lbl_46"
			Me._lbl_46.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_46.Size = New System.Drawing.Size(153, 17)
		Me._lbl_46.TabIndex = 374
			Me._lbl_46.Text = "Terms (For New Customers)"
			Me._lbl_28.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_28.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_28.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_28, CType(28, Short))
			Me._lbl_28.Location = New System.Drawing.Point(304, 112)
			Me._lbl_28.Name = "_lbl_28"
			Me._lbl_28.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_28.Size = New System.Drawing.Size(41, 17)
		Me._lbl_28.TabIndex = 312
			Me._lbl_28.Text = "Class"
			Me._lbl_27.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_27.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_27.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_27, CType(27, Short))
			Me._lbl_27.Location = New System.Drawing.Point(304, 72)
			Me._lbl_27.Name = "_lbl_27"
			Me._lbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_27.Size = New System.Drawing.Size(41, 17)
		Me._lbl_27.TabIndex = 311
			Me._lbl_27.Text = "AR Account"
			Me._lbl_26.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_26.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_26, CType(26, Short))
			Me._lbl_26.Location = New System.Drawing.Point(280, 160)
			Me._lbl_26.Name = "_lbl_26"
			Me._lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_26.Size = New System.Drawing.Size(97, 17)
		Me._lbl_26.TabIndex = 310
			Me._lbl_26.Text = "subsequent lines"
		ToolTip1.SetToolTip(Me._lbl_26, "Value of the Special Processing field")
			Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_24, CType(24, Short))
			Me._lbl_24.Location = New System.Drawing.Point(16, 120)
			Me._lbl_24.Name = "_lbl_24"
			Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_24.Size = New System.Drawing.Size(257, 17)
		Me._lbl_24.TabIndex = 309
			Me._lbl_24.Text = "Rep                    Wording  (First len then subsequent)"
		ToolTip1.SetToolTip(Me._lbl_24, "Value of the Special Processing field")
			Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_23, CType(23, Short))
			Me._lbl_23.Location = New System.Drawing.Point(16, 72)
			Me._lbl_23.Name = "_lbl_23"
			Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_23.Size = New System.Drawing.Size(257, 17)
		Me._lbl_23.TabIndex = 308
			Me._lbl_23.Text = "Trans Type        Template"
		ToolTip1.SetToolTip(Me._lbl_23, "Value of the Special Processing field")
			Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
			Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
			Me._lbl_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
			Me.lbl.SetIndex(Me._lbl_22, CType(22, Short))
			Me._lbl_22.Location = New System.Drawing.Point(16, 16)
			Me._lbl_22.Name = "_lbl_22"
			Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._lbl_22.Size = New System.Drawing.Size(41, 17)
		Me._lbl_22.TabIndex = 307
			Me._lbl_22.Text = "Value"
		ToolTip1.SetToolTip(Me._lbl_22, "Value of the Special Processing field")
			Me._fraPayPlan_0.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayPlan_0.Controls.Add(Me._txtPayPlanTrnsNoPrefix_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboPayPlanCustomerTerms_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboPayPlanCustomerType_0)
			Me._fraPayPlan_0.Controls.Add(Me._txtSpecialValue_0)
			Me._fraPayPlan_0.Controls.Add(Me._chkSpecialProcNoOfTrans_0)
			Me._fraPayPlan_0.Controls.Add(Me._optSpecialProcessNoOfTransBasedOn1st_0)
			Me._fraPayPlan_0.Controls.Add(Me._fraPayDiv_0)
			Me._fraPayPlan_0.Controls.Add(Me._fraPayDate_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboSpecTemplate_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboSpecRep_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboSpecTrnsType_0)
			Me._fraPayPlan_0.Controls.Add(Me._txtSpecNextInstall1_0)
			Me._fraPayPlan_0.Controls.Add(Me._txtSpecNextInstall2_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboSpecAccntAR_0)
			Me._fraPayPlan_0.Controls.Add(Me._cboSpecClass_0)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_52)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_45)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_44)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_10)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_12)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_13)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_14)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_16)
			Me._fraPayPlan_0.Controls.Add(Me._lbl_21)
			Me._fraPayPlan_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayPlan_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayPlan.SetIndex(Me._fraPayPlan_0, CType(0, Short))
			Me._fraPayPlan_0.Location = New System.Drawing.Point(8, 16)
			Me._fraPayPlan_0.Name = "_fraPayPlan_0"
			Me._fraPayPlan_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraPayPlan_0.Size = New System.Drawing.Size(785, 193)
		Me._fraPayPlan_0.TabIndex = 261
			Me._fraPayPlan_0.TabStop = False
			Me._fraPayPlan_0.Text = "Special Processing (from the Speicial Processing Field in the map and data)"
		ToolTip1.SetToolTip(Me._fraPayPlan_0, "(Gold Edition or Better)")
		Me._txtPayPlanTrnsNoPrefix_0.AcceptsReturn = True
			Me._txtPayPlanTrnsNoPrefix_0.BackColor = System.Drawing.SystemColors.Window
			Me._txtPayPlanTrnsNoPrefix_0.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtPayPlanTrnsNoPrefix_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtPayPlanTrnsNoPrefix_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtPayPlanTrnsNoPrefix.SetIndex(Me._txtPayPlanTrnsNoPrefix_0, CType(0, Short))
			Me._txtPayPlanTrnsNoPrefix_0.Location = New System.Drawing.Point(584, 40)
			Me._txtPayPlanTrnsNoPrefix_0.MaxLength = 0
			Me._txtPayPlanTrnsNoPrefix_0.Name = "_txtPayPlanTrnsNoPrefix_0"
			Me._txtPayPlanTrnsNoPrefix_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtPayPlanTrnsNoPrefix_0.Size = New System.Drawing.Size(97, 20)
		Me._txtPayPlanTrnsNoPrefix_0.TabIndex = 370
			Me._txtPayPlanTrnsNoPrefix_0.Tag = "txtPayPlanTrnsNoPrefix"
		ToolTip1.SetToolTip(Me._txtPayPlanTrnsNoPrefix_0, "This will be appended to the beginning of the QB transaction #. Use -- Blank -- t" &
			"o not use the defailt or -- to use the default")
		Me._cboPayPlanCustomerTerms_0.BackColor = System.Drawing.SystemColors.Window
			Me._cboPayPlanCustomerTerms_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboPayPlanCustomerTerms_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboPayPlanCustomerTerms_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboPayPlanCustomerTerms_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboPayPlanCustomerTerms.SetIndex(Me._cboPayPlanCustomerTerms_0, CType(0, Short))
			Me._cboPayPlanCustomerTerms_0.Location = New System.Drawing.Point(584, 128)
			Me._cboPayPlanCustomerTerms_0.Name = "_cboPayPlanCustomerTerms_0"
			Me._cboPayPlanCustomerTerms_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboPayPlanCustomerTerms_0.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerTerms_0.TabIndex = 367
			Me._cboPayPlanCustomerTerms_0.Tag = "cboPayPlanCustomerTerms"
			Me._cboPayPlanCustomerType_0.BackColor = System.Drawing.SystemColors.Window
			Me._cboPayPlanCustomerType_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._cboPayPlanCustomerType_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
			Me._cboPayPlanCustomerType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._cboPayPlanCustomerType_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.cboPayPlanCustomerType.SetIndex(Me._cboPayPlanCustomerType_0, CType(0, Short))
			Me._cboPayPlanCustomerType_0.Location = New System.Drawing.Point(584, 88)
			Me._cboPayPlanCustomerType_0.Name = "_cboPayPlanCustomerType_0"
			Me._cboPayPlanCustomerType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._cboPayPlanCustomerType_0.Size = New System.Drawing.Size(161, 22)
		Me._cboPayPlanCustomerType_0.TabIndex = 366
			Me._cboPayPlanCustomerType_0.Tag = "cboPayPlanCustomerType"
			Me._txtSpecialValue_0.AcceptsReturn = True
			Me._txtSpecialValue_0.BackColor = System.Drawing.SystemColors.Window
			Me._txtSpecialValue_0.Cursor = System.Windows.Forms.Cursors.IBeam
			Me._txtSpecialValue_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._txtSpecialValue_0.ForeColor = System.Drawing.SystemColors.WindowText
			Me.txtSpecialValue.SetIndex(Me._txtSpecialValue_0, CType(0, Short))
			Me._txtSpecialValue_0.Location = New System.Drawing.Point(16, 32)
			Me._txtSpecialValue_0.MaxLength = 0
			Me._txtSpecialValue_0.Name = "_txtSpecialValue_0"
			Me._txtSpecialValue_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._txtSpecialValue_0.Size = New System.Drawing.Size(49, 20)
		Me._txtSpecialValue_0.TabIndex = 280
			Me._txtSpecialValue_0.Tag = "txtSpecialValue"
		ToolTip1.SetToolTip(Me._txtSpecialValue_0, "The the Special Processing value is this then do the functions indicated")
			Me._chkSpecialProcNoOfTrans_0.BackColor = System.Drawing.SystemColors.Control
			Me._chkSpecialProcNoOfTrans_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._chkSpecialProcNoOfTrans_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._chkSpecialProcNoOfTrans_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.chkSpecialProcNoOfTrans.SetIndex(Me._chkSpecialProcNoOfTrans_0, CType(0, Short))
			Me._chkSpecialProcNoOfTrans_0.Location = New System.Drawing.Point(80, 16)
			Me._chkSpecialProcNoOfTrans_0.Name = "_chkSpecialProcNoOfTrans_0"
			Me._chkSpecialProcNoOfTrans_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._chkSpecialProcNoOfTrans_0.Size = New System.Drawing.Size(217, 17)
		Me._chkSpecialProcNoOfTrans_0.TabIndex = 279
			Me._chkSpecialProcNoOfTrans_0.Tag = "chkSpecialProcNoOfTrans"
			Me._chkSpecialProcNoOfTrans_0.Text = "Number of Sales Transactions to create"
		ToolTip1.SetToolTip(Me._chkSpecialProcNoOfTrans_0, "Create this many trans dividing the Qty by this number")
			Me._chkSpecialProcNoOfTrans_0.UseVisualStyleBackColor = False
			Me._optSpecialProcessNoOfTransBasedOn1st_0.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Checked = True
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcessNoOfTransBasedOn1st_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcessNoOfTransBasedOn1st.SetIndex(Me._optSpecialProcessNoOfTransBasedOn1st_0, CType(0, Short))
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Location = New System.Drawing.Point(80, 32)
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Name = "_optSpecialProcessNoOfTransBasedOn1st_0"
			Me._optSpecialProcessNoOfTransBasedOn1st_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Size = New System.Drawing.Size(193, 17)
		Me._optSpecialProcessNoOfTransBasedOn1st_0.TabIndex = 278
			Me._optSpecialProcessNoOfTransBasedOn1st_0.TabStop = True
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Tag = "optSpecialProcessNoOfTransBasedOn1st"
			Me._optSpecialProcessNoOfTransBasedOn1st_0.Text = "Base on 1st Item + Tax + Shipping"
			Me._optSpecialProcessNoOfTransBasedOn1st_0.UseVisualStyleBackColor = False
			Me._fraPayDiv_0.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayDiv_0.Controls.Add(Me._optSpecialProcDivideQty_0)
			Me._fraPayDiv_0.Controls.Add(Me._optSpecialProcDividePriceAmt_0)
			Me._fraPayDiv_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayDiv_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayDiv.SetIndex(Me._fraPayDiv_0, CType(0, Short))
			Me._fraPayDiv_0.Location = New System.Drawing.Point(304, 16)
			Me._fraPayDiv_0.Name = "_fraPayDiv_0"
			Me._fraPayDiv_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._fraPayDiv_0.Size = New System.Drawing.Size(105, 49)
		Me._fraPayDiv_0.TabIndex = 275
			Me._fraPayDiv_0.TabStop = False
			Me._fraPayDiv_0.Text = "What to Divide"
			Me._optSpecialProcDivideQty_0.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcDivideQty_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcDivideQty_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcDivideQty_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcDivideQty.SetIndex(Me._optSpecialProcDivideQty_0, CType(0, Short))
			Me._optSpecialProcDivideQty_0.Location = New System.Drawing.Point(8, 16)
			Me._optSpecialProcDivideQty_0.Name = "_optSpecialProcDivideQty_0"
			Me._optSpecialProcDivideQty_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcDivideQty_0.Size = New System.Drawing.Size(41, 13)
		Me._optSpecialProcDivideQty_0.TabIndex = 277
			Me._optSpecialProcDivideQty_0.TabStop = True
			Me._optSpecialProcDivideQty_0.Tag = "optSpecialProcDivideQty"
			Me._optSpecialProcDivideQty_0.Text = "Qty"
			Me._optSpecialProcDivideQty_0.UseVisualStyleBackColor = False
			Me._optSpecialProcDividePriceAmt_0.BackColor = System.Drawing.SystemColors.Control
			Me._optSpecialProcDividePriceAmt_0.Checked = True
			Me._optSpecialProcDividePriceAmt_0.Cursor = System.Windows.Forms.Cursors.Default
			Me._optSpecialProcDividePriceAmt_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._optSpecialProcDividePriceAmt_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.optSpecialProcDividePriceAmt.SetIndex(Me._optSpecialProcDividePriceAmt_0, CType(0, Short))
			Me._optSpecialProcDividePriceAmt_0.Location = New System.Drawing.Point(8, 32)
			Me._optSpecialProcDividePriceAmt_0.Name = "_optSpecialProcDividePriceAmt_0"
			Me._optSpecialProcDividePriceAmt_0.RightToLeft = System.Windows.Forms.RightToLeft.No
			Me._optSpecialProcDividePriceAmt_0.Size = New System.Drawing.Size(73, 13)
		Me._optSpecialProcDividePriceAmt_0.TabIndex = 276
			Me._optSpecialProcDividePriceAmt_0.TabStop = True
			Me._optSpecialProcDividePriceAmt_0.Tag = "optSpecialProcDividePriceAmt"
			Me._optSpecialProcDividePriceAmt_0.Text = "Price / Amt"
			Me._optSpecialProcDividePriceAmt_0.UseVisualStyleBackColor = False
			Me._fraPayDate_0.BackColor = System.Drawing.SystemColors.Control
			Me._fraPayDate_0.Controls.Add(Me._optSpecialProcessingIncrNone_0)
			Me._fraPayDate_0.Controls.Add(Me._optSpecialProcessingIncrDateMo_0)
			Me._fraPayDate_0.Controls.Add(Me._txtSpecialProcessingIncr_0)
			Me._fraPayDate_0.Controls.Add(Me._optSpecialProcessingIncrDateWk_0)
			Me._fraPayDate_0.Controls.Add(Me._optSpecialProcessingIncrDateDay_0)
			Me._fraPayDate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
			Me._fraPayDate_0.ForeColor = System.Drawing.SystemColors.ControlText
			Me.fraPayDate.SetIndex(Me._fraPayDate_0, CType(0, Short))
	End Sub
#End Region 
End Class
