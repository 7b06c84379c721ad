Partial Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        '
        '_txtS_0
        '
        Me._txtS_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_0.Location = New System.Drawing.Point(422, 362)
        Me._txtS_0.MaxLength = 0
        Me._txtS_0.Name = "_txtS_0"
        Me._txtS_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_0.Size = New System.Drawing.Size(41, 20)
        Me._txtS_0.TabIndex = 8
        Me._txtS_0.Tag = "txtS"
        Me._txtS_0.Text = "{TAB}"
        Me._txtS_0.Visible = False
        '
        '_lbl_90
        '
        Me._lbl_90.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_90.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_90.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_90.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_90.Location = New System.Drawing.Point(478, 338)
        Me._lbl_90.Name = "_lbl_90"
        Me._lbl_90.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_90.Size = New System.Drawing.Size(85, 25)
        Me._lbl_90.TabIndex = 211
        Me._lbl_90.Text = "Row Delimiter for File Imports"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Interface  2"
        '
        '_fraBase_1
        '
        Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_1.Controls.Add(Me._pnlUploadMultiStore_1)
        Me._fraBase_1.Controls.Add(Me._fraStoreTime_1)
        Me._fraBase_1.Controls.Add(Me.Label18)
        Me._fraBase_1.Controls.Add(Me._txtStatusNotDone_1)
        Me._fraBase_1.Controls.Add(Me._txtStatusDone_1)
        Me._fraBase_1.Controls.Add(Me._lstOptsStore_1)
        Me._fraBase_1.Controls.Add(Me.GroupBox1)
        Me._fraBase_1.Controls.Add(Me._fraOT_1)
        Me._fraBase_1.Controls.Add(Me._txtS_1)
        Me._fraBase_1.Controls.Add(Me._Frame1_1)
        Me._fraBase_1.Controls.Add(Me._Frame2_1)
        Me._fraBase_1.Controls.Add(Me._txtRowDLM_1)
        Me._fraBase_1.Controls.Add(Me._lbl_12)
        Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_1.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_1.Name = "_fraBase_1"
        Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_1.Size = New System.Drawing.Size(827, 546)
        Me._fraBase_1.TabIndex = 212
        Me._fraBase_1.TabStop = False
        '
        '_pnlUploadMultiStore_1
        '
        Me._pnlUploadMultiStore_1.AutoScroll = True
        Me._pnlUploadMultiStore_1.Controls.Add(Me._grpUploadMultiStore_1)
        Me._pnlUploadMultiStore_1.Location = New System.Drawing.Point(393, 394)
        Me._pnlUploadMultiStore_1.Name = "_pnlUploadMultiStore_1"
        Me._pnlUploadMultiStore_1.Size = New System.Drawing.Size(411, 146)
        Me._pnlUploadMultiStore_1.TabIndex = 391
        Me._pnlUploadMultiStore_1.Visible = False
        '
        '_grpUploadMultiStore_1
        '
        Me._grpUploadMultiStore_1.Controls.Add(Me._grpUploadMultiStore620_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclQOH_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclude4_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclude3_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclude2_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclude1_1)
        Me._grpUploadMultiStore_1.Controls.Add(Me.Label119)
        Me._grpUploadMultiStore_1.Controls.Add(Me._chkUploadMultiStoreExclude0_1)
        Me._grpUploadMultiStore_1.Location = New System.Drawing.Point(5, 4)
        Me._grpUploadMultiStore_1.Name = "_grpUploadMultiStore_1"
        Me._grpUploadMultiStore_1.Size = New System.Drawing.Size(403, 139)
        Me._grpUploadMultiStore_1.TabIndex = 22
        Me._grpUploadMultiStore_1.TabStop = False
        Me._grpUploadMultiStore_1.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
        '
        '_grpUploadMultiStore620_1
        '
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude7_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude14_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude19_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude9_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude13_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude8_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude18_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude12_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude6_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude17_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude11_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude5_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude16_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude10_1)
        Me._grpUploadMultiStore620_1.Controls.Add(Me._chkUploadMultiStoreExclude15_1)
        Me._grpUploadMultiStore620_1.Location = New System.Drawing.Point(6, 48)
        Me._grpUploadMultiStore620_1.Name = "_grpUploadMultiStore620_1"
        Me._grpUploadMultiStore620_1.Size = New System.Drawing.Size(391, 95)
        Me._grpUploadMultiStore620_1.TabIndex = 26
        Me._grpUploadMultiStore620_1.TabStop = False
        Me._grpUploadMultiStore620_1.Text = "Stores 6-20 - Diamond Edition or Better"
        '
        '_chkUploadMultiStoreExclude7_1
        '
        Me._chkUploadMultiStoreExclude7_1.AutoSize = True
        Me._chkUploadMultiStoreExclude7_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude7_1.Location = New System.Drawing.Point(138, 19)
        Me._chkUploadMultiStoreExclude7_1.Name = "_chkUploadMultiStoreExclude7_1"
        Me._chkUploadMultiStoreExclude7_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude7_1.TabIndex = 26
        Me._chkUploadMultiStoreExclude7_1.Tag = "chkUploadMultiStoreExclude7"
        Me._chkUploadMultiStoreExclude7_1.Text = "Store 8"
        Me._chkUploadMultiStoreExclude7_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude14_1
        '
        Me._chkUploadMultiStoreExclude14_1.AutoSize = True
        Me._chkUploadMultiStoreExclude14_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude14_1.Location = New System.Drawing.Point(280, 42)
        Me._chkUploadMultiStoreExclude14_1.Name = "_chkUploadMultiStoreExclude14_1"
        Me._chkUploadMultiStoreExclude14_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude14_1.TabIndex = 20
        Me._chkUploadMultiStoreExclude14_1.Tag = "chkUploadMultiStoreExclude14"
        Me._chkUploadMultiStoreExclude14_1.Text = "Store 15"
        Me._chkUploadMultiStoreExclude14_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude19_1
        '
        Me._chkUploadMultiStoreExclude19_1.AutoSize = True
        Me._chkUploadMultiStoreExclude19_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude19_1.Location = New System.Drawing.Point(280, 63)
        Me._chkUploadMultiStoreExclude19_1.Name = "_chkUploadMultiStoreExclude19_1"
        Me._chkUploadMultiStoreExclude19_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude19_1.TabIndex = 25
        Me._chkUploadMultiStoreExclude19_1.Tag = "chkUploadMultiStoreExclude19"
        Me._chkUploadMultiStoreExclude19_1.Text = "Store 20"
        Me._chkUploadMultiStoreExclude19_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude9_1
        '
        Me._chkUploadMultiStoreExclude9_1.AutoSize = True
        Me._chkUploadMultiStoreExclude9_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude9_1.Location = New System.Drawing.Point(279, 19)
        Me._chkUploadMultiStoreExclude9_1.Name = "_chkUploadMultiStoreExclude9_1"
        Me._chkUploadMultiStoreExclude9_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude9_1.TabIndex = 14
        Me._chkUploadMultiStoreExclude9_1.Tag = "chkUploadMultiStoreExclude9"
        Me._chkUploadMultiStoreExclude9_1.Text = "Store 10"
        Me._chkUploadMultiStoreExclude9_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude13_1
        '
        Me._chkUploadMultiStoreExclude13_1.AutoSize = True
        Me._chkUploadMultiStoreExclude13_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude13_1.Location = New System.Drawing.Point(204, 42)
        Me._chkUploadMultiStoreExclude13_1.Name = "_chkUploadMultiStoreExclude13_1"
        Me._chkUploadMultiStoreExclude13_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude13_1.TabIndex = 19
        Me._chkUploadMultiStoreExclude13_1.Tag = "chkUploadMultiStoreExclude13"
        Me._chkUploadMultiStoreExclude13_1.Text = "Store 14"
        Me._chkUploadMultiStoreExclude13_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude8_1
        '
        Me._chkUploadMultiStoreExclude8_1.AutoSize = True
        Me._chkUploadMultiStoreExclude8_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude8_1.Location = New System.Drawing.Point(204, 19)
        Me._chkUploadMultiStoreExclude8_1.Name = "_chkUploadMultiStoreExclude8_1"
        Me._chkUploadMultiStoreExclude8_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude8_1.TabIndex = 13
        Me._chkUploadMultiStoreExclude8_1.Tag = "chkUploadMultiStoreExclude8"
        Me._chkUploadMultiStoreExclude8_1.Text = "Store 9"
        Me._chkUploadMultiStoreExclude8_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude18_1
        '
        Me._chkUploadMultiStoreExclude18_1.AutoSize = True
        Me._chkUploadMultiStoreExclude18_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude18_1.Location = New System.Drawing.Point(204, 63)
        Me._chkUploadMultiStoreExclude18_1.Name = "_chkUploadMultiStoreExclude18_1"
        Me._chkUploadMultiStoreExclude18_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude18_1.TabIndex = 24
        Me._chkUploadMultiStoreExclude18_1.Tag = "chkUploadMultiStoreExclude18"
        Me._chkUploadMultiStoreExclude18_1.Text = "Store 19"
        Me._chkUploadMultiStoreExclude18_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude12_1
        '
        Me._chkUploadMultiStoreExclude12_1.AutoSize = True
        Me._chkUploadMultiStoreExclude12_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude12_1.Location = New System.Drawing.Point(138, 42)
        Me._chkUploadMultiStoreExclude12_1.Name = "_chkUploadMultiStoreExclude12_1"
        Me._chkUploadMultiStoreExclude12_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude12_1.TabIndex = 18
        Me._chkUploadMultiStoreExclude12_1.Tag = "chkUploadMultiStoreExclude12"
        Me._chkUploadMultiStoreExclude12_1.Text = "Store 13"
        Me._chkUploadMultiStoreExclude12_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude6_1
        '
        Me._chkUploadMultiStoreExclude6_1.AutoSize = True
        Me._chkUploadMultiStoreExclude6_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude6_1.Location = New System.Drawing.Point(72, 19)
        Me._chkUploadMultiStoreExclude6_1.Name = "_chkUploadMultiStoreExclude6_1"
        Me._chkUploadMultiStoreExclude6_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude6_1.TabIndex = 11
        Me._chkUploadMultiStoreExclude6_1.Tag = "chkUploadMultiStoreExclude6"
        Me._chkUploadMultiStoreExclude6_1.Text = "Store 7"
        Me._chkUploadMultiStoreExclude6_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude17_1
        '
        Me._chkUploadMultiStoreExclude17_1.AutoSize = True
        Me._chkUploadMultiStoreExclude17_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_1.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_1.Name = "_chkUploadMultiStoreExclude17_1"
        Me._chkUploadMultiStoreExclude17_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_1.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_1.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_1.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude11_1
        '
        Me._chkUploadMultiStoreExclude11_1.AutoSize = True
        Me._chkUploadMultiStoreExclude11_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_1.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_1.Name = "_chkUploadMultiStoreExclude11_1"
        Me._chkUploadMultiStoreExclude11_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_1.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_1.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_1.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude5_1
        '
        Me._chkUploadMultiStoreExclude5_1.AutoSize = True
        Me._chkUploadMultiStoreExclude5_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_1.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_1.Name = "_chkUploadMultiStoreExclude5_1"
        Me._chkUploadMultiStoreExclude5_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_1.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_1.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_1.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude16_1
        '
        Me._chkUploadMultiStoreExclude16_1.AutoSize = True
        Me._chkUploadMultiStoreExclude16_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_1.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_1.Name = "_chkUploadMultiStoreExclude16_1"
        Me._chkUploadMultiStoreExclude16_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_1.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_1.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_1.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude10_1
        '
        Me._chkUploadMultiStoreExclude10_1.AutoSize = True
        Me._chkUploadMultiStoreExclude10_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_1.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_1.Name = "_chkUploadMultiStoreExclude10_1"
        Me._chkUploadMultiStoreExclude10_1.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_1.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_1.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_1.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude15_1
        '
        Me._chkUploadMultiStoreExclude15_1.AutoSize = True
        Me._chkUploadMultiStoreExclude15_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_1.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_1.Name = "_chkUploadMultiStoreExclude15_1"
        Me._chkUploadMultiStoreExclude15_1.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_1.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_1.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_1.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclQOH_1
        '
        Me._chkUploadMultiStoreExclQOH_1.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_1.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_1.Name = "_chkUploadMultiStoreExclQOH_1"
        Me._chkUploadMultiStoreExclQOH_1.Size = New System.Drawing.Size(104, 18)
        Me._chkUploadMultiStoreExclQOH_1.TabIndex = 15
        Me._chkUploadMultiStoreExclQOH_1.Tag = "chkUploadMultiStoreExclQOH"
        Me._chkUploadMultiStoreExclQOH_1.Text = "By Qty On Hand"
        Me._chkUploadMultiStoreExclQOH_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude4_1
        '
        Me._chkUploadMultiStoreExclude4_1.AutoSize = True
        Me._chkUploadMultiStoreExclude4_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude4_1.Location = New System.Drawing.Point(284, 32)
        Me._chkUploadMultiStoreExclude4_1.Name = "_chkUploadMultiStoreExclude4_1"
        Me._chkUploadMultiStoreExclude4_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude4_1.TabIndex = 9
        Me._chkUploadMultiStoreExclude4_1.Tag = "chkUploadMultiStoreExclude4"
        Me._chkUploadMultiStoreExclude4_1.Text = "Store 5"
        Me._chkUploadMultiStoreExclude4_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude3_1
        '
        Me._chkUploadMultiStoreExclude3_1.AutoSize = True
        Me._chkUploadMultiStoreExclude3_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude3_1.Location = New System.Drawing.Point(209, 32)
        Me._chkUploadMultiStoreExclude3_1.Name = "_chkUploadMultiStoreExclude3_1"
        Me._chkUploadMultiStoreExclude3_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude3_1.TabIndex = 8
        Me._chkUploadMultiStoreExclude3_1.Tag = "chkUploadMultiStoreExclude3"
        Me._chkUploadMultiStoreExclude3_1.Text = "Store 4"
        Me._chkUploadMultiStoreExclude3_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude2_1
        '
        Me._chkUploadMultiStoreExclude2_1.AutoSize = True
        Me._chkUploadMultiStoreExclude2_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude2_1.Location = New System.Drawing.Point(143, 32)
        Me._chkUploadMultiStoreExclude2_1.Name = "_chkUploadMultiStoreExclude2_1"
        Me._chkUploadMultiStoreExclude2_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude2_1.TabIndex = 7
        Me._chkUploadMultiStoreExclude2_1.Tag = "chkUploadMultiStoreExclude2"
        Me._chkUploadMultiStoreExclude2_1.Text = "Store 3"
        Me._chkUploadMultiStoreExclude2_1.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude1_1
        '
        Me._chkUploadMultiStoreExclude1_1.AutoSize = True
        Me._chkUploadMultiStoreExclude1_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude1_1.Location = New System.Drawing.Point(77, 32)
        Me._chkUploadMultiStoreExclude1_1.Name = "_chkUploadMultiStoreExclude1_1"
        Me._chkUploadMultiStoreExclude1_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude1_1.TabIndex = 6
        Me._chkUploadMultiStoreExclude1_1.Tag = "chkUploadMultiStoreExclude1"
        Me._chkUploadMultiStoreExclude1_1.Text = "Store 2"
        Me._chkUploadMultiStoreExclude1_1.UseVisualStyleBackColor = False
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(4, 16)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(217, 14)
        Me.Label119.TabIndex = 5
        Me.Label119.Text = "Exclude Inventory Quantity for these stores"
        '
        '_chkUploadMultiStoreExclude0_1
        '
        Me._chkUploadMultiStoreExclude0_1.AutoSize = True
        Me._chkUploadMultiStoreExclude0_1.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude0_1.Location = New System.Drawing.Point(11, 32)
        Me._chkUploadMultiStoreExclude0_1.Name = "_chkUploadMultiStoreExclude0_1"
        Me._chkUploadMultiStoreExclude0_1.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude0_1.TabIndex = 4
        Me._chkUploadMultiStoreExclude0_1.Tag = "_chkUploadMultiStoreExclude0"
        Me._chkUploadMultiStoreExclude0_1.Text = "Store 1"
        Me._chkUploadMultiStoreExclude0_1.UseVisualStyleBackColor = False
        '
        '_fraStoreTime_1
        '
        Me._fraStoreTime_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraStoreTime_1.Controls.Add(Me._txtStoreTimeDiff_1)
        Me._fraStoreTime_1.Controls.Add(Me._chkStoreTimeIsGMT_1)
        Me._fraStoreTime_1.Controls.Add(Me.Label23)
        Me._fraStoreTime_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraStoreTime_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraStoreTime_1.Location = New System.Drawing.Point(506, 256)
        Me._fraStoreTime_1.Name = "_fraStoreTime_1"
        Me._fraStoreTime_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraStoreTime_1.Size = New System.Drawing.Size(225, 73)
        Me._fraStoreTime_1.TabIndex = 387
        Me._fraStoreTime_1.TabStop = False
        Me._fraStoreTime_1.Text = "Interface  Time is from Local Time"
        '
        '_chkStoreTimeIsGMT_1
        '
        Me._chkStoreTimeIsGMT_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreTimeIsGMT_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreTimeIsGMT_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreTimeIsGMT_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreTimeIsGMT_1.Location = New System.Drawing.Point(8, 40)
        Me._chkStoreTimeIsGMT_1.Name = "_chkStoreTimeIsGMT_1"
        Me._chkStoreTimeIsGMT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreTimeIsGMT_1.Size = New System.Drawing.Size(113, 17)
        Me._chkStoreTimeIsGMT_1.TabIndex = 135
        Me._chkStoreTimeIsGMT_1.Tag = "chkStoreTimeIsGMT"
        Me._chkStoreTimeIsGMT_1.Text = "Interface  Time is GMT"
        Me._chkStoreTimeIsGMT_1.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(567, 335)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(235, 21)
        Me.Label18.TabIndex = 386
        Me.Label18.Text = "Statuses Done                                   Not Done"
        '
        '_txtStatusNotDone_1
        '
        Me._txtStatusNotDone_1.AcceptsReturn = True
        Me._txtStatusNotDone_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusNotDone_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusNotDone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusNotDone_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusNotDone_1.Location = New System.Drawing.Point(737, 359)
        Me._txtStatusNotDone_1.MaxLength = 0
        Me._txtStatusNotDone_1.Name = "_txtStatusNotDone_1"
        Me._txtStatusNotDone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusNotDone_1.Size = New System.Drawing.Size(65, 20)
        Me._txtStatusNotDone_1.TabIndex = 385
        Me._txtStatusNotDone_1.Tag = "txtStatusNotDone"
        Me._txtStatusNotDone_1.Text = "New"
        '
        '_txtStatusDone_1
        '
        Me._txtStatusDone_1.AcceptsReturn = True
        Me._txtStatusDone_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtStatusDone_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStatusDone_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStatusDone_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStatusDone_1.Location = New System.Drawing.Point(570, 359)
        Me._txtStatusDone_1.MaxLength = 0
        Me._txtStatusDone_1.Name = "_txtStatusDone_1"
        Me._txtStatusDone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStatusDone_1.Size = New System.Drawing.Size(146, 20)
        Me._txtStatusDone_1.TabIndex = 384
        Me._txtStatusDone_1.Tag = "txtStatusDone"
        Me._txtStatusDone_1.Text = "LorveTor Imported To QBPOS"
        '
        '_lstOptsStore_1
        '
        Me._lstOptsStore_1.CheckOnClick = True
        Me._lstOptsStore_1.FormattingEnabled = True
        Me._lstOptsStore_1.Items.AddRange(New Object() {"Add Options to Item Name", "Don't Get Size And Attribute from Cart's Options", "Don't Add Size then Attriibute to Item Name", "Use Replaced (short) Size / Attribute for POS's Item's Size / Attribute", "Use Original (long) Size / Attribute for POS's Item's Name", "All Item Options are Items", "Size and Attribute MUST in in rep table", "Reverse Size and Attribute in ITEM", "Reverse Size and Attribute in OPTIONS", "Use Done Control for Flagging Orders", "Flag Order EVEN if HAS ERROR", "Ignore Tax Difference warning msg"})
        Me._lstOptsStore_1.Location = New System.Drawing.Point(264, 19)
        Me._lstOptsStore_1.Name = "_lstOptsStore_1"
        Me._lstOptsStore_1.Size = New System.Drawing.Size(392, 109)
        Me._lstOptsStore_1.TabIndex = 383
        Me._lstOptsStore_1.Tag = "lstOptsStore"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label95)
        Me.GroupBox1.Controls.Add(Me._txtAttrNames_1)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me._txtSizeNames_1)
        Me.GroupBox1.Controls.Add(Me._txtSizeFieldNo_1)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me._txtAttributeFieldNo_1)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me._txtNameValSep_1)
        Me.GroupBox1.Controls.Add(Me._chkPutInAttributeName_1)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me._cboOptionNameSeparator_1)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me._cboOptionsSeparator_1)
        Me.GroupBox1.Controls.Add(Me._txtOptionRemoveChars_1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 143)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 186)
        Me.GroupBox1.TabIndex = 382
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Options/Attributes Handling"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(272, 100)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(117, 14)
        Me.Label95.TabIndex = 45
        Me.Label95.Text = "Cart Name for Attribute"
        '
        '_txtAttrNames_1
        '
        Me._txtAttrNames_1.Location = New System.Drawing.Point(274, 116)
        Me._txtAttrNames_1.Name = "_txtAttrNames_1"
        Me._txtAttrNames_1.Size = New System.Drawing.Size(155, 20)
        Me._txtAttrNames_1.TabIndex = 44
        Me._txtAttrNames_1.Tag = "txtAttrNames"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(9, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(230, 14)
        Me.Label16.TabIndex = 43
        Me.Label16.Text = "Cart Name for Size (separated by semicolon ;)"
        '
        '_txtSizeNames_1
        '
        Me._txtSizeNames_1.Location = New System.Drawing.Point(11, 120)
        Me._txtSizeNames_1.Name = "_txtSizeNames_1"
        Me._txtSizeNames_1.Size = New System.Drawing.Size(228, 20)
        Me._txtSizeNames_1.TabIndex = 42
        Me._txtSizeNames_1.Tag = "txtSizeNames"
        '
        '_txtSizeFieldNo_1
        '
        Me._txtSizeFieldNo_1.Location = New System.Drawing.Point(372, 77)
        Me._txtSizeFieldNo_1.Name = "_txtSizeFieldNo_1"
        Me._txtSizeFieldNo_1.Size = New System.Drawing.Size(38, 20)
        Me._txtSizeFieldNo_1.TabIndex = 41
        Me._txtSizeFieldNo_1.Tag = "txtSizeFieldNo"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(355, 60)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 14)
        Me.Label13.TabIndex = 40
        Me.Label13.Text = "Size is field #"
        '
        '_txtAttributeFieldNo_1
        '
        Me._txtAttributeFieldNo_1.Location = New System.Drawing.Point(370, 37)
        Me._txtAttributeFieldNo_1.Name = "_txtAttributeFieldNo_1"
        Me._txtAttributeFieldNo_1.Size = New System.Drawing.Size(38, 20)
        Me._txtAttributeFieldNo_1.TabIndex = 39
        Me._txtAttributeFieldNo_1.Tag = "txtAttributeFieldNo"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(338, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(88, 14)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Atribute is field #"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 143)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(299, 14)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "----------------------  During Download ----------------------------"
        '
        '_txtNameValSep_1
        '
        Me._txtNameValSep_1.Location = New System.Drawing.Point(275, 160)
        Me._txtNameValSep_1.Name = "_txtNameValSep_1"
        Me._txtNameValSep_1.Size = New System.Drawing.Size(38, 20)
        Me._txtNameValSep_1.TabIndex = 32
        Me._txtNameValSep_1.Tag = "txtNameValSep"
        '
        '_chkPutInAttributeName_1
        '
        Me._chkPutInAttributeName_1.AutoSize = True
        Me._chkPutInAttributeName_1.Location = New System.Drawing.Point(11, 162)
        Me._chkPutInAttributeName_1.Name = "_chkPutInAttributeName_1"
        Me._chkPutInAttributeName_1.Size = New System.Drawing.Size(257, 18)
        Me._chkPutInAttributeName_1.TabIndex = 31
        Me._chkPutInAttributeName_1.Tag = "chkPutInAttributeName"
        Me._chkPutInAttributeName_1.Text = "Put In Attribute Name - Separate from value with"
        Me._chkPutInAttributeName_1.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(134, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(70, 14)
        Me.Label5.TabIndex = 30
        Me.Label5.Text = "Name / Value"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 58)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Options (set)"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(88, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 14)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Separators"
        '
        '_cboOptionNameSeparator_1
        '
        Me._cboOptionNameSeparator_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionNameSeparator_1.FormattingEnabled = True
        Me._cboOptionNameSeparator_1.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionNameSeparator_1.Location = New System.Drawing.Point(137, 75)
        Me._cboOptionNameSeparator_1.Name = "_cboOptionNameSeparator_1"
        Me._cboOptionNameSeparator_1.Size = New System.Drawing.Size(79, 27)
        Me._cboOptionNameSeparator_1.TabIndex = 3
        Me._cboOptionNameSeparator_1.Tag = "cboOptionNameSeparator \ Option names, values are specified by this"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(103, 14)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Remove Characters"
        '
        '_cboOptionsSeparator_1
        '
        Me._cboOptionsSeparator_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboOptionsSeparator_1.FormattingEnabled = True
        Me._cboOptionsSeparator_1.Items.AddRange(New Object() {"", "{LF}", "{CR}", "{NL}", "{TAB}"})
        Me._cboOptionsSeparator_1.Location = New System.Drawing.Point(15, 75)
        Me._cboOptionsSeparator_1.Name = "_cboOptionsSeparator_1"
        Me._cboOptionsSeparator_1.Size = New System.Drawing.Size(75, 27)
        Me._cboOptionsSeparator_1.TabIndex = 1
        Me._cboOptionsSeparator_1.Tag = "cboOptionsSeparator \ Options are specified by this"
        '
        '_txtOptionRemoveChars_1
        '
        Me._txtOptionRemoveChars_1.Location = New System.Drawing.Point(120, 19)
        Me._txtOptionRemoveChars_1.Name = "_txtOptionRemoveChars_1"
        Me._txtOptionRemoveChars_1.Size = New System.Drawing.Size(112, 20)
        Me._txtOptionRemoveChars_1.TabIndex = 0
        Me._txtOptionRemoveChars_1.Tag = "txtOptionRemoveChars"
        '
        '_txtS_1
        '
        Me._txtS_1.AcceptsReturn = True
        Me._txtS_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtS_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtS_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtS_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtS_1.Location = New System.Drawing.Point(422, 359)
        Me._txtS_1.MaxLength = 0
        Me._txtS_1.Name = "_txtS_1"
        Me._txtS_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtS_1.Size = New System.Drawing.Size(41, 20)
        Me._txtS_1.TabIndex = 242
        Me._txtS_1.Tag = "txtS"
        Me._txtS_1.Text = "{TAB}"
        Me._txtS_1.Visible = False
        '
        '_Frame1_1
        '
        Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_1.Controls.Add(Me.Label104)
        Me._Frame1_1.Controls.Add(Me.Label105)
        Me._Frame1_1.Controls.Add(Me._txtCartPaymentItem_1)
        Me._Frame1_1.Controls.Add(Me._txtCartDiscountItem_1)
        Me._Frame1_1.Controls.Add(Me._txtCartShippingItem_1)
        Me._Frame1_1.Controls.Add(Me._txtCartTaxItem_1)
        Me._Frame1_1.Controls.Add(Me._lbl_11)
        Me._Frame1_1.Controls.Add(Me._lbl_10)
        Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_1.Location = New System.Drawing.Point(677, 16)
        Me._Frame1_1.Name = "_Frame1_1"
        Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_1.Size = New System.Drawing.Size(144, 223)
        Me._Frame1_1.TabIndex = 237
        Me._Frame1_1.TabStop = False
        Me._Frame1_1.Text = "Interface  Items "
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_11.Location = New System.Drawing.Point(6, 16)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(105, 17)
        Me._lbl_11.TabIndex = 241
        Me._lbl_11.Text = "Shipping Item"
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_10.Location = New System.Drawing.Point(4, 61)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(79, 18)
        Me._lbl_10.TabIndex = 240
        Me._lbl_10.Text = "Tax Item"
        '
        '_Frame2_1
        '
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me._optDiscAreAmts_1)
        Me._Frame2_1.Controls.Add(Me._optDiscArePCLetQBCalc_1)
        Me._Frame2_1.Controls.Add(Me._optDiscArePCButCalcAmt_1)
        Me._Frame2_1.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_1)
        Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_1.Location = New System.Drawing.Point(8, 16)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(250, 121)
        Me._Frame2_1.TabIndex = 232
        Me._Frame2_1.TabStop = False
        Me._Frame2_1.Text = "Discounts"
        '
        '_txtRowDLM_1
        '
        Me._txtRowDLM_1.AcceptsReturn = True
        Me._txtRowDLM_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRowDLM_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRowDLM_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRowDLM_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtRowDLM_1.Location = New System.Drawing.Point(478, 359)
        Me._txtRowDLM_1.MaxLength = 0
        Me._txtRowDLM_1.Name = "_txtRowDLM_1"
        Me._txtRowDLM_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRowDLM_1.Size = New System.Drawing.Size(65, 20)
        Me._txtRowDLM_1.TabIndex = 213
        Me._txtRowDLM_1.Tag = "txtRowDLM"
        Me._txtRowDLM_1.Text = "|"
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_12.Location = New System.Drawing.Point(478, 335)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(73, 25)
        Me._lbl_12.TabIndex = 243
        Me._lbl_12.Text = "Row Delimiter for File Imports"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(833, 564)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Interface  3"
        '
        '_fraBase_2
        '
        Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_2.Controls.Add(Me._pnlUploadMultiStore_2)
        Me._fraBase_2.Controls.Add(Me.GroupBox2)
        Me._fraBase_2.Controls.Add(Me._fraStoreTime_2)
        Me._fraBase_2.Controls.Add(Me.Label19)
        Me._fraBase_2.Controls.Add(Me._txtStatusNotDone_2)
        Me._fraBase_2.Controls.Add(Me._txtStatusDone_2)
        Me._fraBase_2.Controls.Add(Me._lstOptsStore_2)
        Me._fraBase_2.Controls.Add(Me._fraOT_2)
        Me._fraBase_2.Controls.Add(Me._txtS_2)
        Me._fraBase_2.Controls.Add(Me._Frame1_2)
        Me._fraBase_2.Controls.Add(Me._Frame2_2)
        Me._fraBase_2.Controls.Add(Me._txtRowDLM_2)
        Me._fraBase_2.Controls.Add(Me._lbl_22)
        Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_2.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_2.Name = "_fraBase_2"
        Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_2.Size = New System.Drawing.Size(827, 558)
        Me._fraBase_2.TabIndex = 244
        Me._fraBase_2.TabStop = False
        '
        '_pnlUploadMultiStore_2
        '
        Me._pnlUploadMultiStore_2.AutoScroll = True
        Me._pnlUploadMultiStore_2.Controls.Add(Me._grpUploadMultiStore_2)
        Me._pnlUploadMultiStore_2.Location = New System.Drawing.Point(407, 386)
        Me._pnlUploadMultiStore_2.Name = "_pnlUploadMultiStore_2"
        Me._pnlUploadMultiStore_2.Size = New System.Drawing.Size(411, 146)
        Me._pnlUploadMultiStore_2.TabIndex = 397
        Me._pnlUploadMultiStore_2.Visible = False
        '
        '_grpUploadMultiStore_2
        '
        Me._grpUploadMultiStore_2.Controls.Add(Me._grpUploadMultiStore620_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclQOH_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclude4_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclude3_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclude2_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclude1_2)
        Me._grpUploadMultiStore_2.Controls.Add(Me.Label120)
        Me._grpUploadMultiStore_2.Controls.Add(Me._chkUploadMultiStoreExclude0_2)
        Me._grpUploadMultiStore_2.Location = New System.Drawing.Point(5, 4)
        Me._grpUploadMultiStore_2.Name = "_grpUploadMultiStore_2"
        Me._grpUploadMultiStore_2.Size = New System.Drawing.Size(403, 139)
        Me._grpUploadMultiStore_2.TabIndex = 22
        Me._grpUploadMultiStore_2.TabStop = False
        Me._grpUploadMultiStore_2.Text = "Multi-Store -Stores 1-5  Platinum Edition or Better"
        '
        '_grpUploadMultiStore620_2
        '
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude7_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude14_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude19_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude9_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude13_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude8_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude18_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude12_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude6_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude17_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude11_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude5_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude16_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude10_2)
        Me._grpUploadMultiStore620_2.Controls.Add(Me._chkUploadMultiStoreExclude15_2)
        Me._grpUploadMultiStore620_2.Location = New System.Drawing.Point(6, 48)
        Me._grpUploadMultiStore620_2.Name = "_grpUploadMultiStore620_2"
        Me._grpUploadMultiStore620_2.Size = New System.Drawing.Size(391, 95)
        Me._grpUploadMultiStore620_2.TabIndex = 26
        Me._grpUploadMultiStore620_2.TabStop = False
        Me._grpUploadMultiStore620_2.Text = "Stores 6-20 - Diamond Edition or Better"
        '
        '_chkUploadMultiStoreExclude7_2
        '
        Me._chkUploadMultiStoreExclude7_2.AutoSize = True
        Me._chkUploadMultiStoreExclude7_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude7_2.Location = New System.Drawing.Point(138, 19)
        Me._chkUploadMultiStoreExclude7_2.Name = "_chkUploadMultiStoreExclude7_2"
        Me._chkUploadMultiStoreExclude7_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude7_2.TabIndex = 26
        Me._chkUploadMultiStoreExclude7_2.Tag = "chkUploadMultiStoreExclude7"
        Me._chkUploadMultiStoreExclude7_2.Text = "Store 8"
        Me._chkUploadMultiStoreExclude7_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude14_2
        '
        Me._chkUploadMultiStoreExclude14_2.AutoSize = True
        Me._chkUploadMultiStoreExclude14_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude14_2.Location = New System.Drawing.Point(280, 42)
        Me._chkUploadMultiStoreExclude14_2.Name = "_chkUploadMultiStoreExclude14_2"
        Me._chkUploadMultiStoreExclude14_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude14_2.TabIndex = 20
        Me._chkUploadMultiStoreExclude14_2.Tag = "chkUploadMultiStoreExclude14"
        Me._chkUploadMultiStoreExclude14_2.Text = "Store 15"
        Me._chkUploadMultiStoreExclude14_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude19_2
        '
        Me._chkUploadMultiStoreExclude19_2.AutoSize = True
        Me._chkUploadMultiStoreExclude19_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude19_2.Location = New System.Drawing.Point(280, 63)
        Me._chkUploadMultiStoreExclude19_2.Name = "_chkUploadMultiStoreExclude19_2"
        Me._chkUploadMultiStoreExclude19_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude19_2.TabIndex = 25
        Me._chkUploadMultiStoreExclude19_2.Tag = "chkUploadMultiStoreExclude19"
        Me._chkUploadMultiStoreExclude19_2.Text = "Store 20"
        Me._chkUploadMultiStoreExclude19_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude9_2
        '
        Me._chkUploadMultiStoreExclude9_2.AutoSize = True
        Me._chkUploadMultiStoreExclude9_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude9_2.Location = New System.Drawing.Point(279, 19)
        Me._chkUploadMultiStoreExclude9_2.Name = "_chkUploadMultiStoreExclude9_2"
        Me._chkUploadMultiStoreExclude9_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude9_2.TabIndex = 14
        Me._chkUploadMultiStoreExclude9_2.Tag = "chkUploadMultiStoreExclude9"
        Me._chkUploadMultiStoreExclude9_2.Text = "Store 10"
        Me._chkUploadMultiStoreExclude9_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude13_2
        '
        Me._chkUploadMultiStoreExclude13_2.AutoSize = True
        Me._chkUploadMultiStoreExclude13_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude13_2.Location = New System.Drawing.Point(204, 42)
        Me._chkUploadMultiStoreExclude13_2.Name = "_chkUploadMultiStoreExclude13_2"
        Me._chkUploadMultiStoreExclude13_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude13_2.TabIndex = 19
        Me._chkUploadMultiStoreExclude13_2.Tag = "chkUploadMultiStoreExclude13"
        Me._chkUploadMultiStoreExclude13_2.Text = "Store 14"
        Me._chkUploadMultiStoreExclude13_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude8_2
        '
        Me._chkUploadMultiStoreExclude8_2.AutoSize = True
        Me._chkUploadMultiStoreExclude8_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude8_2.Location = New System.Drawing.Point(204, 19)
        Me._chkUploadMultiStoreExclude8_2.Name = "_chkUploadMultiStoreExclude8_2"
        Me._chkUploadMultiStoreExclude8_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude8_2.TabIndex = 13
        Me._chkUploadMultiStoreExclude8_2.Tag = "chkUploadMultiStoreExclude8"
        Me._chkUploadMultiStoreExclude8_2.Text = "Store 9"
        Me._chkUploadMultiStoreExclude8_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude18_2
        '
        Me._chkUploadMultiStoreExclude18_2.AutoSize = True
        Me._chkUploadMultiStoreExclude18_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude18_2.Location = New System.Drawing.Point(204, 63)
        Me._chkUploadMultiStoreExclude18_2.Name = "_chkUploadMultiStoreExclude18_2"
        Me._chkUploadMultiStoreExclude18_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude18_2.TabIndex = 24
        Me._chkUploadMultiStoreExclude18_2.Tag = "chkUploadMultiStoreExclude18"
        Me._chkUploadMultiStoreExclude18_2.Text = "Store 19"
        Me._chkUploadMultiStoreExclude18_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude12_2
        '
        Me._chkUploadMultiStoreExclude12_2.AutoSize = True
        Me._chkUploadMultiStoreExclude12_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude12_2.Location = New System.Drawing.Point(138, 42)
        Me._chkUploadMultiStoreExclude12_2.Name = "_chkUploadMultiStoreExclude12_2"
        Me._chkUploadMultiStoreExclude12_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude12_2.TabIndex = 18
        Me._chkUploadMultiStoreExclude12_2.Tag = "chkUploadMultiStoreExclude12"
        Me._chkUploadMultiStoreExclude12_2.Text = "Store 13"
        Me._chkUploadMultiStoreExclude12_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude6_2
        '
        Me._chkUploadMultiStoreExclude6_2.AutoSize = True
        Me._chkUploadMultiStoreExclude6_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude6_2.Location = New System.Drawing.Point(72, 19)
        Me._chkUploadMultiStoreExclude6_2.Name = "_chkUploadMultiStoreExclude6_2"
        Me._chkUploadMultiStoreExclude6_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude6_2.TabIndex = 11
        Me._chkUploadMultiStoreExclude6_2.Tag = "chkUploadMultiStoreExclude6"
        Me._chkUploadMultiStoreExclude6_2.Text = "Store 7"
        Me._chkUploadMultiStoreExclude6_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude17_2
        '
        Me._chkUploadMultiStoreExclude17_2.AutoSize = True
        Me._chkUploadMultiStoreExclude17_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude17_2.Location = New System.Drawing.Point(138, 63)
        Me._chkUploadMultiStoreExclude17_2.Name = "_chkUploadMultiStoreExclude17_2"
        Me._chkUploadMultiStoreExclude17_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude17_2.TabIndex = 23
        Me._chkUploadMultiStoreExclude17_2.Tag = "chkUploadMultiStoreExclude17"
        Me._chkUploadMultiStoreExclude17_2.Text = "Store 18"
        Me._chkUploadMultiStoreExclude17_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude11_2
        '
        Me._chkUploadMultiStoreExclude11_2.AutoSize = True
        Me._chkUploadMultiStoreExclude11_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude11_2.Location = New System.Drawing.Point(72, 40)
        Me._chkUploadMultiStoreExclude11_2.Name = "_chkUploadMultiStoreExclude11_2"
        Me._chkUploadMultiStoreExclude11_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude11_2.TabIndex = 17
        Me._chkUploadMultiStoreExclude11_2.Tag = "chkUploadMultiStoreExclude11"
        Me._chkUploadMultiStoreExclude11_2.Text = "Store 12"
        Me._chkUploadMultiStoreExclude11_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude5_2
        '
        Me._chkUploadMultiStoreExclude5_2.AutoSize = True
        Me._chkUploadMultiStoreExclude5_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude5_2.Location = New System.Drawing.Point(6, 19)
        Me._chkUploadMultiStoreExclude5_2.Name = "_chkUploadMultiStoreExclude5_2"
        Me._chkUploadMultiStoreExclude5_2.Size = New System.Drawing.Size(61, 18)
        Me._chkUploadMultiStoreExclude5_2.TabIndex = 10
        Me._chkUploadMultiStoreExclude5_2.Tag = "chkUploadMultiStoreExclude5"
        Me._chkUploadMultiStoreExclude5_2.Text = "Store 6"
        Me._chkUploadMultiStoreExclude5_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude16_2
        '
        Me._chkUploadMultiStoreExclude16_2.AutoSize = True
        Me._chkUploadMultiStoreExclude16_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude16_2.Location = New System.Drawing.Point(72, 63)
        Me._chkUploadMultiStoreExclude16_2.Name = "_chkUploadMultiStoreExclude16_2"
        Me._chkUploadMultiStoreExclude16_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude16_2.TabIndex = 22
        Me._chkUploadMultiStoreExclude16_2.Tag = "chkUploadMultiStoreExclude16"
        Me._chkUploadMultiStoreExclude16_2.Text = "Store 17"
        Me._chkUploadMultiStoreExclude16_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude10_2
        '
        Me._chkUploadMultiStoreExclude10_2.AutoSize = True
        Me._chkUploadMultiStoreExclude10_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude10_2.Location = New System.Drawing.Point(6, 42)
        Me._chkUploadMultiStoreExclude10_2.Name = "_chkUploadMultiStoreExclude10_2"
        Me._chkUploadMultiStoreExclude10_2.Size = New System.Drawing.Size(66, 18)
        Me._chkUploadMultiStoreExclude10_2.TabIndex = 16
        Me._chkUploadMultiStoreExclude10_2.Tag = "chkUploadMultiStoreExclude10"
        Me._chkUploadMultiStoreExclude10_2.Text = "Store 11"
        Me._chkUploadMultiStoreExclude10_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclude15_2
        '
        Me._chkUploadMultiStoreExclude15_2.AutoSize = True
        Me._chkUploadMultiStoreExclude15_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclude15_2.Location = New System.Drawing.Point(6, 63)
        Me._chkUploadMultiStoreExclude15_2.Name = "_chkUploadMultiStoreExclude15_2"
        Me._chkUploadMultiStoreExclude15_2.Size = New System.Drawing.Size(67, 18)
        Me._chkUploadMultiStoreExclude15_2.TabIndex = 21
        Me._chkUploadMultiStoreExclude15_2.Tag = "chkUploadMultiStoreExclude15"
        Me._chkUploadMultiStoreExclude15_2.Text = "Store 16"
        Me._chkUploadMultiStoreExclude15_2.UseVisualStyleBackColor = False
        '
        '_chkUploadMultiStoreExclQOH_2
        '
        Me._chkUploadMultiStoreExclQOH_2.AutoSize = True
        Me._chkUploadMultiStoreExclQOH_2.BackColor = System.Drawing.Color.Transparent
        Me._chkUploadMultiStoreExclQOH_2.Location = New System.Drawing.Point(262, 8)
        Me._chkUploadMultiStoreExclQOH_2.Name = "_chkUploadMultiStoreExclQOH_2"
    End Sub
End Class
