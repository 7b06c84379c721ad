Partial Class frmSettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me._fraPayDate_0.Location = New System.Drawing.Point(408, 16)
        Me._fraPayDate_0.Name = "_fraPayDate_0"
        Me._fraPayDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraPayDate_0.Size = New System.Drawing.Size(169, 49)
        Me._fraPayDate_0.TabIndex = 269
        Me._fraPayDate_0.TabStop = False
        Me._fraPayDate_0.Text = "Date Increment by    #"
        Me.ToolTip1.SetToolTip(Me._fraPayDate_0, "The dateof additional transactions is incremented by this amount ")
        '
        '_optSpecialProcessingIncrNone_0
        '
        Me._optSpecialProcessingIncrNone_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrNone_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrNone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrNone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrNone.SetIndex(Me._optSpecialProcessingIncrNone_0, CType(0, Short))
        Me._optSpecialProcessingIncrNone_0.Location = New System.Drawing.Point(104, 16)
        Me._optSpecialProcessingIncrNone_0.Name = "_optSpecialProcessingIncrNone_0"
        Me._optSpecialProcessingIncrNone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrNone_0.Size = New System.Drawing.Size(49, 13)
        Me._optSpecialProcessingIncrNone_0.TabIndex = 274
        Me._optSpecialProcessingIncrNone_0.TabStop = True
        Me._optSpecialProcessingIncrNone_0.Tag = "optSpecialProcessingIncrNone"
        Me._optSpecialProcessingIncrNone_0.Text = "None"
        Me._optSpecialProcessingIncrNone_0.UseVisualStyleBackColor = False
        '
        '_optSpecialProcessingIncrDateMo_0
        '
        Me._optSpecialProcessingIncrDateMo_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateMo_0.Checked = True
        Me._optSpecialProcessingIncrDateMo_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateMo_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateMo_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateMo.SetIndex(Me._optSpecialProcessingIncrDateMo_0, CType(0, Short))
        Me._optSpecialProcessingIncrDateMo_0.Location = New System.Drawing.Point(8, 32)
        Me._optSpecialProcessingIncrDateMo_0.Name = "_optSpecialProcessingIncrDateMo_0"
        Me._optSpecialProcessingIncrDateMo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateMo_0.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateMo_0.TabIndex = 273
        Me._optSpecialProcessingIncrDateMo_0.TabStop = True
        Me._optSpecialProcessingIncrDateMo_0.Tag = "optSpecialProcessingIncrDateMo"
        Me._optSpecialProcessingIncrDateMo_0.Text = "Month"
        Me._optSpecialProcessingIncrDateMo_0.UseVisualStyleBackColor = False
        '
        '_txtSpecialProcessingIncr_0
        '
        Me._txtSpecialProcessingIncr_0.AcceptsReturn = True
        Me._txtSpecialProcessingIncr_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecialProcessingIncr_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecialProcessingIncr_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecialProcessingIncr_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecialProcessingIncr.SetIndex(Me._txtSpecialProcessingIncr_0, CType(0, Short))
        Me._txtSpecialProcessingIncr_0.Location = New System.Drawing.Point(64, 16)
        Me._txtSpecialProcessingIncr_0.MaxLength = 0
        Me._txtSpecialProcessingIncr_0.Name = "_txtSpecialProcessingIncr_0"
        Me._txtSpecialProcessingIncr_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecialProcessingIncr_0.Size = New System.Drawing.Size(25, 20)
        Me._txtSpecialProcessingIncr_0.TabIndex = 272
        Me._txtSpecialProcessingIncr_0.Tag = "txtSpecialProcessingIncr"
        Me._txtSpecialProcessingIncr_0.Text = "1"
        Me.ToolTip1.SetToolTip(Me._txtSpecialProcessingIncr_0, "How Many of the units to the left")
        '
        '_optSpecialProcessingIncrDateWk_1
        '
        Me._optSpecialProcessingIncrDateWk_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateWk_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateWk_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateWk_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateWk.SetIndex(Me._optSpecialProcessingIncrDateWk_1, CType(1, Short))
        Me._optSpecialProcessingIncrDateWk_1.Location = New System.Drawing.Point(104, 32)
        Me._optSpecialProcessingIncrDateWk_1.Name = "_optSpecialProcessingIncrDateWk_1"
        Me._optSpecialProcessingIncrDateWk_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateWk_1.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateWk_1.TabIndex = 271
        Me._optSpecialProcessingIncrDateWk_1.TabStop = True
        Me._optSpecialProcessingIncrDateWk_1.Tag = "optSpecialProcessingIncrDateWk"
        Me._optSpecialProcessingIncrDateWk_1.Text = "Week"
        Me._optSpecialProcessingIncrDateWk_1.UseVisualStyleBackColor = False
        '
        '_optSpecialProcessingIncrDateDay_0
        '
        Me._optSpecialProcessingIncrDateDay_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateDay_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateDay_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateDay_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateDay.SetIndex(Me._optSpecialProcessingIncrDateDay_0, CType(0, Short))
        Me._optSpecialProcessingIncrDateDay_0.Location = New System.Drawing.Point(8, 16)
        Me._optSpecialProcessingIncrDateDay_0.Name = "_optSpecialProcessingIncrDateDay_0"
        Me._optSpecialProcessingIncrDateDay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateDay_0.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateDay_0.TabIndex = 270
        Me._optSpecialProcessingIncrDateDay_0.TabStop = True
        Me._optSpecialProcessingIncrDateDay_0.Tag = "optSpecialProcessingIncrDateDay"
        Me._optSpecialProcessingIncrDateDay_0.Text = "Day"
        Me._optSpecialProcessingIncrDateDay_0.UseVisualStyleBackColor = False
        '
        '_cboSpecTemplate_0
        '
        Me._cboSpecTemplate_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecTemplate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecTemplate_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecTemplate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecTemplate_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecTemplate.SetIndex(Me._cboSpecTemplate_0, CType(0, Short))
        Me._cboSpecTemplate_0.Location = New System.Drawing.Point(96, 88)
        Me._cboSpecTemplate_0.Name = "_cboSpecTemplate_0"
        Me._cboSpecTemplate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecTemplate_0.Size = New System.Drawing.Size(177, 22)
        Me._cboSpecTemplate_0.TabIndex = 268
        Me._cboSpecTemplate_0.Tag = "cboSpecTemplate"
        '
        '_cboSpecRep_0
        '
        Me._cboSpecRep_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecRep_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecRep_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecRep_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecRep_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecRep.SetIndex(Me._cboSpecRep_0, CType(0, Short))
        Me._cboSpecRep_0.Location = New System.Drawing.Point(16, 136)
        Me._cboSpecRep_0.Name = "_cboSpecRep_0"
        Me._cboSpecRep_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecRep_0.Size = New System.Drawing.Size(73, 22)
        Me._cboSpecRep_0.TabIndex = 267
        Me._cboSpecRep_0.Tag = "cboSpecRep"
        Me.ToolTip1.SetToolTip(Me._cboSpecRep_0, "Use this rep if the condition is true")
        '
        '_cboSpecTrnsType_0
        '
        Me._cboSpecTrnsType_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecTrnsType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecTrnsType_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecTrnsType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecTrnsType_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecTrnsType.SetIndex(Me._cboSpecTrnsType_0, CType(0, Short))
        Me._cboSpecTrnsType_0.Items.AddRange(New Object() {"Invoice"})
        Me._cboSpecTrnsType_0.Location = New System.Drawing.Point(16, 88)
        Me._cboSpecTrnsType_0.Name = "_cboSpecTrnsType_0"
        Me._cboSpecTrnsType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecTrnsType_0.Size = New System.Drawing.Size(73, 22)
        Me._cboSpecTrnsType_0.TabIndex = 266
        '
        '_txtSpecNextInstall1_0
        '
        Me._txtSpecNextInstall1_0.AcceptsReturn = True
        Me._txtSpecNextInstall1_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecNextInstall1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecNextInstall1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecNextInstall1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecNextInstall1.SetIndex(Me._txtSpecNextInstall1_0, CType(0, Short))
        Me._txtSpecNextInstall1_0.Location = New System.Drawing.Point(96, 136)
        Me._txtSpecNextInstall1_0.MaxLength = 0
        Me._txtSpecNextInstall1_0.Name = "_txtSpecNextInstall1_0"
        Me._txtSpecNextInstall1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecNextInstall1_0.Size = New System.Drawing.Size(177, 20)
        Me._txtSpecNextInstall1_0.TabIndex = 265
        Me._txtSpecNextInstall1_0.Tag = "txtSpecNextInstall1"
        Me._txtSpecNextInstall1_0.Text = "Next Installs is as follows:"
        Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall1_0, "First Line of text")
        '
        '_txtSpecNextInstall2_0
        '
        Me._txtSpecNextInstall2_0.AcceptsReturn = True
        Me._txtSpecNextInstall2_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecNextInstall2_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecNextInstall2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecNextInstall2_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecNextInstall2.SetIndex(Me._txtSpecNextInstall2_0, CType(0, Short))
        Me._txtSpecNextInstall2_0.Location = New System.Drawing.Point(96, 160)
        Me._txtSpecNextInstall2_0.MaxLength = 0
        Me._txtSpecNextInstall2_0.Name = "_txtSpecNextInstall2_0"
        Me._txtSpecNextInstall2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecNextInstall2_0.Size = New System.Drawing.Size(177, 20)
        Me._txtSpecNextInstall2_0.TabIndex = 264
        Me._txtSpecNextInstall2_0.Tag = "txtSpecNextInstall2"
        Me._txtSpecNextInstall2_0.Text = "$%amt% on %date%"
        Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall2_0, "Subsequent line of text")
        '
        '_cboSpecAccntAR_0
        '
        Me._cboSpecAccntAR_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecAccntAR_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecAccntAR_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboSpecAccntAR_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecAccntAR_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecAccntAR.SetIndex(Me._cboSpecAccntAR_0, CType(0, Short))
        Me._cboSpecAccntAR_0.Location = New System.Drawing.Point(304, 88)
        Me._cboSpecAccntAR_0.Name = "_cboSpecAccntAR_0"
        Me._cboSpecAccntAR_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecAccntAR_0.Size = New System.Drawing.Size(233, 22)
        Me._cboSpecAccntAR_0.TabIndex = 263
        Me._cboSpecAccntAR_0.Tag = "cboSpecAccntAR"
        '
        '_cboSpecClass_0
        '
        Me._cboSpecClass_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecClass_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecClass_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboSpecClass_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecClass_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecClass.SetIndex(Me._cboSpecClass_0, CType(0, Short))
        Me._cboSpecClass_0.Location = New System.Drawing.Point(304, 128)
        Me._cboSpecClass_0.Name = "_cboSpecClass_0"
        Me._cboSpecClass_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecClass_0.Size = New System.Drawing.Size(233, 22)
        Me._cboSpecClass_0.TabIndex = 262
        Me._cboSpecClass_0.Tag = "cboSpecClass"
        '
        '_lbl_52
        '
        Me._lbl_52.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_52.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_52.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_52.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_52, CType(52, Short))
        Me._lbl_52.Location = New System.Drawing.Point(584, 24)
        Me._lbl_52.Name = "_lbl_52"
        Me._lbl_52.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_52.Size = New System.Drawing.Size(153, 17)
        Me._lbl_52.TabIndex = 371
        Me._lbl_52.Text = "Transaction Prefix Override"
        '
        '_lbl_45
        '
        Me._lbl_45.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_45.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_45.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_45.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_45, CType(45, Short))
        Me._lbl_45.Location = New System.Drawing.Point(584, 112)
        Me._lbl_45.Name = "_lbl_45"
        Me._lbl_45.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_45.Size = New System.Drawing.Size(153, 17)
        Me._lbl_45.TabIndex = 369
        Me._lbl_45.Text = "Terms (For New Customers)"
        '
        '_lbl_44
        '
        Me._lbl_44.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_44.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_44.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_44, CType(44, Short))
        Me._lbl_44.Location = New System.Drawing.Point(584, 72)
        Me._lbl_44.Name = "_lbl_44"
        Me._lbl_44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_44.Size = New System.Drawing.Size(177, 17)
        Me._lbl_44.TabIndex = 368
        Me._lbl_44.Text = "Customer Type (For New Customers)"
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_10, CType(10, Short))
        Me._lbl_10.Location = New System.Drawing.Point(16, 16)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(41, 17)
        Me._lbl_10.TabIndex = 286
        Me._lbl_10.Text = "Value"
        Me.ToolTip1.SetToolTip(Me._lbl_10, "Value of the Special Processing field")
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_12, CType(12, Short))
        Me._lbl_12.Location = New System.Drawing.Point(16, 72)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(257, 17)
        Me._lbl_12.TabIndex = 285
        Me._lbl_12.Text = "Trans Type        Template"
        Me.ToolTip1.SetToolTip(Me._lbl_12, "Value of the Special Processing field")
        '
        '_lbl_13
        '
        Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_13, CType(13, Short))
        Me._lbl_13.Location = New System.Drawing.Point(16, 120)
        Me._lbl_13.Name = "_lbl_13"
        Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_13.Size = New System.Drawing.Size(257, 17)
        Me._lbl_13.TabIndex = 284
        Me._lbl_13.Text = "Rep                    Wording  (First len then subsequent)"
        Me.ToolTip1.SetToolTip(Me._lbl_13, "Value of the Special Processing field")
        '
        '_lbl_14
        '
        Me._lbl_14.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_14, CType(14, Short))
        Me._lbl_14.Location = New System.Drawing.Point(280, 160)
        Me._lbl_14.Name = "_lbl_14"
        Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_14.Size = New System.Drawing.Size(97, 17)
        Me._lbl_14.TabIndex = 283
        Me._lbl_14.Text = "subsequent lines"
        Me.ToolTip1.SetToolTip(Me._lbl_14, "Value of the Special Processing field")
        '
        '_lbl_16
        '
        Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_16, CType(16, Short))
        Me._lbl_16.Location = New System.Drawing.Point(304, 72)
        Me._lbl_16.Name = "_lbl_16"
        Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_16.Size = New System.Drawing.Size(41, 17)
        Me._lbl_16.TabIndex = 282
        Me._lbl_16.Text = "AR Account"
        '
        '_lbl_21
        '
        Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_21, CType(21, Short))
        Me._lbl_21.Location = New System.Drawing.Point(304, 112)
        Me._lbl_21.Name = "_lbl_21"
        Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_21.Size = New System.Drawing.Size(41, 17)
        Me._lbl_21.TabIndex = 281
        Me._lbl_21.Text = "Class"
        '
        '_fraPayPlan_3
        '
        Me._fraPayPlan_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraPayPlan_3.Controls.Add(Me._txtPayPlanTrnsNoPrefix_2)
        Me._fraPayPlan_3.Controls.Add(Me._cboPayPlanCustomerType_2)
        Me._fraPayPlan_3.Controls.Add(Me._cboPayPlanCustomerTerms_2)
        Me._fraPayPlan_3.Controls.Add(Me._cboSpecClass_3)
        Me._fraPayPlan_3.Controls.Add(Me._cboSpecAccntAR_3)
        Me._fraPayPlan_3.Controls.Add(Me._txtSpecNextInstall2_3)
        Me._fraPayPlan_3.Controls.Add(Me._txtSpecNextInstall1_3)
        Me._fraPayPlan_3.Controls.Add(Me._cboSpecTrnsType_3)
        Me._fraPayPlan_3.Controls.Add(Me._cboSpecRep_3)
        Me._fraPayPlan_3.Controls.Add(Me._cboSpecTemplate_3)
        Me._fraPayPlan_3.Controls.Add(Me._fraPayDate_3)
        Me._fraPayPlan_3.Controls.Add(Me._fraPayDiv_3)
        Me._fraPayPlan_3.Controls.Add(Me._optSpecialProcessNoOfTransBasedOn1st_3)
        Me._fraPayPlan_3.Controls.Add(Me._chkSpecialProcNoOfTrans_3)
        Me._fraPayPlan_3.Controls.Add(Me._txtSpecialValue_3)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_51)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_50)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_49)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_43)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_42)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_41)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_40)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_38)
        Me._fraPayPlan_3.Controls.Add(Me._lbl_37)
        Me._fraPayPlan_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraPayPlan_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPayPlan.SetIndex(Me._fraPayPlan_3, CType(3, Short))
        Me._fraPayPlan_3.Location = New System.Drawing.Point(8, 16)
        Me._fraPayPlan_3.Name = "_fraPayPlan_3"
        Me._fraPayPlan_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraPayPlan_3.Size = New System.Drawing.Size(785, 193)
        Me._fraPayPlan_3.TabIndex = 340
        Me._fraPayPlan_3.TabStop = False
        Me._fraPayPlan_3.Text = "Special Processing (from the Speicial Processing Field in the map and data)"
        Me.ToolTip1.SetToolTip(Me._fraPayPlan_3, "(Gold Edition or Better)")
        '
        '_txtPayPlanTrnsNoPrefix_2
        '
        Me._txtPayPlanTrnsNoPrefix_2.AcceptsReturn = True
        Me._txtPayPlanTrnsNoPrefix_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtPayPlanTrnsNoPrefix_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPayPlanTrnsNoPrefix_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPayPlanTrnsNoPrefix_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtPayPlanTrnsNoPrefix.SetIndex(Me._txtPayPlanTrnsNoPrefix_2, CType(2, Short))
        Me._txtPayPlanTrnsNoPrefix_2.Location = New System.Drawing.Point(584, 40)
        Me._txtPayPlanTrnsNoPrefix_2.MaxLength = 0
        Me._txtPayPlanTrnsNoPrefix_2.Name = "_txtPayPlanTrnsNoPrefix_2"
        Me._txtPayPlanTrnsNoPrefix_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPayPlanTrnsNoPrefix_2.Size = New System.Drawing.Size(97, 20)
        Me._txtPayPlanTrnsNoPrefix_2.TabIndex = 382
        Me._txtPayPlanTrnsNoPrefix_2.Tag = "txtPayPlanTrnsNoPrefix"
        Me.ToolTip1.SetToolTip(Me._txtPayPlanTrnsNoPrefix_2, "This will be appended to the beginning of the QB transaction #. Use -- Blank -- to" &
        " not use the defailt or -- to use the default")
        '
        '_cboPayPlanCustomerType_2
        '
        Me._cboPayPlanCustomerType_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboPayPlanCustomerType_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboPayPlanCustomerType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboPayPlanCustomerType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboPayPlanCustomerType_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPayPlanCustomerType.SetIndex(Me._cboPayPlanCustomerType_2, CType(2, Short))
        Me._cboPayPlanCustomerType_2.Location = New System.Drawing.Point(584, 88)
        Me._cboPayPlanCustomerType_2.Name = "_cboPayPlanCustomerType_2"
        Me._cboPayPlanCustomerType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboPayPlanCustomerType_2.Size = New System.Drawing.Size(161, 22)
        Me._cboPayPlanCustomerType_2.TabIndex = 379
        Me._cboPayPlanCustomerType_2.Tag = "cboPayPlanCustomerType"
        '
        '_cboPayPlanCustomerTerms_2
        '
        Me._cboPayPlanCustomerTerms_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboPayPlanCustomerTerms_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboPayPlanCustomerTerms_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboPayPlanCustomerTerms_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboPayPlanCustomerTerms_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboPayPlanCustomerTerms.SetIndex(Me._cboPayPlanCustomerTerms_2, CType(2, Short))
        Me._cboPayPlanCustomerTerms_2.Location = New System.Drawing.Point(584, 128)
        Me._cboPayPlanCustomerTerms_2.Name = "_cboPayPlanCustomerTerms_2"
        Me._cboPayPlanCustomerTerms_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboPayPlanCustomerTerms_2.Size = New System.Drawing.Size(161, 22)
        Me._cboPayPlanCustomerTerms_2.TabIndex = 378
        Me._cboPayPlanCustomerTerms_2.Tag = "cboPayPlanCustomerTerms"
        '
        '_cboSpecClass_3
        '
        Me._cboSpecClass_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecClass_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecClass_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboSpecClass_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecClass_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecClass.SetIndex(Me._cboSpecClass_3, CType(3, Short))
        Me._cboSpecClass_3.Location = New System.Drawing.Point(304, 128)
        Me._cboSpecClass_3.Name = "_cboSpecClass_3"
        Me._cboSpecClass_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecClass_3.Size = New System.Drawing.Size(233, 22)
        Me._cboSpecClass_3.TabIndex = 359
        Me._cboSpecClass_3.Tag = "cboSpecClass"
        '
        '_cboSpecAccntAR_3
        '
        Me._cboSpecAccntAR_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecAccntAR_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecAccntAR_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboSpecAccntAR_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecAccntAR_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecAccntAR.SetIndex(Me._cboSpecAccntAR_3, CType(3, Short))
        Me._cboSpecAccntAR_3.Location = New System.Drawing.Point(304, 88)
        Me._cboSpecAccntAR_3.Name = "_cboSpecAccntAR_3"
        Me._cboSpecAccntAR_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecAccntAR_3.Size = New System.Drawing.Size(233, 22)
        Me._cboSpecAccntAR_3.TabIndex = 358
        Me._cboSpecAccntAR_3.Tag = "cboSpecAccntAR"
        '
        '_txtSpecNextInstall2_3
        '
        Me._txtSpecNextInstall2_3.AcceptsReturn = True
        Me._txtSpecNextInstall2_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecNextInstall2_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecNextInstall2_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecNextInstall2_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecNextInstall2.SetIndex(Me._txtSpecNextInstall2_3, CType(3, Short))
        Me._txtSpecNextInstall2_3.Location = New System.Drawing.Point(96, 160)
        Me._txtSpecNextInstall2_3.MaxLength = 0
        Me._txtSpecNextInstall2_3.Name = "_txtSpecNextInstall2_3"
        Me._txtSpecNextInstall2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecNextInstall2_3.Size = New System.Drawing.Size(177, 20)
        Me._txtSpecNextInstall2_3.TabIndex = 357
        Me._txtSpecNextInstall2_3.Tag = "txtSpecNextInstall2"
        Me._txtSpecNextInstall2_3.Text = "$%amt% on %date%"
        Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall2_3, "Subsequent line of text")
        '
        '_txtSpecNextInstall1_3
        '
        Me._txtSpecNextInstall1_3.AcceptsReturn = True
        Me._txtSpecNextInstall1_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecNextInstall1_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecNextInstall1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecNextInstall1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecNextInstall1.SetIndex(Me._txtSpecNextInstall1_3, CType(3, Short))
        Me._txtSpecNextInstall1_3.Location = New System.Drawing.Point(96, 136)
        Me._txtSpecNextInstall1_3.MaxLength = 0
        Me._txtSpecNextInstall1_3.Name = "_txtSpecNextInstall1_3"
        Me._txtSpecNextInstall1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecNextInstall1_3.Size = New System.Drawing.Size(177, 20)
        Me._txtSpecNextInstall1_3.TabIndex = 356
        Me._txtSpecNextInstall1_3.Tag = "txtSpecNextInstall1"
        Me._txtSpecNextInstall1_3.Text = "Next Installs is as follows:"
        Me.ToolTip1.SetToolTip(Me._txtSpecNextInstall1_3, "First Line of text")
        '
        '_cboSpecTrnsType_3
        '
        Me._cboSpecTrnsType_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecTrnsType_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecTrnsType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecTrnsType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecTrnsType_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecTrnsType.SetIndex(Me._cboSpecTrnsType_3, CType(3, Short))
        Me._cboSpecTrnsType_3.Items.AddRange(New Object() {"Invoice"})
        Me._cboSpecTrnsType_3.Location = New System.Drawing.Point(16, 88)
        Me._cboSpecTrnsType_3.Name = "_cboSpecTrnsType_3"
        Me._cboSpecTrnsType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecTrnsType_3.Size = New System.Drawing.Size(73, 22)
        Me._cboSpecTrnsType_3.TabIndex = 355
        '
        '_cboSpecRep_3
        '
        Me._cboSpecRep_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecRep_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecRep_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecRep_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecRep_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecRep.SetIndex(Me._cboSpecRep_3, CType(3, Short))
        Me._cboSpecRep_3.Location = New System.Drawing.Point(16, 136)
        Me._cboSpecRep_3.Name = "_cboSpecRep_3"
        Me._cboSpecRep_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecRep_3.Size = New System.Drawing.Size(73, 22)
        Me._cboSpecRep_3.TabIndex = 354
        Me._cboSpecRep_3.Tag = "cboSpecRep"
        Me.ToolTip1.SetToolTip(Me._cboSpecRep_3, "Use this rep if the condition is true")
        '
        '_cboSpecTemplate_3
        '
        Me._cboSpecTemplate_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboSpecTemplate_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboSpecTemplate_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboSpecTemplate_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboSpecTemplate_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboSpecTemplate.SetIndex(Me._cboSpecTemplate_3, CType(3, Short))
        Me._cboSpecTemplate_3.Location = New System.Drawing.Point(96, 88)
        Me._cboSpecTemplate_3.Name = "_cboSpecTemplate_3"
        Me._cboSpecTemplate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboSpecTemplate_3.Size = New System.Drawing.Size(177, 22)
        Me._cboSpecTemplate_3.TabIndex = 353
        Me._cboSpecTemplate_3.Tag = "cboSpecTemplate"
        '
        '_fraPayDate_3
        '
        Me._fraPayDate_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraPayDate_3.Controls.Add(Me._optSpecialProcessingIncrDateDay_3)
        Me._fraPayDate_3.Controls.Add(Me._optSpecialProcessingIncrDateWk_3)
        Me._fraPayDate_3.Controls.Add(Me._txtSpecialProcessingIncr_3)
        Me._fraPayDate_3.Controls.Add(Me._optSpecialProcessingIncrDateMo_3)
        Me._fraPayDate_3.Controls.Add(Me._optSpecialProcessingIncrNone_3)
        Me._fraPayDate_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraPayDate_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPayDate.SetIndex(Me._fraPayDate_3, CType(3, Short))
        Me._fraPayDate_3.Location = New System.Drawing.Point(408, 16)
        Me._fraPayDate_3.Name = "_fraPayDate_3"
        Me._fraPayDate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraPayDate_3.Size = New System.Drawing.Size(169, 49)
        Me._fraPayDate_3.TabIndex = 347
        Me._fraPayDate_3.TabStop = False
        Me._fraPayDate_3.Text = "Date Increment by    #"
        Me.ToolTip1.SetToolTip(Me._fraPayDate_3, "The dateof additional transactions is incremented by this amount ")
        '
        '_optSpecialProcessingIncrDateDay_3
        '
        Me._optSpecialProcessingIncrDateDay_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateDay_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateDay_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateDay_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateDay.SetIndex(Me._optSpecialProcessingIncrDateDay_3, CType(3, Short))
        Me._optSpecialProcessingIncrDateDay_3.Location = New System.Drawing.Point(8, 16)
        Me._optSpecialProcessingIncrDateDay_3.Name = "_optSpecialProcessingIncrDateDay_3"
        Me._optSpecialProcessingIncrDateDay_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateDay_3.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateDay_3.TabIndex = 352
        Me._optSpecialProcessingIncrDateDay_3.TabStop = True
        Me._optSpecialProcessingIncrDateDay_3.Tag = "optSpecialProcessingIncrDateDay"
        Me._optSpecialProcessingIncrDateDay_3.Text = "Day"
        Me._optSpecialProcessingIncrDateDay_3.UseVisualStyleBackColor = False
        '
        '_optSpecialProcessingIncrDateWk_3
        '
        Me._optSpecialProcessingIncrDateWk_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateWk_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateWk_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateWk_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateWk.SetIndex(Me._optSpecialProcessingIncrDateWk_3, CType(3, Short))
        Me._optSpecialProcessingIncrDateWk_3.Location = New System.Drawing.Point(104, 32)
        Me._optSpecialProcessingIncrDateWk_3.Name = "_optSpecialProcessingIncrDateWk_3"
        Me._optSpecialProcessingIncrDateWk_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateWk_3.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateWk_3.TabIndex = 351
        Me._optSpecialProcessingIncrDateWk_3.TabStop = True
        Me._optSpecialProcessingIncrDateWk_3.Tag = "optSpecialProcessingIncrDateWk"
        Me._optSpecialProcessingIncrDateWk_3.Text = "Week"
        Me._optSpecialProcessingIncrDateWk_3.UseVisualStyleBackColor = False
        '
        '_txtSpecialProcessingIncr_3
        '
        Me._txtSpecialProcessingIncr_3.AcceptsReturn = True
        Me._txtSpecialProcessingIncr_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecialProcessingIncr_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecialProcessingIncr_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecialProcessingIncr_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecialProcessingIncr.SetIndex(Me._txtSpecialProcessingIncr_3, CType(3, Short))
        Me._txtSpecialProcessingIncr_3.Location = New System.Drawing.Point(64, 16)
        Me._txtSpecialProcessingIncr_3.MaxLength = 0
        Me._txtSpecialProcessingIncr_3.Name = "_txtSpecialProcessingIncr_3"
        Me._txtSpecialProcessingIncr_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecialProcessingIncr_3.Size = New System.Drawing.Size(25, 20)
        Me._txtSpecialProcessingIncr_3.TabIndex = 350
        Me._txtSpecialProcessingIncr_3.Tag = "txtSpecialProcessingIncr"
        Me._txtSpecialProcessingIncr_3.Text = "1"
        Me.ToolTip1.SetToolTip(Me._txtSpecialProcessingIncr_3, "How Many of the units to the left")
        '
        '_optSpecialProcessingIncrDateMo_3
        '
        Me._optSpecialProcessingIncrDateMo_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrDateMo_3.Checked = True
        Me._optSpecialProcessingIncrDateMo_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrDateMo_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrDateMo_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrDateMo.SetIndex(Me._optSpecialProcessingIncrDateMo_3, CType(3, Short))
        Me._optSpecialProcessingIncrDateMo_3.Location = New System.Drawing.Point(8, 32)
        Me._optSpecialProcessingIncrDateMo_3.Name = "_optSpecialProcessingIncrDateMo_3"
        Me._optSpecialProcessingIncrDateMo_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrDateMo_3.Size = New System.Drawing.Size(57, 13)
        Me._optSpecialProcessingIncrDateMo_3.TabIndex = 349
        Me._optSpecialProcessingIncrDateMo_3.TabStop = True
        Me._optSpecialProcessingIncrDateMo_3.Tag = "optSpecialProcessingIncrDateMo"
        Me._optSpecialProcessingIncrDateMo_3.Text = "Month"
        Me._optSpecialProcessingIncrDateMo_3.UseVisualStyleBackColor = False
        '
        '_optSpecialProcessingIncrNone_3
        '
        Me._optSpecialProcessingIncrNone_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessingIncrNone_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessingIncrNone_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessingIncrNone_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessingIncrNone.SetIndex(Me._optSpecialProcessingIncrNone_3, CType(3, Short))
        Me._optSpecialProcessingIncrNone_3.Location = New System.Drawing.Point(104, 16)
        Me._optSpecialProcessingIncrNone_3.Name = "_optSpecialProcessingIncrNone_3"
        Me._optSpecialProcessingIncrNone_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessingIncrNone_3.Size = New System.Drawing.Size(49, 13)
        Me._optSpecialProcessingIncrNone_3.TabIndex = 348
        Me._optSpecialProcessingIncrNone_3.TabStop = True
        Me._optSpecialProcessingIncrNone_3.Tag = "optSpecialProcessingIncrNone"
        Me._optSpecialProcessingIncrNone_3.Text = "None"
        Me._optSpecialProcessingIncrNone_3.UseVisualStyleBackColor = False
        '
        '_fraPayDiv_3
        '
        Me._fraPayDiv_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraPayDiv_3.Controls.Add(Me._optSpecialProcDividePriceAmt_3)
        Me._fraPayDiv_3.Controls.Add(Me._optSpecialProcDivideQty_3)
        Me._fraPayDiv_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraPayDiv_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPayDiv.SetIndex(Me._fraPayDiv_3, CType(3, Short))
        Me._fraPayDiv_3.Location = New System.Drawing.Point(304, 16)
        Me._fraPayDiv_3.Name = "_fraPayDiv_3"
        Me._fraPayDiv_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraPayDiv_3.Size = New System.Drawing.Size(105, 49)
        Me._fraPayDiv_3.TabIndex = 344
        Me._fraPayDiv_3.TabStop = False
        Me._fraPayDiv_3.Text = "What to Divide"
        '
        '_optSpecialProcDividePriceAmt_3
        '
        Me._optSpecialProcDividePriceAmt_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcDividePriceAmt_3.Checked = True
        Me._optSpecialProcDividePriceAmt_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcDividePriceAmt_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcDividePriceAmt_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcDividePriceAmt.SetIndex(Me._optSpecialProcDividePriceAmt_3, CType(3, Short))
        Me._optSpecialProcDividePriceAmt_3.Location = New System.Drawing.Point(8, 32)
        Me._optSpecialProcDividePriceAmt_3.Name = "_optSpecialProcDividePriceAmt_3"
        Me._optSpecialProcDividePriceAmt_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcDividePriceAmt_3.Size = New System.Drawing.Size(73, 13)
        Me._optSpecialProcDividePriceAmt_3.TabIndex = 346
        Me._optSpecialProcDividePriceAmt_3.TabStop = True
        Me._optSpecialProcDividePriceAmt_3.Tag = "optSpecialProcDividePriceAmt"
        Me._optSpecialProcDividePriceAmt_3.Text = "Price / Amt"
        Me._optSpecialProcDividePriceAmt_3.UseVisualStyleBackColor = False
        '
        '_optSpecialProcDivideQty_3
        '
        Me._optSpecialProcDivideQty_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcDivideQty_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcDivideQty_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcDivideQty_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcDivideQty.SetIndex(Me._optSpecialProcDivideQty_3, CType(3, Short))
        Me._optSpecialProcDivideQty_3.Location = New System.Drawing.Point(8, 16)
        Me._optSpecialProcDivideQty_3.Name = "_optSpecialProcDivideQty_3"
        Me._optSpecialProcDivideQty_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcDivideQty_3.Size = New System.Drawing.Size(41, 13)
        Me._optSpecialProcDivideQty_3.TabIndex = 345
        Me._optSpecialProcDivideQty_3.TabStop = True
        Me._optSpecialProcDivideQty_3.Tag = "optSpecialProcDivideQty"
        Me._optSpecialProcDivideQty_3.Text = "Qty"
        Me._optSpecialProcDivideQty_3.UseVisualStyleBackColor = False
        '
        '_optSpecialProcessNoOfTransBasedOn1st_3
        '
        Me._optSpecialProcessNoOfTransBasedOn1st_3.BackColor = System.Drawing.SystemColors.Control
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Checked = True
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSpecialProcessNoOfTransBasedOn1st_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSpecialProcessNoOfTransBasedOn1st.SetIndex(Me._optSpecialProcessNoOfTransBasedOn1st_3, CType(3, Short))
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Location = New System.Drawing.Point(80, 32)
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Name = "_optSpecialProcessNoOfTransBasedOn1st_3"
        Me._optSpecialProcessNoOfTransBasedOn1st_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Size = New System.Drawing.Size(193, 17)
        Me._optSpecialProcessNoOfTransBasedOn1st_3.TabIndex = 343
        Me._optSpecialProcessNoOfTransBasedOn1st_3.TabStop = True
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Tag = "optSpecialProcessNoOfTransBasedOn1st"
        Me._optSpecialProcessNoOfTransBasedOn1st_3.Text = "Base on 1st Item + Tax + Shipping"
        Me._optSpecialProcessNoOfTransBasedOn1st_3.UseVisualStyleBackColor = False
        '
        '_chkSpecialProcNoOfTrans_3
        '
        Me._chkSpecialProcNoOfTrans_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkSpecialProcNoOfTrans_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSpecialProcNoOfTrans_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSpecialProcNoOfTrans_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSpecialProcNoOfTrans.SetIndex(Me._chkSpecialProcNoOfTrans_3, CType(3, Short))
        Me._chkSpecialProcNoOfTrans_3.Location = New System.Drawing.Point(80, 16)
        Me._chkSpecialProcNoOfTrans_3.Name = "_chkSpecialProcNoOfTrans_3"
        Me._chkSpecialProcNoOfTrans_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSpecialProcNoOfTrans_3.Size = New System.Drawing.Size(217, 17)
        Me._chkSpecialProcNoOfTrans_3.TabIndex = 342
        Me._chkSpecialProcNoOfTrans_3.Tag = "chkSpecialProcNoOfTrans"
        Me._chkSpecialProcNoOfTrans_3.Text = "Number of Sales Transactions to create"
        Me.ToolTip1.SetToolTip(Me._chkSpecialProcNoOfTrans_3, "Create this many trans dividing the Qty by this number")
        Me._chkSpecialProcNoOfTrans_3.UseVisualStyleBackColor = False
        '
        '_txtSpecialValue_3
        '
        Me._txtSpecialValue_3.AcceptsReturn = True
        Me._txtSpecialValue_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtSpecialValue_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtSpecialValue_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtSpecialValue_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecialValue.SetIndex(Me._txtSpecialValue_3, CType(3, Short))
        Me._txtSpecialValue_3.Location = New System.Drawing.Point(16, 32)
        Me._txtSpecialValue_3.MaxLength = 0
        Me._txtSpecialValue_3.Name = "_txtSpecialValue_3"
        Me._txtSpecialValue_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtSpecialValue_3.Size = New System.Drawing.Size(49, 20)
        Me._txtSpecialValue_3.TabIndex = 341
        Me._txtSpecialValue_3.Tag = "txtSpecialValue"
        Me.ToolTip1.SetToolTip(Me._txtSpecialValue_3, "The the Special Processing value is this then do the functions indicated")
        '
        '_lbl_51
        '
        Me._lbl_51.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_51, CType(51, Short))
        Me._lbl_51.Location = New System.Drawing.Point(584, 24)
        Me._lbl_51.Name = "_lbl_51"
        Me._lbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_51.Size = New System.Drawing.Size(153, 17)
        Me._lbl_51.TabIndex = 383
        Me._lbl_51.Text = "Transaction Prefix Override"
        '
        '_lbl_50
        '
        Me._lbl_50.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_50.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_50, CType(50, Short))
        Me._lbl_50.Location = New System.Drawing.Point(584, 72)
        Me._lbl_50.Name = "_lbl_50"
        Me._lbl_50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_50.Size = New System.Drawing.Size(177, 17)
        Me._lbl_50.TabIndex = 381
        Me._lbl_50.Text = "Customer Type (For New Customers)"
        '
        '_lbl_49
        '
        Me._lbl_49.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_49, CType(49, Short))
        Me._lbl_49.Location = New System.Drawing.Point(584, 112)
        Me._lbl_49.Name = "_lbl_49"
        Me._lbl_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_49.Size = New System.Drawing.Size(153, 17)
        Me._lbl_49.TabIndex = 380
        Me._lbl_49.Text = "Terms (For New Customers)"
        '
        '_lbl_43
        '
        Me._lbl_43.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_43.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_43, CType(43, Short))
        Me._lbl_43.Location = New System.Drawing.Point(304, 112)
        Me._lbl_43.Name = "_lbl_43"
        Me._lbl_43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_43.Size = New System.Drawing.Size(41, 17)
        Me._lbl_43.TabIndex = 365
        Me._lbl_43.Text = "Class"
        '
        '_lbl_42
        '
        Me._lbl_42.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_42.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_42, CType(42, Short))
        Me._lbl_42.Location = New System.Drawing.Point(304, 72)
        Me._lbl_42.Name = "_lbl_42"
        Me._lbl_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_42.Size = New System.Drawing.Size(41, 17)
        Me._lbl_42.TabIndex = 364
        Me._lbl_42.Text = "AR Account"
        '
        '_lbl_41
        '
        Me._lbl_41.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_41.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_41, CType(41, Short))
        Me._lbl_41.Location = New System.Drawing.Point(280, 160)
        Me._lbl_41.Name = "_lbl_41"
        Me._lbl_41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_41.Size = New System.Drawing.Size(97, 17)
        Me._lbl_41.TabIndex = 363
        Me._lbl_41.Text = "subsequent lines"
        Me.ToolTip1.SetToolTip(Me._lbl_41, "Value of the Special Processing field")
        '
        '_lbl_40
        '
        Me._lbl_40.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_40.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_40, CType(40, Short))
        Me._lbl_40.Location = New System.Drawing.Point(16, 120)
        Me._lbl_40.Name = "_lbl_40"
        Me._lbl_40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_40.Size = New System.Drawing.Size(257, 17)
        Me._lbl_40.TabIndex = 362
        Me._lbl_40.Text = "Rep                    Wording  (First len then subsequent)"
        Me.ToolTip1.SetToolTip(Me._lbl_40, "Value of the Special Processing field")
        '
        '_lbl_38
        '
        Me._lbl_38.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_38.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_38, CType(38, Short))
        Me._lbl_38.Location = New System.Drawing.Point(16, 72)
        Me._lbl_38.Name = "_lbl_38"
        Me._lbl_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_38.Size = New System.Drawing.Size(257, 17)
        Me._lbl_38.TabIndex = 361
        Me._lbl_38.Text = "Trans Type        Template"
        Me.ToolTip1.SetToolTip(Me._lbl_38, "Value of the Special Processing field")
        '
        '_lbl_37
        '
        Me._lbl_37.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_37.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_37.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_37, CType(37, Short))
        Me._lbl_37.Location = New System.Drawing.Point(16, 16)
        Me._lbl_37.Name = "_lbl_37"
        Me._lbl_37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_37.Size = New System.Drawing.Size(41, 17)
        Me._lbl_37.TabIndex = 360
        Me._lbl_37.Text = "Value"
        Me.ToolTip1.SetToolTip(Me._lbl_37, "Value of the Special Processing field")
        '
        '_fraPayPlan_2
        '
        Me._fraPayPlan_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraPayPlan_2.Controls.Add(Me._txtPayPlanTrnsNoPrefix_3)
        Me._fraPayPlan_2.Controls.Add(Me._cboPayPlanCustomerType_3)
        Me._fraPayPlan_2.Controls.Add(Me._cboPayPlanCustomerTerms_3)
        Me._fraPayPlan_2.Controls.Add(Me._txtSpecialValue_2)
        Me._fraPayPlan_2.Controls.Add(Me._chkSpecialProcNoOfTrans_2)
        Me._fraPayPlan_2.Controls.Add(Me._optSpecialProcessNoOfTransBasedOn1st_2)
        Me._fraPayPlan_2.Controls.Add(Me._fraPayDiv_2)
        Me._fraPayPlan_2.Controls.Add(Me._fraPayDate_2)
        Me._fraPayPlan_2.Controls.Add(Me._cboSpecTemplate_2)
        Me._fraPayPlan_2.Controls.Add(Me._cboSpecRep_2)
        Me._fraPayPlan_2.Controls.Add(Me._cboSpecTrnsType_2)
        Me._fraPayPlan_2.Controls.Add(Me._txtSpecNextInstall1_2)
        Me._fraPayPlan_2.Controls.Add(Me._txtSpecNextInstall2_2)
        Me._fraPayPlan_2.Controls.Add(Me._cboSpecAccntAR_2)
        Me._fraPayPlan_2.Controls.Add(Me._cboSpecClass_2)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_55)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_54)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_53)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_36)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_35)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_34)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_31)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_30)
        Me._fraPayPlan_2.Controls.Add(Me._lbl_29)
        Me._fraPayPlan_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraPayPlan_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPayPlan.SetIndex(Me._fraPayPlan_2, CType(2, Short))
        Me._fraPayPlan_2.Location = New System.Drawing.Point(8, 216)
        Me._fraPayPlan_2.Name = "_fraPayPlan_2"
    End Sub
#End Region
End Class
