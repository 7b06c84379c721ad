Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart9()
        Me._Label7_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label7_11.Size = New System.Drawing.Size(54, 20)
        Me._Label7_11.TabIndex = 322
        Me._Label7_11.Text = "From"
        Me._Label7_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label8_11.BackColor = System.Drawing.SystemColors.Control
        Me._Label8_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_11.Location = New System.Drawing.Point(448, 64)
        Me._Label8_11.Name = "_Label8_11"
        Me._Label8_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_11.Size = New System.Drawing.Size(46, 21)
        Me._Label8_11.TabIndex = 321
        Me._Label8_11.Text = "To"
        Me._Label8_11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label8_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label8_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label8_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label8_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label8_10.Location = New System.Drawing.Point(285, 68)
        Me._Label8_10.Name = "_Label8_10"
        Me._Label8_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label8_10.Size = New System.Drawing.Size(28, 17)
        Me._Label8_10.TabIndex = 320
        Me._Label8_10.Text = "To"
        Me._Label8_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._Label7_10.BackColor = System.Drawing.SystemColors.Control
        Me._Label7_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label7_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label7_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label7_10.Location = New System.Drawing.Point(285, 47)
        Me._Label7_10.Name = "_Label7_10"
        Me._Label7_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label7_10.Size = New System.Drawing.Size(38, 23)
        Me._Label7_10.TabIndex = 319
        Me._Label7_10.Text = "From"
        Me._Label7_10.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._fraTransIDs_5.BackColor = System.Drawing.SystemColors.Control
        Me._fraTransIDs_5.Controls.Add(Me._txtTrnsNoPrefix_5)
        Me._fraTransIDs_5.Controls.Add(Me._lblLastOrder_5)
        Me._fraTransIDs_5.Controls.Add(Me._lbl_31)
        Me._fraTransIDs_5.Controls.Add(Me._lbl_30)
        Me._fraTransIDs_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraTransIDs_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraTransIDs_5.Location = New System.Drawing.Point(8, 216)
        Me._fraTransIDs_5.Name = "_fraTransIDs_5"
        Me._fraTransIDs_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTransIDs_5.Size = New System.Drawing.Size(265, 57)
        Me._fraTransIDs_5.TabIndex = 293
        Me._fraTransIDs_5.TabStop = False
        Me._fraTransIDs_5.Text = "Transaction IDs"
        Me._lblLastOrder_5.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_5.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_5.Name = "_lblLastOrder_5"
        Me._lblLastOrder_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_5.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_5.TabIndex = 297
        Me._lbl_31.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_31.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_31.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_31.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_31.Location = New System.Drawing.Point(8, 16)
        Me._lbl_31.Name = "_lbl_31"
        Me._lbl_31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_31.Size = New System.Drawing.Size(113, 17)
        Me._lbl_31.TabIndex = 296
        Me._lbl_31.Text = "Last Order Processed="
        Me._lbl_30.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_30.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_30.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_30.Location = New System.Drawing.Point(8, 32)
        Me._lbl_30.Name = "_lbl_30"
        Me._lbl_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_30.Size = New System.Drawing.Size(113, 17)
        Me._lbl_30.TabIndex = 295
        Me._lbl_30.Text = "Transaction No Prefix"
        Me._Frame8_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame8_5.Controls.Add(Me._txtTrnsOKSQLStringFFN_5)
        Me._Frame8_5.Controls.Add(Me._chkSQLTransOK_5)
        Me._Frame8_5.Controls.Add(Me._chkSQLTransErr_5)
        Me._Frame8_5.Controls.Add(Me._txtTrnsErrQLStringFFN_5)
        Me._Frame8_5.Controls.Add(Me._lbl_29)
        Me._Frame8_5.Controls.Add(Me._lbl_28)
        Me._Frame8_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame8_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame8_5.Location = New System.Drawing.Point(8, 272)
        Me._Frame8_5.Name = "_Frame8_5"
        Me._Frame8_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame8_5.Size = New System.Drawing.Size(377, 113)
        Me._Frame8_5.TabIndex = 286
        Me._Frame8_5.TabStop = False
        Me._Frame8_5.Text = "Do after each Transaction"
        Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_29.Location = New System.Drawing.Point(8, 16)
        Me._lbl_29.Name = "_lbl_29"
        Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_29.Size = New System.Drawing.Size(193, 17)
        Me._lbl_29.TabIndex = 292
        Me._lbl_29.Text = "Update SQL if Transaction has NO error"
        Me._Frame2_5.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_5.Controls.Add(Me._txtResetSQLFile_5)
        Me._Frame2_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_5.Location = New System.Drawing.Point(360, 216)
        Me._Frame2_5.Name = "_Frame2_5"
        Me._Frame2_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_5.Size = New System.Drawing.Size(409, 57)
        Me._Frame2_5.TabIndex = 277
        Me._Frame2_5.TabStop = False
        Me._Frame2_5.Text = "Reset SQL String File Name"
        Me._chkStoreInActive_5.AutoSize = True
        Me._chkStoreInActive_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_5.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_5.Name = "_chkStoreInActive_5"
        Me._chkStoreInActive_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_5.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_5.TabIndex = 276
        Me._chkStoreInActive_5.Tag = "chkStoreInActive"
        Me._chkStoreInActive_5.Text = "Inactive for Automatic Download"
        Me._chkStoreInActive_5.UseVisualStyleBackColor = False
        Me._ssTabWebs_TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me._ssTabWebs_TabPage6.Controls.Add(Me.GroupBox2)
        Me._ssTabWebs_TabPage6.Location = New System.Drawing.Point(4, 22)
        Me._ssTabWebs_TabPage6.Name = "_ssTabWebs_TabPage6"
        Me._ssTabWebs_TabPage6.Size = New System.Drawing.Size(801, 447)
        Me._ssTabWebs_TabPage6.TabIndex = 6
        Me._ssTabWebs_TabPage6.Text = "Interface 7"
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me._fraOrderFilter_6)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.GroupBox6)
        Me.GroupBox2.Controls.Add(Me.GroupBox7)
        Me.GroupBox2.Controls.Add(Me.GroupBox8)
        Me.GroupBox2.Controls.Add(Me._chkStoreInActive_6)
        Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox2.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox2.Size = New System.Drawing.Size(780, 401)
        Me.GroupBox2.TabIndex = 276
        Me.GroupBox2.TabStop = False
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox3.Controls.Add(Me._txtLimitRecords_6)
        Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox3.Location = New System.Drawing.Point(272, 216)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox3.Size = New System.Drawing.Size(89, 57)
        Me.GroupBox3.TabIndex = 323
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Records Limits"
        Me._txtLimitRecords_6.AcceptsReturn = True
        Me._txtLimitRecords_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtLimitRecords_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLimitRecords_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLimitRecords_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLimitRecords_6.Location = New System.Drawing.Point(32, 24)
        Me._txtLimitRecords_6.MaxLength = 0
        Me._txtLimitRecords_6.Name = "_txtLimitRecords_6"
        Me._txtLimitRecords_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLimitRecords_6.Size = New System.Drawing.Size(33, 20)
        Me._txtLimitRecords_6.TabIndex = 324
        Me._txtLimitRecords_6.Tag = "txtLimitRecords"
        Me._txtLimitRecords_6.Text = "100"
        Me._fraOrderFilter_6.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderFilter_6.Controls.Add(Me._chkLastDateIsGMT_6)
        Me._fraOrderFilter_6.Controls.Add(Me._chkOrderFlagIgnore_6)
        Me._fraOrderFilter_6.Controls.Add(Me._dtpFromLastTime_6)
        Me._fraOrderFilter_6.Controls.Add(Me._dtpFromLast_6)
        Me._fraOrderFilter_6.Controls.Add(Me._dtpTo_6)
        Me._fraOrderFilter_6.Controls.Add(Me._dtpFrom_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optDownloadItemsOnly_6)
        Me._fraOrderFilter_6.Controls.Add(Me._chkValidateOrderNoRange_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optLastOrder_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optOrderRange_6)
        Me._fraOrderFilter_6.Controls.Add(Me.RadioButton4)
        Me._fraOrderFilter_6.Controls.Add(Me._txtLastOrder_6)
        Me._fraOrderFilter_6.Controls.Add(Me._txtToOrder_6)
        Me._fraOrderFilter_6.Controls.Add(Me._txtFromOrder_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optNoParms_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optLastOrderDate_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optLastID_6)
        Me._fraOrderFilter_6.Controls.Add(Me._txtLastOrderID_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optIDRange_6)
        Me._fraOrderFilter_6.Controls.Add(Me._txtFromOrderID_6)
        Me._fraOrderFilter_6.Controls.Add(Me._txtToOrderID_6)
        Me._fraOrderFilter_6.Controls.Add(Me._optNotSet_6)
        Me._fraOrderFilter_6.Controls.Add(Me.Label7)
        Me._fraOrderFilter_6.Controls.Add(Me.Label8)
        Me._fraOrderFilter_6.Controls.Add(Me.Label11)
        Me._fraOrderFilter_6.Controls.Add(Me.Label12)
        Me._fraOrderFilter_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderFilter_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderFilter_6.Location = New System.Drawing.Point(6, 40)
        Me._fraOrderFilter_6.Name = "_fraOrderFilter_6"
        Me._fraOrderFilter_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderFilter_6.Size = New System.Drawing.Size(761, 177)
        Me._fraOrderFilter_6.TabIndex = 298
        Me._fraOrderFilter_6.TabStop = False
        Me._fraOrderFilter_6.Text = "Order Selection Filters"
        Me._chkOrderFlagIgnore_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkOrderFlagIgnore_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOrderFlagIgnore_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkOrderFlagIgnore_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOrderFlagIgnore_6.Location = New System.Drawing.Point(619, 18)
        Me._chkOrderFlagIgnore_6.Name = "_chkOrderFlagIgnore_6"
        Me._chkOrderFlagIgnore_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOrderFlagIgnore_6.Size = New System.Drawing.Size(133, 39)
        Me._chkOrderFlagIgnore_6.TabIndex = 342
        Me._chkOrderFlagIgnore_6.Tag = "chkOrderFlagIgnore"
        Me._chkOrderFlagIgnore_6.Text = "Ignore Order Done Flag"
        Me._chkOrderFlagIgnore_6.UseVisualStyleBackColor = False
        Me._dtpFromLastTime_6.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me._dtpFromLastTime_6.Location = New System.Drawing.Point(500, 138)
        Me._dtpFromLastTime_6.Name = "_dtpFromLastTime_6"
        Me._dtpFromLastTime_6.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLastTime_6.TabIndex = 341
        Me._dtpFromLastTime_6.Tag = "dtpFromLastTime"
        Me._dtpFromLastTime_6.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._dtpFromLast_6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFromLast_6.Location = New System.Drawing.Point(500, 112)
        Me._dtpFromLast_6.Name = "_dtpFromLast_6"
        Me._dtpFromLast_6.ShowUpDown = True
        Me._dtpFromLast_6.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLast_6.TabIndex = 340
        Me._dtpFromLast_6.Tag = "dtpFromLast"
        Me._dtpFromLast_6.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._dtpTo_6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpTo_6.Location = New System.Drawing.Point(500, 66)
        Me._dtpTo_6.Name = "_dtpTo_6"
        Me._dtpTo_6.Size = New System.Drawing.Size(112, 20)
        Me._dtpTo_6.TabIndex = 339
        Me._dtpTo_6.TabStop = False
        Me._dtpTo_6.Tag = "dtpTo"
        Me._dtpTo_6.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._dtpFrom_6.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFrom_6.Location = New System.Drawing.Point(500, 40)
        Me._dtpFrom_6.Name = "_dtpFrom_6"
        Me._dtpFrom_6.Size = New System.Drawing.Size(112, 20)
        Me._dtpFrom_6.TabIndex = 338
        Me._dtpFrom_6.TabStop = False
        Me._dtpFrom_6.Tag = "dtpFrom"
        Me._dtpFrom_6.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._optLastOrder_6.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrder_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrder_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrder_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrder_6.Location = New System.Drawing.Point(8, 24)
        Me._optLastOrder_6.Name = "_optLastOrder_6"
        Me._optLastOrder_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrder_6.Size = New System.Drawing.Size(113, 17)
        Me._optLastOrder_6.TabIndex = 312
        Me._optLastOrder_6.TabStop = True
        Me._optLastOrder_6.Tag = "optLastOrder"
        Me._optLastOrder_6.Text = "Since Last Order#"
        Me._optLastOrder_6.UseVisualStyleBackColor = False
        Me.RadioButton4.BackColor = System.Drawing.SystemColors.Control
        Me.RadioButton4.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadioButton4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.RadioButton4.Location = New System.Drawing.Point(500, 24)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadioButton4.Size = New System.Drawing.Size(89, 17)
        Me.RadioButton4.TabIndex = 310
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Tag = "optDateRange"
        Me.RadioButton4.Text = "Date Range"
        Me.RadioButton4.UseVisualStyleBackColor = False
        Me._optNoParms_6.BackColor = System.Drawing.SystemColors.Control
        Me._optNoParms_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNoParms_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNoParms_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNoParms_6.Location = New System.Drawing.Point(8, 144)
        Me._optNoParms_6.Name = "_optNoParms_6"
        Me._optNoParms_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNoParms_6.Size = New System.Drawing.Size(97, 17)
        Me._optNoParms_6.TabIndex = 306
        Me._optNoParms_6.TabStop = True
        Me._optNoParms_6.Tag = "optNoParms"
        Me._optNoParms_6.Text = "No Parms"
        Me._optNoParms_6.UseVisualStyleBackColor = False
        Me._optLastOrderDate_6.AutoSize = True
        Me._optLastOrderDate_6.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrderDate_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrderDate_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrderDate_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrderDate_6.Location = New System.Drawing.Point(498, 89)
        Me._optLastOrderDate_6.Name = "_optLastOrderDate_6"
        Me._optLastOrderDate_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrderDate_6.Size = New System.Drawing.Size(157, 18)
        Me._optLastOrderDate_6.TabIndex = 305
        Me._optLastOrderDate_6.TabStop = True
        Me._optLastOrderDate_6.Tag = "optLastOrderDate"
        Me._optLastOrderDate_6.Text = "Since Last Order Date/Time"
        Me._optLastOrderDate_6.UseVisualStyleBackColor = False
        Me._optNotSet_6.BackColor = System.Drawing.SystemColors.Control
        Me._optNotSet_6.Checked = True
        Me._optNotSet_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNotSet_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNotSet_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNotSet_6.Location = New System.Drawing.Point(112, 144)
        Me._optNotSet_6.Name = "_optNotSet_6"
        Me._optNotSet_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNotSet_6.Size = New System.Drawing.Size(97, 17)
        Me._optNotSet_6.TabIndex = 299
        Me._optNotSet_6.TabStop = True
        Me._optNotSet_6.Tag = "optNotSet"
        Me._optNotSet_6.Text = "Not Set"
        Me._optNotSet_6.UseVisualStyleBackColor = False
        Me._optNotSet_6.Visible = False
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(440, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(54, 20)
        Me.Label7.TabIndex = 322
        Me.Label7.Text = "From"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(448, 64)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(46, 21)
        Me.Label8.TabIndex = 321
        Me.Label8.Text = "To"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(285, 68)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(28, 17)
        Me.Label11.TabIndex = 320
        Me.Label11.Text = "To"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(285, 47)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(38, 23)
        Me.Label12.TabIndex = 319
        Me.Label12.Text = "From"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me._txtTrnsNoPrefix_6)
        Me.GroupBox5.Controls.Add(Me._lblLastOrder_6)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox5.Size = New System.Drawing.Size(265, 57)
        Me.GroupBox5.TabIndex = 293
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Transaction IDs"
        Me._lblLastOrder_6.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_6.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_6.Name = "_lblLastOrder_6"
        Me._lblLastOrder_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_6.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_6.TabIndex = 297
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(113, 17)
        Me.Label14.TabIndex = 296
        Me.Label14.Text = "Last Order Processed="
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(8, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(113, 17)
        Me.Label15.TabIndex = 295
        Me.Label15.Text = "Transaction No Prefix"
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me._txtTrnsOKSQLStringFFN_6)
        Me.GroupBox6.Controls.Add(Me._chkSQLTransOK_6)
        Me.GroupBox6.Controls.Add(Me._chkSQLTransErr_6)
        Me.GroupBox6.Controls.Add(Me.TextBox10)
        Me.GroupBox6.Controls.Add(Me.Label16)
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox6.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox6.Size = New System.Drawing.Size(377, 113)
        Me.GroupBox6.TabIndex = 286
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Do after each Transaction"
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(8, 16)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(193, 17)
        Me.Label16.TabIndex = 292
        Me.Label16.Text = "Update SQL if Transaction has NO error"
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me._txtResetSQLFile_6)
        Me.GroupBox8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(360, 216)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(409, 57)
        Me.GroupBox8.TabIndex = 277
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Reset SQL String File Name"
        Me._chkStoreInActive_6.AutoSize = True
        Me._chkStoreInActive_6.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_6.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_6.Name = "_chkStoreInActive_6"
        Me._chkStoreInActive_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_6.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_6.TabIndex = 276
        Me._chkStoreInActive_6.Tag = "chkStoreInActive"
        Me._chkStoreInActive_6.Text = "Inactive for Automatic Download"
        Me._chkStoreInActive_6.UseVisualStyleBackColor = False
        Me._ssTabWebs_TabPage7.BackColor = System.Drawing.SystemColors.Control
        Me._ssTabWebs_TabPage7.Controls.Add(Me.GroupBox9)
        Me._ssTabWebs_TabPage7.Location = New System.Drawing.Point(4, 22)
        Me._ssTabWebs_TabPage7.Name = "_ssTabWebs_TabPage7"
        Me._ssTabWebs_TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me._ssTabWebs_TabPage7.Size = New System.Drawing.Size(801, 447)
        Me._ssTabWebs_TabPage7.TabIndex = 7
        Me._ssTabWebs_TabPage7.Text = "Interface 8"
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.GroupBox10)
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Controls.Add(Me.GroupBox12)
        Me.GroupBox9.Controls.Add(Me.GroupBox13)
        Me.GroupBox9.Controls.Add(Me.GroupBox14)
        Me.GroupBox9.Controls.Add(Me.GroupBox15)
        Me.GroupBox9.Controls.Add(Me._chkStoreInActive_7)
        Me.GroupBox9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox9.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox9.Size = New System.Drawing.Size(780, 401)
        Me.GroupBox9.TabIndex = 276
        Me.GroupBox9.TabStop = False
        Me.GroupBox10.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox10.Controls.Add(Me._txtLimitRecords_)
        Me.GroupBox10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox10.Location = New System.Drawing.Point(272, 216)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox10.Size = New System.Drawing.Size(89, 57)
        Me.GroupBox10.TabIndex = 323
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Records Limits"
        Me._txtLimitRecords_.AcceptsReturn = True
        Me._txtLimitRecords_.BackColor = System.Drawing.SystemColors.Window
        Me._txtLimitRecords_.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLimitRecords_.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLimitRecords_.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLimitRecords_.Location = New System.Drawing.Point(32, 24)
        Me._txtLimitRecords_.MaxLength = 0
        Me._txtLimitRecords_.Name = "_txtLimitRecords_"
        Me._txtLimitRecords_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLimitRecords_.Size = New System.Drawing.Size(33, 20)
        Me._txtLimitRecords_.TabIndex = 324
        Me._txtLimitRecords_.Tag = "txtLimitRecords"
        Me._txtLimitRecords_.Text = "100"
        Me.GroupBox11.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox11.Controls.Add(Me._chkLastDateIsGMT_7)
        Me.GroupBox11.Controls.Add(Me._chkOrderFlagIgnore_7)
        Me.GroupBox11.Controls.Add(Me._dtpFromLastTime_7)
        Me.GroupBox11.Controls.Add(Me._dtpFromLast_7)
        Me.GroupBox11.Controls.Add(Me.DateTimePicker7)
        Me.GroupBox11.Controls.Add(Me._dtpFrom_7)
        Me.GroupBox11.Controls.Add(Me._optDownloadItemsOnly_7)
        Me.GroupBox11.Controls.Add(Me._chkValidateOrderNoRange_7)
        Me.GroupBox11.Controls.Add(Me._optLastOrder_7)
        Me.GroupBox11.Controls.Add(Me._optOrderRange_7)
        Me.GroupBox11.Controls.Add(Me._optDateRange_7)
        Me.GroupBox11.Controls.Add(Me._txtLastOrder_7)
        Me.GroupBox11.Controls.Add(Me._txtToOrder_7)
        Me.GroupBox11.Controls.Add(Me._txtFromOrder_7)
        Me.GroupBox11.Controls.Add(Me._optNoParms_7)
        Me.GroupBox11.Controls.Add(Me._optLastOrderDate_7)
        Me.GroupBox11.Controls.Add(Me._optLastID_7)
        Me.GroupBox11.Controls.Add(Me.TextBox18)
        Me.GroupBox11.Controls.Add(Me.RadioButton17)
        Me.GroupBox11.Controls.Add(Me._txtFromOrderID_7)
        Me.GroupBox11.Controls.Add(Me._txtToOrderID_7)
        Me.GroupBox11.Controls.Add(Me._optNotSet_7)
        Me.GroupBox11.Controls.Add(Me.Label20)
        Me.GroupBox11.Controls.Add(Me.Label21)
        Me.GroupBox11.Controls.Add(Me.Label22)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox11.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox11.Size = New System.Drawing.Size(761, 177)
        Me.GroupBox11.TabIndex = 298
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Order Selection Filters"
        Me._chkOrderFlagIgnore_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkOrderFlagIgnore_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOrderFlagIgnore_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkOrderFlagIgnore_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOrderFlagIgnore_7.Location = New System.Drawing.Point(619, 18)
        Me._chkOrderFlagIgnore_7.Name = "_chkOrderFlagIgnore_7"
        Me._chkOrderFlagIgnore_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOrderFlagIgnore_7.Size = New System.Drawing.Size(133, 39)
        Me._chkOrderFlagIgnore_7.TabIndex = 342
        Me._chkOrderFlagIgnore_7.Tag = "chkOrderFlagIgnore"
        Me._chkOrderFlagIgnore_7.Text = "Ignore Order Done Flag"
        Me._chkOrderFlagIgnore_7.UseVisualStyleBackColor = False
        Me._dtpFromLastTime_7.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me._dtpFromLastTime_7.Location = New System.Drawing.Point(500, 138)
        Me._dtpFromLastTime_7.Name = "_dtpFromLastTime_7"
        Me._dtpFromLastTime_7.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLastTime_7.TabIndex = 341
        Me._dtpFromLastTime_7.Tag = "dtpFromLastTime"
        Me._dtpFromLastTime_7.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._dtpFromLast_7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFromLast_7.Location = New System.Drawing.Point(500, 112)
        Me._dtpFromLast_7.Name = "_dtpFromLast_7"
        Me._dtpFromLast_7.ShowUpDown = True
        Me._dtpFromLast_7.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLast_7.TabIndex = 340
        Me._dtpFromLast_7.Tag = "dtpFromLast"
        Me._dtpFromLast_7.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DateTimePicker7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker7.Location = New System.Drawing.Point(500, 66)
        Me.DateTimePicker7.Name = "DateTimePicker7"
        Me.DateTimePicker7.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker7.TabIndex = 339
        Me.DateTimePicker7.TabStop = False
        Me.DateTimePicker7.Tag = "_dtpTo_5"
        Me.DateTimePicker7.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._dtpFrom_7.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFrom_7.Location = New System.Drawing.Point(500, 40)
        Me._dtpFrom_7.Name = "_dtpFrom_7"
        Me._dtpFrom_7.Size = New System.Drawing.Size(112, 20)
        Me._dtpFrom_7.TabIndex = 338
        Me._dtpFrom_7.TabStop = False
        Me._dtpFrom_7.Tag = "dtpFrom"
        Me._dtpFrom_7.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me._optLastOrder_7.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrder_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrder_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrder_7.Location = New System.Drawing.Point(8, 24)
        Me._optLastOrder_7.Name = "_optLastOrder_7"
        Me._optLastOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrder_7.Size = New System.Drawing.Size(113, 17)
        Me._optLastOrder_7.TabIndex = 312
        Me._optLastOrder_7.TabStop = True
        Me._optLastOrder_7.Tag = "optLastOrder"
        Me._optLastOrder_7.Text = "Since Last Order#"
        Me._optLastOrder_7.UseVisualStyleBackColor = False
        Me._optDateRange_7.BackColor = System.Drawing.SystemColors.Control
        Me._optDateRange_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDateRange_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDateRange_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDateRange_7.Location = New System.Drawing.Point(500, 24)
        Me._optDateRange_7.Name = "_optDateRange_7"
        Me._optDateRange_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDateRange_7.Size = New System.Drawing.Size(89, 17)
        Me._optDateRange_7.TabIndex = 310
        Me._optDateRange_7.TabStop = True
        Me._optDateRange_7.Tag = "optDateRange"
        Me._optDateRange_7.Text = "Date Range"
        Me._optDateRange_7.UseVisualStyleBackColor = False
        Me._optNoParms_7.BackColor = System.Drawing.SystemColors.Control
        Me._optNoParms_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNoParms_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNoParms_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNoParms_7.Location = New System.Drawing.Point(8, 144)
        Me._optNoParms_7.Name = "_optNoParms_7"
        Me._optNoParms_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNoParms_7.Size = New System.Drawing.Size(97, 17)
        Me._optNoParms_7.TabIndex = 306
        Me._optNoParms_7.TabStop = True
        Me._optNoParms_7.Tag = "optNoParms"
        Me._optNoParms_7.Text = "No Parms"
        Me._optNoParms_7.UseVisualStyleBackColor = False
        Me._optLastOrderDate_7.AutoSize = True
        Me._optLastOrderDate_7.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrderDate_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrderDate_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrderDate_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrderDate_7.Location = New System.Drawing.Point(498, 89)
        Me._optLastOrderDate_7.Name = "_optLastOrderDate_7"
        Me._optLastOrderDate_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrderDate_7.Size = New System.Drawing.Size(157, 18)
        Me._optLastOrderDate_7.TabIndex = 305
        Me._optLastOrderDate_7.TabStop = True
        Me._optLastOrderDate_7.Tag = "optLastOrderDate"
        Me._optLastOrderDate_7.Text = "Since Last Order Date/Time"
        Me._optLastOrderDate_7.UseVisualStyleBackColor = False
        Me._optNotSet_7.BackColor = System.Drawing.SystemColors.Control
        Me._optNotSet_7.Checked = True
        Me._optNotSet_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNotSet_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNotSet_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNotSet_7.Location = New System.Drawing.Point(112, 144)
        Me._optNotSet_7.Name = "_optNotSet_7"
        Me._optNotSet_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNotSet_7.Size = New System.Drawing.Size(97, 17)
        Me._optNotSet_7.TabIndex = 299
        Me._optNotSet_7.TabStop = True
        Me._optNotSet_7.Tag = "optNotSet"
        Me._optNotSet_7.Text = "Not Set"
        Me._optNotSet_7.UseVisualStyleBackColor = False
        Me._optNotSet_7.Visible = False
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(440, 40)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(54, 20)
        Me.Label20.TabIndex = 322
        Me.Label20.Text = "From"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label21.Location = New System.Drawing.Point(448, 64)
        Me.Label21.Name = "Label21"
        Me.Label21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label21.Size = New System.Drawing.Size(46, 21)
        Me.Label21.TabIndex = 321
        Me.Label21.Text = "To"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label22.Location = New System.Drawing.Point(285, 68)
        Me.Label22.Name = "Label22"
        Me.Label22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label22.Size = New System.Drawing.Size(28, 17)
        Me.Label22.TabIndex = 320
        Me.Label22.Text = "To"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label23.Location = New System.Drawing.Point(285, 47)
        Me.Label23.Name = "Label23"
        Me.Label23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label23.Size = New System.Drawing.Size(38, 23)
        Me.Label23.TabIndex = 319
        Me.Label23.Text = "From"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.GroupBox12.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox12.Controls.Add(Me._txtTrnsNoPrefix_7)
        Me.GroupBox12.Controls.Add(Me._lblLastOrder_7)
        Me.GroupBox12.Controls.Add(Me.Label25)
        Me.GroupBox12.Controls.Add(Me.Label26)
        Me.GroupBox12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox12.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox12.Size = New System.Drawing.Size(265, 57)
        Me.GroupBox12.TabIndex = 293
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Transaction IDs"
        Me._lblLastOrder_7.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_7.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_7.Name = "_lblLastOrder_7"
        Me._lblLastOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_7.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_7.TabIndex = 297
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(8, 16)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(113, 17)
        Me.Label25.TabIndex = 296
        Me.Label25.Text = "Last Order Processed="
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(8, 32)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(113, 17)
        Me.Label26.TabIndex = 295
        Me.Label26.Text = "Transaction No Prefix"
        Me.GroupBox13.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox13.Controls.Add(Me._txtTrnsOKSQLStringFFN_7)
        Me.GroupBox13.Controls.Add(Me._chkSQLTransOK_)
        Me.GroupBox13.Controls.Add(Me._chkSQLTransErr_7)
        Me.GroupBox13.Controls.Add(Me._txtTrnsErrQLStringFFN_7)
        Me.GroupBox13.Controls.Add(Me.Label27)
        Me.GroupBox13.Controls.Add(Me.Label28)
        Me.GroupBox13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox13.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox13.Size = New System.Drawing.Size(377, 113)
        Me.GroupBox13.TabIndex = 286
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Do after each Transaction"
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(8, 16)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(193, 17)
        Me.Label27.TabIndex = 292
        Me.Label27.Text = "Update SQL if Transaction has NO error"
        Me.GroupBox15.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox15.Controls.Add(Me._txtResetSQLFile_7)
        Me.GroupBox15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox15.Location = New System.Drawing.Point(360, 216)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox15.Size = New System.Drawing.Size(409, 57)
        Me.GroupBox15.TabIndex = 277
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Reset SQL String File Name"
        Me._chkStoreInActive_7.AutoSize = True
        Me._chkStoreInActive_7.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_7.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_7.Name = "_chkStoreInActive_7"
        Me._chkStoreInActive_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_7.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_7.TabIndex = 276
        Me._chkStoreInActive_7.Tag = "chkStoreInActive"
        Me._chkStoreInActive_7.Text = "Inactive for Automatic Download"
        Me._chkStoreInActive_7.UseVisualStyleBackColor = False
        Me._ssTabWebs_TabPage8.BackColor = System.Drawing.SystemColors.Control
        Me._ssTabWebs_TabPage8.Controls.Add(Me.GroupBox16)
        Me._ssTabWebs_TabPage8.Location = New System.Drawing.Point(4, 22)
        Me._ssTabWebs_TabPage8.Name = "_ssTabWebs_TabPage8"
        Me._ssTabWebs_TabPage8.Size = New System.Drawing.Size(801, 447)
        Me._ssTabWebs_TabPage8.TabIndex = 8
        Me._ssTabWebs_TabPage8.Text = "Interface 9"
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox16.Controls.Add(Me._chkStoreInActive_8)
        Me.GroupBox16.Controls.Add(Me.GroupBox18)
        Me.GroupBox16.Controls.Add(Me.GroupBox19)
        Me.GroupBox16.Controls.Add(Me.GroupBox20)
        Me.GroupBox16.Controls.Add(Me.GroupBox21)
        Me.GroupBox16.Controls.Add(Me.GroupBox22)
        Me.GroupBox16.Controls.Add(Me.GroupBox23)
        Me.GroupBox16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox16.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox16.Size = New System.Drawing.Size(795, 439)
        Me.GroupBox16.TabIndex = 35
        Me.GroupBox16.TabStop = False
        Me._chkStoreInActive_8.AutoSize = True
        Me._chkStoreInActive_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_8.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_8.Name = "_chkStoreInActive_8"
        Me._chkStoreInActive_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_8.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_8.TabIndex = 67
        Me._chkStoreInActive_8.Tag = "chkStoreInActive"
        Me._chkStoreInActive_8.Text = "Inactive for Automatic Download"
    End Sub
End Class
