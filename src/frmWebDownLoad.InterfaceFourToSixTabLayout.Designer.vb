Partial Class frmWebDownLoad
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart8()
		Me._Frame1_6.Controls.Add(_chkStoreInActive_3)
		Me._Frame1_6.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_6.Location = New Point(3, 5)
		Me._Frame1_6.Name = "_Frame1_6"
		Me._Frame1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_6.Size = New Size(795, 439)
		Me._Frame1_6.TabIndex = 175
		Me._Frame1_6.TabStop = False
		Me._Frame1_7.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_7.Controls.Add(_txtLimitRecords_3)
		Me._Frame1_7.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_7.Location = New Point(272, 216)
		Me._Frame1_7.Name = "_Frame1_7"
		Me._Frame1_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_7.Size = New Size(89, 57)
		Me._Frame1_7.TabIndex = 223
		Me._Frame1_7.TabStop = False
		Me._Frame1_7.Text = "Records Limits"
		Me._txtLimitRecords_3.AcceptsReturn = True
		Me._txtLimitRecords_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_3.Location = New Point(49, 16)
		Me._txtLimitRecords_3.MaxLength = 0
		Me._txtLimitRecords_3.Name = "_txtLimitRecords_3"
		Me._txtLimitRecords_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_3.Size = New Size(33, 20)
		Me._txtLimitRecords_3.TabIndex = 224
		Me._txtLimitRecords_3.Tag = "txtLimitRecords"
		Me._txtLimitRecords_3.Text = "100"
		Me._fraOrderFilter_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderFilter_3.Controls.Add(_dtpFromLastTime_3)
		Me._fraOrderFilter_3.Controls.Add(_dtpFromLast_3)
		Me._fraOrderFilter_3.Controls.Add(_dtpTo_3)
		Me._fraOrderFilter_3.Controls.Add(_dtpFrom_3)
		Me._fraOrderFilter_3.Controls.Add(_chkLastDateIsGMT_3)
		Me._fraOrderFilter_3.Controls.Add(_chkOrderFlagIgnore_3)
		Me._fraOrderFilter_3.Controls.Add(Label5)
		Me._fraOrderFilter_3.Controls.Add(Label6)
		Me._fraOrderFilter_3.Controls.Add(Label9)
		Me._fraOrderFilter_3.Controls.Add(Label10)
		Me._fraOrderFilter_3.Controls.Add(_optDownloadItemsOnly_3)
		Me._fraOrderFilter_3.Controls.Add(_chkValidateOrderNoRange_3)
		Me._fraOrderFilter_3.Controls.Add(_optLastOrder_3)
		Me._fraOrderFilter_3.Controls.Add(_optOrderRange_3)
		Me._fraOrderFilter_3.Controls.Add(_optDateRange_3)
		Me._fraOrderFilter_3.Controls.Add(_txtLastOrder_3)
		Me._fraOrderFilter_3.Controls.Add(_txtToOrder_3)
		Me._fraOrderFilter_3.Controls.Add(_txtFromOrder_3)
		Me._fraOrderFilter_3.Controls.Add(_optNoParms_3)
		Me._fraOrderFilter_3.Controls.Add(_optLastOrderDate_3)
		Me._fraOrderFilter_3.Controls.Add(_optLastID_3)
		Me._fraOrderFilter_3.Controls.Add(_txtLastOrderID_3)
		Me._fraOrderFilter_3.Controls.Add(_optIDRange_3)
		Me._fraOrderFilter_3.Controls.Add(_txtFromOrderID_3)
		Me._fraOrderFilter_3.Controls.Add(_txtToOrderID_3)
		Me._fraOrderFilter_3.Controls.Add(_optNotSet_3)
		Me._fraOrderFilter_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_3.Location = New Point(6, 40)
		Me._fraOrderFilter_3.Name = "_fraOrderFilter_3"
		Me._fraOrderFilter_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_3.Size = New Size(761, 177)
		Me._fraOrderFilter_3.TabIndex = 198
		Me._fraOrderFilter_3.TabStop = False
		Me._fraOrderFilter_3.Text = "Order Selection Filters"
		Me._dtpFromLastTime_3.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_3.Location = New Point(500, 145)
		Me._dtpFromLastTime_3.Name = "_dtpFromLastTime_3"
		Me._dtpFromLastTime_3.Size = New Size(112, 20)
		Me._dtpFromLastTime_3.TabIndex = 341
		Me._dtpFromLastTime_3.Tag = "_dtpFromLastTime_3"
		Me._dtpFromLastTime_3.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFromLast_3.Location = New Point(500, 119)
		Me._dtpFromLast_3.Name = "_dtpFromLast_3"
		Me._dtpFromLast_3.ShowUpDown = True
		Me._dtpFromLast_3.Size = New Size(112, 20)
		Me._dtpFromLast_3.TabIndex = 340
		Me._dtpFromLast_3.Tag = "_dtpFromLast_3"
		Me._dtpFromLast_3.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_3.AccessibleRole = System.Windows.Forms.AccessibleRole.None
		Me._dtpTo_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpTo_3.Location = New Point(501, 66)
		Me._dtpTo_3.Name = "_dtpTo_3"
		Me._dtpTo_3.Size = New Size(112, 20)
		Me._dtpTo_3.TabIndex = 339
		Me._dtpTo_3.Tag = "_dtpTo_3"
		Me._dtpTo_3.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_3.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFrom_3.Location = New Point(501, 40)
		Me._dtpFrom_3.Name = "_dtpFrom_3"
		Me._dtpFrom_3.Size = New Size(112, 20)
		Me._dtpFrom_3.TabIndex = 338
		Me._dtpFrom_3.Tag = "_dtpFrom_3"
		Me._dtpFrom_3.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._chkOrderFlagIgnore_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_3.Location = New Point(619, 14)
		Me._chkOrderFlagIgnore_3.Name = "_chkOrderFlagIgnore_3"
		Me._chkOrderFlagIgnore_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_3.Size = New Size(133, 39)
		Me._chkOrderFlagIgnore_3.TabIndex = 334
		Me._chkOrderFlagIgnore_3.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_3.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_3.UseVisualStyleBackColor = False
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New Point(458, 40)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New Size(37, 17)
		Me.Label5.TabIndex = 226
		Me.Label5.Text = "From"
		Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New Point(458, 64)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New Size(27, 17)
		Me.Label6.TabIndex = 225
		Me.Label6.Text = "To"
		Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New Point(286, 64)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New Size(28, 17)
		Me.Label9.TabIndex = 224
		Me.Label9.Text = "To"
		Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New Point(283, 40)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New Size(31, 17)
		Me.Label10.TabIndex = 223
		Me.Label10.Text = "From"
		Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._optLastOrder_3.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_3.Location = New Point(8, 19)
		Me._optLastOrder_3.Name = "_optLastOrder_3"
		Me._optLastOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_3.Size = New Size(113, 22)
		Me._optLastOrder_3.TabIndex = 212
		Me._optLastOrder_3.TabStop = True
		Me._optLastOrder_3.Tag = "optLastOrder"
		Me._optLastOrder_3.Text = "Since Last Order#"
		Me._optLastOrder_3.UseVisualStyleBackColor = False
		Me._optDateRange_3.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_3.Location = New Point(500, 22)
		Me._optDateRange_3.Name = "_optDateRange_3"
		Me._optDateRange_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_3.Size = New Size(89, 17)
		Me._optDateRange_3.TabIndex = 210
		Me._optDateRange_3.TabStop = True
		Me._optDateRange_3.Tag = "optDateRange"
		Me._optDateRange_3.Text = "Date Range"
		Me._optDateRange_3.UseVisualStyleBackColor = False
		Me._optLastOrderDate_3.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_3.Location = New Point(498, 89)
		Me._optLastOrderDate_3.Name = "_optLastOrderDate_3"
		Me._optLastOrderDate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_3.Size = New Size(113, 18)
		Me._optLastOrderDate_3.TabIndex = 205
		Me._optLastOrderDate_3.TabStop = True
		Me._optLastOrderDate_3.Tag = "optLastOrderDate"
		Me._optLastOrderDate_3.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_3.UseVisualStyleBackColor = False
		Me._optNotSet_3.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_3.Checked = True
		Me._optNotSet_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_3.Location = New Point(152, 100)
		Me._optNotSet_3.Name = "_optNotSet_3"
		Me._optNotSet_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_3.Size = New Size(97, 17)
		Me._optNotSet_3.TabIndex = 199
		Me._optNotSet_3.TabStop = True
		Me._optNotSet_3.Tag = "optNotSet"
		Me._optNotSet_3.Text = "Not Set"
		Me._optNotSet_3.UseVisualStyleBackColor = False
		Me._optNotSet_3.Visible = False
		Me._fraTransIDs_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraTransIDs_3.Controls.Add(_txtTrnsNoPrefix_3)
		Me._fraTransIDs_3.Controls.Add(_lblLastOrder_3)
		Me._fraTransIDs_3.Controls.Add(_lbl_19)
		Me._fraTransIDs_3.Controls.Add(_lbl_18)
		Me._fraTransIDs_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._fraTransIDs_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraTransIDs_3.Location = New Point(8, 216)
		Me._fraTransIDs_3.Name = "_fraTransIDs_3"
		Me._fraTransIDs_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTransIDs_3.Size = New Size(265, 57)
		Me._fraTransIDs_3.TabIndex = 193
		Me._fraTransIDs_3.TabStop = False
		Me._fraTransIDs_3.Text = "Transaction IDs"
		Me._lblLastOrder_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_3.Location = New Point(128, 16)
		Me._lblLastOrder_3.Name = "_lblLastOrder_3"
		Me._lblLastOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_3.Size = New Size(137, 17)
		Me._lblLastOrder_3.TabIndex = 197
		Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_19.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_19.Location = New Point(8, 16)
		Me._lbl_19.Name = "_lbl_19"
		Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_19.Size = New Size(113, 17)
		Me._lbl_19.TabIndex = 196
		Me._lbl_19.Text = "Last Order Processed="
		Me._lbl_18.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_18.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_18.Location = New Point(8, 32)
		Me._lbl_18.Name = "_lbl_18"
		Me._lbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_18.Size = New Size(113, 17)
		Me._lbl_18.TabIndex = 195
		Me._lbl_18.Text = "Transaction No Prefix"
		Me._Frame8_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_3.Controls.Add(_txtTrnsOKSQLStringFFN_3)
		Me._Frame8_3.Controls.Add(_chkSQLTransOK_3)
		Me._Frame8_3.Controls.Add(_chkSQLTransErr_3)
		Me._Frame8_3.Controls.Add(_txtTrnsErrQLStringFFN_3)
		Me._Frame8_3.Controls.Add(_lbl_17)
		Me._Frame8_3.Controls.Add(_lbl_16)
		Me._Frame8_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_3.Location = New Point(8, 272)
		Me._Frame8_3.Name = "_Frame8_3"
		Me._Frame8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_3.Size = New Size(377, 113)
		Me._Frame8_3.TabIndex = 186
		Me._Frame8_3.TabStop = False
		Me._Frame8_3.Text = "Do after each Transaction"
		Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_17.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_17.Location = New Point(8, 16)
		Me._lbl_17.Name = "_lbl_17"
		Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_17.Size = New Size(193, 17)
		Me._lbl_17.TabIndex = 192
		Me._lbl_17.Text = "Update SQL if Transaction has NO error"
		Me._Frame2_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_3.Controls.Add(_txtResetSQLFile_3)
		Me._Frame2_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_3.Location = New Point(360, 216)
		Me._Frame2_3.Name = "_Frame2_3"
		Me._Frame2_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_3.Size = New Size(409, 57)
		Me._Frame2_3.TabIndex = 177
		Me._Frame2_3.TabStop = False
		Me._Frame2_3.Text = "Reset SQL String File Name"
		Me._chkStoreInActive_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreInActive_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreInActive_3.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreInActive_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreInActive_3.Location = New Point(16, 12)
		Me._chkStoreInActive_3.Name = "_chkStoreInActive_3"
		Me._chkStoreInActive_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreInActive_3.Size = New Size(81, 22)
		Me._chkStoreInActive_3.TabIndex = 176
		Me._chkStoreInActive_3.Tag = "chkStoreInActive"
		Me._chkStoreInActive_3.Text = "Inactive for Automatic Download"
		Me._chkStoreInActive_3.UseVisualStyleBackColor = False
		Me._ssTabWebs_TabPage4.BackColor = System.Drawing.Color.Transparent
		Me._ssTabWebs_TabPage4.Controls.Add(_Frame1_8)
		Me._ssTabWebs_TabPage4.Location = New Point(4, 22)
		Me._ssTabWebs_TabPage4.Name = "_ssTabWebs_TabPage4"
		Me._ssTabWebs_TabPage4.Size = New Size(801, 447)
		Me._ssTabWebs_TabPage4.TabIndex = 4
		Me._ssTabWebs_TabPage4.Text = "Interface 5"
		Me._ssTabWebs_TabPage4.UseVisualStyleBackColor = True
		Me._Frame1_8.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_8.Controls.Add(_Frame1_9)
		Me._Frame1_8.Controls.Add(_fraOrderFilter_4)
		Me._Frame1_8.Controls.Add(_fraTransIDs_4)
		Me._Frame1_8.Controls.Add(_Frame8_4)
		Me._Frame1_8.Controls.Add(_Frame6_4)
		Me._Frame1_8.Controls.Add(_Frame2_4)
		Me._Frame1_8.Controls.Add(_chkStoreInActive_4)
		Me._Frame1_8.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_8.Location = New Point(3, 5)
		Me._Frame1_8.Name = "_Frame1_8"
		Me._Frame1_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_8.Size = New Size(786, 439)
		Me._Frame1_8.TabIndex = 225
		Me._Frame1_8.TabStop = False
		Me._Frame1_9.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_9.Controls.Add(_txtLimitRecords_4)
		Me._Frame1_9.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_9.Location = New Point(272, 216)
		Me._Frame1_9.Name = "_Frame1_9"
		Me._Frame1_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_9.Size = New Size(89, 57)
		Me._Frame1_9.TabIndex = 273
		Me._Frame1_9.TabStop = False
		Me._Frame1_9.Text = "Records Limits"
		Me._txtLimitRecords_4.AcceptsReturn = True
		Me._txtLimitRecords_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_4.Location = New Point(49, 13)
		Me._txtLimitRecords_4.MaxLength = 0
		Me._txtLimitRecords_4.Name = "_txtLimitRecords_4"
		Me._txtLimitRecords_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_4.Size = New Size(33, 20)
		Me._txtLimitRecords_4.TabIndex = 274
		Me._txtLimitRecords_4.Tag = "txtLimitRecords"
		Me._txtLimitRecords_4.Text = "100"
		Me._fraOrderFilter_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderFilter_4.Controls.Add(_dtpFromLastTime_4)
		Me._fraOrderFilter_4.Controls.Add(_dtpFromLast_4)
		Me._fraOrderFilter_4.Controls.Add(_dtpTo_4)
		Me._fraOrderFilter_4.Controls.Add(_dtpFrom_4)
		Me._fraOrderFilter_4.Controls.Add(_chkLastDateIsGMT_4)
		Me._fraOrderFilter_4.Controls.Add(_chkOrderFlagIgnore_4)
		Me._fraOrderFilter_4.Controls.Add(_optDownloadItemsOnly_4)
		Me._fraOrderFilter_4.Controls.Add(_chkValidateOrderNoRange_4)
		Me._fraOrderFilter_4.Controls.Add(_optLastOrder_4)
		Me._fraOrderFilter_4.Controls.Add(_optOrderRange_4)
		Me._fraOrderFilter_4.Controls.Add(_optDateRange_4)
		Me._fraOrderFilter_4.Controls.Add(_txtLastOrder_4)
		Me._fraOrderFilter_4.Controls.Add(_txtToOrder_4)
		Me._fraOrderFilter_4.Controls.Add(_txtFromOrder_4)
		Me._fraOrderFilter_4.Controls.Add(_optNoParms_4)
		Me._fraOrderFilter_4.Controls.Add(_optLastOrderDate_4)
		Me._fraOrderFilter_4.Controls.Add(_optLastID_4)
		Me._fraOrderFilter_4.Controls.Add(_txtLastOrderID_4)
		Me._fraOrderFilter_4.Controls.Add(_optIDRange_4)
		Me._fraOrderFilter_4.Controls.Add(_txtFromOrderID_4)
		Me._fraOrderFilter_4.Controls.Add(_txtToOrderID_4)
		Me._fraOrderFilter_4.Controls.Add(_optNotSet_4)
		Me._fraOrderFilter_4.Controls.Add(_Label7_9)
		Me._fraOrderFilter_4.Controls.Add(_Label8_9)
		Me._fraOrderFilter_4.Controls.Add(_Label8_8)
		Me._fraOrderFilter_4.Controls.Add(_Label7_8)
		Me._fraOrderFilter_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_4.Location = New Point(6, 40)
		Me._fraOrderFilter_4.Name = "_fraOrderFilter_4"
		Me._fraOrderFilter_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_4.Size = New Size(761, 177)
		Me._fraOrderFilter_4.TabIndex = 248
		Me._fraOrderFilter_4.TabStop = False
		Me._fraOrderFilter_4.Text = "Order Selection Filters"
		Me._dtpFromLastTime_4.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_4.Location = New Point(501, 145)
		Me._dtpFromLastTime_4.Name = "_dtpFromLastTime_4"
		Me._dtpFromLastTime_4.Size = New Size(112, 20)
		Me._dtpFromLastTime_4.TabIndex = 342
		Me._dtpFromLastTime_4.Tag = "dtpFromLastTime"
		Me._dtpFromLastTime_4.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_4.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFromLast_4.Location = New Point(501, 119)
		Me._dtpFromLast_4.Name = "_dtpFromLast_4"
		Me._dtpFromLast_4.Size = New Size(112, 20)
		Me._dtpFromLast_4.TabIndex = 341
		Me._dtpFromLast_4.Tag = "dtpFromLast"
		Me._dtpFromLast_4.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_4.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpTo_4.Location = New Point(500, 66)
		Me._dtpTo_4.Name = "_dtpTo_4"
		Me._dtpTo_4.Size = New Size(112, 20)
		Me._dtpTo_4.TabIndex = 340
		Me._dtpTo_4.TabStop = False
		Me._dtpTo_4.Tag = "dtpTo"
		Me._dtpTo_4.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_4.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFrom_4.Location = New Point(500, 40)
		Me._dtpFrom_4.Name = "_dtpFrom_4"
		Me._dtpFrom_4.Size = New Size(112, 20)
		Me._dtpFrom_4.TabIndex = 339
		Me._dtpFrom_4.Tag = "dtpFrom"
		Me._dtpFrom_4.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._chkOrderFlagIgnore_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_4.Location = New Point(619, 14)
		Me._chkOrderFlagIgnore_4.Name = "_chkOrderFlagIgnore_4"
		Me._chkOrderFlagIgnore_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_4.Size = New Size(133, 39)
		Me._chkOrderFlagIgnore_4.TabIndex = 334
		Me._chkOrderFlagIgnore_4.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_4.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_4.UseVisualStyleBackColor = False
		Me._optLastOrder_4.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_4.Location = New Point(8, 24)
		Me._optLastOrder_4.Name = "_optLastOrder_4"
		Me._optLastOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_4.Size = New Size(113, 17)
		Me._optLastOrder_4.TabIndex = 262
		Me._optLastOrder_4.TabStop = True
		Me._optLastOrder_4.Tag = "optLastOrder"
		Me._optLastOrder_4.Text = "Since Last Order#"
		Me._optLastOrder_4.UseVisualStyleBackColor = False
		Me._optDateRange_4.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_4.Location = New Point(500, 24)
		Me._optDateRange_4.Name = "_optDateRange_4"
		Me._optDateRange_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_4.Size = New Size(89, 17)
		Me._optDateRange_4.TabIndex = 260
		Me._optDateRange_4.TabStop = True
		Me._optDateRange_4.Tag = "optDateRange"
		Me._optDateRange_4.Text = "Date Range"
		Me._optDateRange_4.UseVisualStyleBackColor = False
		Me._optLastOrderDate_4.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_4.Location = New Point(498, 89)
		Me._optLastOrderDate_4.Name = "_optLastOrderDate_4"
		Me._optLastOrderDate_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_4.Size = New Size(113, 17)
		Me._optLastOrderDate_4.TabIndex = 255
		Me._optLastOrderDate_4.TabStop = True
		Me._optLastOrderDate_4.Tag = "optLastOrderDate"
		Me._optLastOrderDate_4.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_4.UseVisualStyleBackColor = False
		Me._optNotSet_4.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_4.Checked = True
		Me._optNotSet_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_4.Location = New Point(168, 100)
		Me._optNotSet_4.Name = "_optNotSet_4"
		Me._optNotSet_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_4.Size = New Size(97, 17)
		Me._optNotSet_4.TabIndex = 249
		Me._optNotSet_4.TabStop = True
		Me._optNotSet_4.Tag = "optNotSet"
		Me._optNotSet_4.Text = "Not Set"
		Me._optNotSet_4.UseVisualStyleBackColor = False
		Me._optNotSet_4.Visible = False
		Me._Label7_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_9.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_9.Location = New Point(454, 43)
		Me._Label7_9.Name = "_Label7_9"
		Me._Label7_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_9.Size = New Size(40, 17)
		Me._Label7_9.TabIndex = 272
		Me._Label7_9.Text = "From"
		Me._Label7_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_9.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_9.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_9.Location = New Point(454, 67)
		Me._Label8_9.Name = "_Label8_9"
		Me._Label8_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_9.Size = New Size(32, 17)
		Me._Label8_9.TabIndex = 271
		Me._Label8_9.Text = "To"
		Me._Label8_9.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_8.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_8.Location = New Point(292, 60)
		Me._Label8_8.Name = "_Label8_8"
		Me._Label8_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_8.Size = New Size(22, 17)
		Me._Label8_8.TabIndex = 270
		Me._Label8_8.Text = "To"
		Me._Label8_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label7_8.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_8.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_8.Location = New Point(280, 40)
		Me._Label7_8.Name = "_Label7_8"
		Me._Label7_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_8.Size = New Size(34, 20)
		Me._Label7_8.TabIndex = 269
		Me._Label7_8.Text = "From"
		Me._Label7_8.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._fraTransIDs_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraTransIDs_4.Controls.Add(_txtTrnsNoPrefix_4)
		Me._fraTransIDs_4.Controls.Add(_lblLastOrder_4)
		Me._fraTransIDs_4.Controls.Add(_lbl_25)
		Me._fraTransIDs_4.Controls.Add(_lbl_24)
		Me._fraTransIDs_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._fraTransIDs_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraTransIDs_4.Location = New Point(8, 216)
		Me._fraTransIDs_4.Name = "_fraTransIDs_4"
		Me._fraTransIDs_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTransIDs_4.Size = New Size(265, 57)
		Me._fraTransIDs_4.TabIndex = 243
		Me._fraTransIDs_4.TabStop = False
		Me._fraTransIDs_4.Text = "Transaction IDs"
		Me._lblLastOrder_4.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_4.Location = New Point(128, 16)
		Me._lblLastOrder_4.Name = "_lblLastOrder_4"
		Me._lblLastOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_4.Size = New Size(137, 17)
		Me._lblLastOrder_4.TabIndex = 247
		Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_25.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_25.Location = New Point(8, 16)
		Me._lbl_25.Name = "_lbl_25"
		Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_25.Size = New Size(113, 17)
		Me._lbl_25.TabIndex = 246
		Me._lbl_25.Text = "Last Order Processed="
		Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_24.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_24.Location = New Point(8, 32)
		Me._lbl_24.Name = "_lbl_24"
		Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_24.Size = New Size(113, 17)
		Me._lbl_24.TabIndex = 245
		Me._lbl_24.Text = "Transaction No Prefix"
		Me._Frame8_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_4.Controls.Add(_txtTrnsOKSQLStringFFN_4)
		Me._Frame8_4.Controls.Add(_chkSQLTransOK_4)
		Me._Frame8_4.Controls.Add(_chkSQLTransErr_4)
		Me._Frame8_4.Controls.Add(_txtTrnsErrQLStringFFN_4)
		Me._Frame8_4.Controls.Add(_lbl_23)
		Me._Frame8_4.Controls.Add(_lbl_22)
		Me._Frame8_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_4.Location = New Point(8, 272)
		Me._Frame8_4.Name = "_Frame8_4"
		Me._Frame8_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_4.Size = New Size(377, 113)
		Me._Frame8_4.TabIndex = 236
		Me._Frame8_4.TabStop = False
		Me._Frame8_4.Text = "Do after each Transaction"
		Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_23.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_23.Location = New Point(8, 16)
		Me._lbl_23.Name = "_lbl_23"
		Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_23.Size = New Size(193, 17)
		Me._lbl_23.TabIndex = 242
		Me._lbl_23.Text = "Update SQL if Transaction has NO error"
		Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_4.Controls.Add(_txtResetSQLFile_4)
		Me._Frame2_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_4.Location = New Point(360, 216)
		Me._Frame2_4.Name = "_Frame2_4"
		Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_4.Size = New Size(409, 57)
		Me._Frame2_4.TabIndex = 227
		Me._Frame2_4.TabStop = False
		Me._Frame2_4.Text = "Reset SQL String File Name"
		Me._chkStoreInActive_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreInActive_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreInActive_4.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreInActive_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreInActive_4.Location = New Point(16, 16)
		Me._chkStoreInActive_4.Name = "_chkStoreInActive_4"
		Me._chkStoreInActive_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreInActive_4.Size = New Size(81, 18)
		Me._chkStoreInActive_4.TabIndex = 226
		Me._chkStoreInActive_4.Tag = "chkStoreInActive"
		Me._chkStoreInActive_4.Text = "Inactive for Automatic Download"
		Me._chkStoreInActive_4.UseVisualStyleBackColor = False
		Me._ssTabWebs_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me._ssTabWebs_TabPage5.Controls.Add(_Frame1_10)
		Me._ssTabWebs_TabPage5.Location = New Point(4, 22)
		Me._ssTabWebs_TabPage5.Name = "_ssTabWebs_TabPage5"
		Me._ssTabWebs_TabPage5.Size = New Size(801, 447)
		Me._ssTabWebs_TabPage5.TabIndex = 5
		Me._ssTabWebs_TabPage5.Text = "Interface 6"
		Me._Frame1_10.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_10.Controls.Add(_Frame1_11)
		Me._Frame1_10.Controls.Add(_fraOrderFilter_5)
		Me._Frame1_10.Controls.Add(_fraTransIDs_5)
		Me._Frame1_10.Controls.Add(_Frame8_5)
		Me._Frame1_10.Controls.Add(_Frame6_5)
		Me._Frame1_10.Controls.Add(_Frame2_5)
		Me._Frame1_10.Controls.Add(_chkStoreInActive_5)
		Me._Frame1_10.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_10.Location = New Point(3, 5)
		Me._Frame1_10.Name = "_Frame1_10"
		Me._Frame1_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_10.Size = New Size(780, 401)
		Me._Frame1_10.TabIndex = 275
		Me._Frame1_10.TabStop = False
		Me._Frame1_11.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_11.Controls.Add(_txtLimitRecords_5)
		Me._Frame1_11.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_11.Location = New Point(272, 216)
		Me._Frame1_11.Name = "_Frame1_11"
		Me._Frame1_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_11.Size = New Size(89, 57)
		Me._Frame1_11.TabIndex = 323
		Me._Frame1_11.TabStop = False
		Me._Frame1_11.Text = "Records Limits"
		Me._txtLimitRecords_5.AcceptsReturn = True
		Me._txtLimitRecords_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_5.Location = New Point(32, 24)
		Me._txtLimitRecords_5.MaxLength = 0
		Me._txtLimitRecords_5.Name = "_txtLimitRecords_5"
		Me._txtLimitRecords_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_5.Size = New Size(33, 20)
		Me._txtLimitRecords_5.TabIndex = 324
		Me._txtLimitRecords_5.Tag = "txtLimitRecords"
		Me._txtLimitRecords_5.Text = "100"
		Me._fraOrderFilter_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderFilter_5.Controls.Add(_chkLastDateIsGMT_5)
		Me._fraOrderFilter_5.Controls.Add(_chkOrderFlagIgnore_5)
		Me._fraOrderFilter_5.Controls.Add(_dtpFromLastTime_5)
		Me._fraOrderFilter_5.Controls.Add(_dtpFromLast_5)
		Me._fraOrderFilter_5.Controls.Add(_dtpTo_5)
		Me._fraOrderFilter_5.Controls.Add(_dtpFrom_5)
		Me._fraOrderFilter_5.Controls.Add(_optDownloadItemsOnly_5)
		Me._fraOrderFilter_5.Controls.Add(_chkValidateOrderNoRange_5)
		Me._fraOrderFilter_5.Controls.Add(_optLastOrder_5)
		Me._fraOrderFilter_5.Controls.Add(_optOrderRange_5)
		Me._fraOrderFilter_5.Controls.Add(_optDateRange_5)
		Me._fraOrderFilter_5.Controls.Add(_txtLastOrder_5)
		Me._fraOrderFilter_5.Controls.Add(_txtToOrder_5)
		Me._fraOrderFilter_5.Controls.Add(_txtFromOrder_5)
		Me._fraOrderFilter_5.Controls.Add(_optNoParms_5)
		Me._fraOrderFilter_5.Controls.Add(_optLastOrderDate_5)
		Me._fraOrderFilter_5.Controls.Add(_optLastID_5)
		Me._fraOrderFilter_5.Controls.Add(_txtLastOrderID_5)
		Me._fraOrderFilter_5.Controls.Add(_optIDRange_5)
		Me._fraOrderFilter_5.Controls.Add(_txtFromOrderID_5)
		Me._fraOrderFilter_5.Controls.Add(_txtToOrderID_5)
		Me._fraOrderFilter_5.Controls.Add(_optNotSet_5)
		Me._fraOrderFilter_5.Controls.Add(_Label7_11)
		Me._fraOrderFilter_5.Controls.Add(_Label8_11)
		Me._fraOrderFilter_5.Controls.Add(_Label8_10)
		Me._fraOrderFilter_5.Controls.Add(_Label7_10)
		Me._fraOrderFilter_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_5.Location = New Point(6, 40)
		Me._fraOrderFilter_5.Name = "_fraOrderFilter_5"
		Me._fraOrderFilter_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_5.Size = New Size(761, 177)
		Me._fraOrderFilter_5.TabIndex = 298
		Me._fraOrderFilter_5.TabStop = False
		Me._fraOrderFilter_5.Text = "Order Selection Filters"
		Me._chkOrderFlagIgnore_5.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_5.Location = New Point(619, 18)
		Me._chkOrderFlagIgnore_5.Name = "_chkOrderFlagIgnore_5"
		Me._chkOrderFlagIgnore_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_5.Size = New Size(133, 39)
		Me._chkOrderFlagIgnore_5.TabIndex = 342
		Me._chkOrderFlagIgnore_5.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_5.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_5.UseVisualStyleBackColor = False
		Me._dtpFromLastTime_5.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_5.Location = New Point(500, 138)
		Me._dtpFromLastTime_5.Name = "_dtpFromLastTime_5"
		Me._dtpFromLastTime_5.Size = New Size(112, 20)
		Me._dtpFromLastTime_5.TabIndex = 341
		Me._dtpFromLastTime_5.Tag = "dtpFromLastTime"
		Me._dtpFromLastTime_5.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_5.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFromLast_5.Location = New Point(500, 112)
		Me._dtpFromLast_5.Name = "_dtpFromLast_5"
		Me._dtpFromLast_5.ShowUpDown = True
		Me._dtpFromLast_5.Size = New Size(112, 20)
		Me._dtpFromLast_5.TabIndex = 340
		Me._dtpFromLast_5.Tag = "dtpFromLast"
		Me._dtpFromLast_5.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_5.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpTo_5.Location = New Point(500, 66)
		Me._dtpTo_5.Name = "_dtpTo_5"
		Me._dtpTo_5.Size = New Size(112, 20)
		Me._dtpTo_5.TabIndex = 339
		Me._dtpTo_5.TabStop = False
		Me._dtpTo_5.Tag = "dtpTo"
		Me._dtpTo_5.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_5.Format = System.Windows.Forms.DateTimePickerFormat.Short
		Me._dtpFrom_5.Location = New Point(500, 40)
		Me._dtpFrom_5.Name = "_dtpFrom_5"
		Me._dtpFrom_5.Size = New Size(112, 20)
		Me._dtpFrom_5.TabIndex = 338
		Me._dtpFrom_5.TabStop = False
		Me._dtpFrom_5.Tag = "dtpFrom"
		Me._dtpFrom_5.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._optLastOrder_5.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_5.Location = New Point(8, 24)
		Me._optLastOrder_5.Name = "_optLastOrder_5"
		Me._optLastOrder_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_5.Size = New Size(113, 17)
		Me._optLastOrder_5.TabIndex = 312
		Me._optLastOrder_5.TabStop = True
		Me._optLastOrder_5.Tag = "optLastOrder"
		Me._optLastOrder_5.Text = "Since Last Order#"
		Me._optLastOrder_5.UseVisualStyleBackColor = False
		Me._optDateRange_5.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_5.Location = New Point(500, 24)
		Me._optDateRange_5.Name = "_optDateRange_5"
		Me._optDateRange_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_5.Size = New Size(89, 17)
		Me._optDateRange_5.TabIndex = 310
		Me._optDateRange_5.TabStop = True
		Me._optDateRange_5.Tag = "optDateRange"
		Me._optDateRange_5.Text = "Date Range"
		Me._optDateRange_5.UseVisualStyleBackColor = False
		Me._optNoParms_5.BackColor = System.Drawing.SystemColors.Control
		Me._optNoParms_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNoParms_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optNoParms_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNoParms_5.Location = New Point(8, 144)
		Me._optNoParms_5.Name = "_optNoParms_5"
		Me._optNoParms_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNoParms_5.Size = New Size(97, 17)
		Me._optNoParms_5.TabIndex = 306
		Me._optNoParms_5.TabStop = True
		Me._optNoParms_5.Tag = "optNoParms"
		Me._optNoParms_5.Text = "No Parms"
		Me._optNoParms_5.UseVisualStyleBackColor = False
		Me._optLastOrderDate_5.AutoSize = True
		Me._optLastOrderDate_5.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_5.Location = New Point(498, 89)
		Me._optLastOrderDate_5.Name = "_optLastOrderDate_5"
		Me._optLastOrderDate_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_5.Size = New Size(157, 18)
		Me._optLastOrderDate_5.TabIndex = 305
		Me._optLastOrderDate_5.TabStop = True
		Me._optLastOrderDate_5.Tag = "optLastOrderDate"
		Me._optLastOrderDate_5.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_5.UseVisualStyleBackColor = False
		Me._optNotSet_5.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_5.Checked = True
		Me._optNotSet_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_5.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_5.Location = New Point(112, 144)
		Me._optNotSet_5.Name = "_optNotSet_5"
		Me._optNotSet_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_5.Size = New Size(97, 17)
		Me._optNotSet_5.TabIndex = 299
		Me._optNotSet_5.TabStop = True
		Me._optNotSet_5.Tag = "optNotSet"
		Me._optNotSet_5.Text = "Not Set"
		Me._optNotSet_5.UseVisualStyleBackColor = False
		Me._optNotSet_5.Visible = False
		Me._Label7_11.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_11.Font = New Font("Arial", 8!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_11.Location = New Point(440, 40)
		Me._Label7_11.Name = "_Label7_11"
	End Sub
#End Region 
End Class
