Partial Friend Class frmWebDownLoad
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart7()
		Me._fraOrderFilter_0.Controls.Add(_Label7_1)
		Me._fraOrderFilter_0.Controls.Add(_Label8_1)
		Me._fraOrderFilter_0.Controls.Add(_Label8_0)
		Me._fraOrderFilter_0.Controls.Add(_Label7_0)
		Me._fraOrderFilter_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_0.Location = New System.Drawing.Point(6, 40)
		Me._fraOrderFilter_0.Name = "_fraOrderFilter_0"
		Me._fraOrderFilter_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_0.Size = New System.Drawing.Size(761, 177)
		Me._fraOrderFilter_0.TabIndex = 36
		Me._fraOrderFilter_0.TabStop = False
		Me._fraOrderFilter_0.Text = "Order Selection Filters"
		Me._dtpFromLastTime_0.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_0.Location = New System.Drawing.Point(498, 139)
		Me._dtpFromLastTime_0.Name = "_dtpFromLastTime_0"
		Me._dtpFromLastTime_0.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLastTime_0.TabIndex = 337
		Me._dtpFromLastTime_0.Tag = "dtpFromLastTime"
		Me._dtpFromLastTime_0.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFromLast_0.Location = New System.Drawing.Point(498, 113)
		Me._dtpFromLast_0.Name = "_dtpFromLast_0"
		Me._dtpFromLast_0.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLast_0.TabIndex = 336
		Me._dtpFromLast_0.Tag = "_dtpFromLast_0"
		Me._dtpFromLast_0.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpTo_0.Location = New System.Drawing.Point(498, 61)
		Me._dtpTo_0.Name = "_dtpTo_0"
		Me._dtpTo_0.Size = New System.Drawing.Size(112, 20)
		Me._dtpTo_0.TabIndex = 335
		Me._dtpTo_0.Tag = "_dtpTo_0"
		Me._dtpTo_0.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_0.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFrom_0.Location = New System.Drawing.Point(498, 35)
		Me._dtpFrom_0.Name = "_dtpFrom_0"
		Me._dtpFrom_0.Size = New System.Drawing.Size(112, 20)
		Me._dtpFrom_0.TabIndex = 334
		Me._dtpFrom_0.Tag = "_dtpFrom_0"
		Me._dtpFrom_0.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._chkOrderFlagIgnore_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_0.Location = New System.Drawing.Point(619, 18)
		Me._chkOrderFlagIgnore_0.Name = "_chkOrderFlagIgnore_0"
		Me._chkOrderFlagIgnore_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_0.Size = New System.Drawing.Size(133, 39)
		Me._chkOrderFlagIgnore_0.TabIndex = 333
		Me._chkOrderFlagIgnore_0.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_0.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_0.UseVisualStyleBackColor = False
		Me._optNotSet_0.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_0.Checked = True
		Me._optNotSet_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_0.Location = New System.Drawing.Point(162, 100)
		Me._optNotSet_0.Name = "_optNotSet_0"
		Me._optNotSet_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_0.Size = New System.Drawing.Size(97, 17)
		Me._optNotSet_0.TabIndex = 40
		Me._optNotSet_0.TabStop = True
		Me._optNotSet_0.Tag = "optNotSet"
		Me._optNotSet_0.Text = "Not Set"
		Me._optNotSet_0.UseVisualStyleBackColor = False
		Me._optNotSet_0.Visible = False
		Me._optLastOrderDate_0.AutoSize = True
		Me._optLastOrderDate_0.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_0.Location = New System.Drawing.Point(498, 89)
		Me._optLastOrderDate_0.Name = "_optLastOrderDate_0"
		Me._optLastOrderDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_0.Size = New System.Drawing.Size(157, 18)
		Me._optLastOrderDate_0.TabIndex = 14
		Me._optLastOrderDate_0.TabStop = True
		Me._optLastOrderDate_0.Tag = "optLastOrderDate"
		Me._optLastOrderDate_0.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_0.UseVisualStyleBackColor = False
		Me._optDateRange_0.AutoSize = True
		Me._optDateRange_0.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_0.Location = New System.Drawing.Point(498, 19)
		Me._optDateRange_0.Name = "_optDateRange_0"
		Me._optDateRange_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_0.Size = New System.Drawing.Size(81, 18)
		Me._optDateRange_0.TabIndex = 11
		Me._optDateRange_0.TabStop = True
		Me._optDateRange_0.Tag = "optDateRange"
		Me._optDateRange_0.Text = "Date Range"
		Me._optDateRange_0.UseVisualStyleBackColor = False
		Me._optLastOrder_0.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_0.Location = New System.Drawing.Point(10, 19)
		Me._optLastOrder_0.Name = "_optLastOrder_0"
		Me._optLastOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_0.Size = New System.Drawing.Size(113, 17)
		Me._optLastOrder_0.TabIndex = 1
		Me._optLastOrder_0.TabStop = True
		Me._optLastOrder_0.Tag = "optLastOrder"
		Me._optLastOrder_0.Text = "Since Last Order#"
		Me._optLastOrder_0.UseVisualStyleBackColor = False
		Me._Label7_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_1.Location = New System.Drawing.Point(281, 40)
		Me._Label7_1.Name = "_Label7_1"
		Me._Label7_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_1.Size = New System.Drawing.Size(33, 18)
		Me._Label7_1.TabIndex = 46
		Me._Label7_1.Text = "From"
		Me._Label7_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_1.Location = New System.Drawing.Point(282, 64)
		Me._Label8_1.Name = "_Label8_1"
		Me._Label8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_1.Size = New System.Drawing.Size(31, 17)
		Me._Label8_1.TabIndex = 45
		Me._Label8_1.Text = "To"
		Me._Label8_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_0.Location = New System.Drawing.Point(448, 64)
		Me._Label8_0.Name = "_Label8_0"
		Me._Label8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_0.Size = New System.Drawing.Size(32, 17)
		Me._Label8_0.TabIndex = 44
		Me._Label8_0.Text = "To"
		Me._Label8_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label7_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_0.Location = New System.Drawing.Point(440, 40)
		Me._Label7_0.Name = "_Label7_0"
		Me._Label7_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_0.Size = New System.Drawing.Size(40, 20)
		Me._Label7_0.TabIndex = 43
		Me._Label7_0.Text = "From"
		Me._Label7_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(_txtLimitRecords_0)
		Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_1.Location = New System.Drawing.Point(272, 216)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(89, 57)
		Me._Frame1_1.TabIndex = 35
		Me._Frame1_1.TabStop = False
		Me._Frame1_1.Text = "Records Limits"
		Me._txtLimitRecords_0.AcceptsReturn = True
		Me._txtLimitRecords_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_0.Location = New System.Drawing.Point(49, 13)
		Me._txtLimitRecords_0.MaxLength = 0
		Me._txtLimitRecords_0.Name = "_txtLimitRecords_0"
		Me._txtLimitRecords_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_0.Size = New System.Drawing.Size(33, 20)
		Me._txtLimitRecords_0.TabIndex = 17
		Me._txtLimitRecords_0.Tag = "txtLimitRecords"
		Me._txtLimitRecords_0.Text = "100"
		Me._ssTabWebs_TabPage1.BackColor = System.Drawing.Color.Transparent
		Me._ssTabWebs_TabPage1.Controls.Add(_Frame1_2)
		Me._ssTabWebs_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._ssTabWebs_TabPage1.Name = "_ssTabWebs_TabPage1"
		Me._ssTabWebs_TabPage1.Size = New System.Drawing.Size(801, 447)
		Me._ssTabWebs_TabPage1.TabIndex = 1
		Me._ssTabWebs_TabPage1.Text = "Interface 2"
		Me._ssTabWebs_TabPage1.UseVisualStyleBackColor = True
		Me._Frame1_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_2.Controls.Add(_Frame1_3)
		Me._Frame1_2.Controls.Add(_fraOrderFilter_1)
		Me._Frame1_2.Controls.Add(_fraTransIDs_1)
		Me._Frame1_2.Controls.Add(_Frame8_1)
		Me._Frame1_2.Controls.Add(_Frame6_1)
		Me._Frame1_2.Controls.Add(_Frame2_1)
		Me._Frame1_2.Controls.Add(_chkStoreInActive_1)
		Me._Frame1_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_2.Location = New System.Drawing.Point(3, 5)
		Me._Frame1_2.Name = "_Frame1_2"
		Me._Frame1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_2.Size = New System.Drawing.Size(795, 439)
		Me._Frame1_2.TabIndex = 77
		Me._Frame1_2.TabStop = False
		Me._Frame1_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_3.Controls.Add(_txtLimitRecords_1)
		Me._Frame1_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_3.Location = New System.Drawing.Point(272, 216)
		Me._Frame1_3.Name = "_Frame1_3"
		Me._Frame1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_3.Size = New System.Drawing.Size(89, 57)
		Me._Frame1_3.TabIndex = 123
		Me._Frame1_3.TabStop = False
		Me._Frame1_3.Text = "Records Limits"
		Me._txtLimitRecords_1.AcceptsReturn = True
		Me._txtLimitRecords_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_1.Location = New System.Drawing.Point(49, 16)
		Me._txtLimitRecords_1.MaxLength = 0
		Me._txtLimitRecords_1.Name = "_txtLimitRecords_1"
		Me._txtLimitRecords_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_1.Size = New System.Drawing.Size(33, 20)
		Me._txtLimitRecords_1.TabIndex = 124
		Me._txtLimitRecords_1.Tag = "txtLimitRecords"
		Me._txtLimitRecords_1.Text = "100"
		Me._fraOrderFilter_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderFilter_1.Controls.Add(_dtpFromLastTime_1)
		Me._fraOrderFilter_1.Controls.Add(_dtpFromLast_1)
		Me._fraOrderFilter_1.Controls.Add(_dtpTo_1)
		Me._fraOrderFilter_1.Controls.Add(_dtpFrom_1)
		Me._fraOrderFilter_1.Controls.Add(_chkLastDateIsGMT_1)
		Me._fraOrderFilter_1.Controls.Add(_chkOrderFlagIgnore_1)
		Me._fraOrderFilter_1.Controls.Add(_optDownloadItemsOnly_1)
		Me._fraOrderFilter_1.Controls.Add(_chkValidateOrderNoRange_1)
		Me._fraOrderFilter_1.Controls.Add(_optLastOrder_1)
		Me._fraOrderFilter_1.Controls.Add(_optOrderRange_1)
		Me._fraOrderFilter_1.Controls.Add(_optDateRange_1)
		Me._fraOrderFilter_1.Controls.Add(_txtLastOrder_1)
		Me._fraOrderFilter_1.Controls.Add(_txtToOrder_1)
		Me._fraOrderFilter_1.Controls.Add(_txtFromOrder_1)
		Me._fraOrderFilter_1.Controls.Add(_optNoParms_1)
		Me._fraOrderFilter_1.Controls.Add(_optLastOrderDate_1)
		Me._fraOrderFilter_1.Controls.Add(_optLastID_1)
		Me._fraOrderFilter_1.Controls.Add(_txtLastOrderID_1)
		Me._fraOrderFilter_1.Controls.Add(_optIDRange_1)
		Me._fraOrderFilter_1.Controls.Add(_txtFromOrderID_1)
		Me._fraOrderFilter_1.Controls.Add(_txtToOrderID_1)
		Me._fraOrderFilter_1.Controls.Add(_optNotSet_1)
		Me._fraOrderFilter_1.Controls.Add(_Label7_3)
		Me._fraOrderFilter_1.Controls.Add(_Label8_3)
		Me._fraOrderFilter_1.Controls.Add(_Label8_2)
		Me._fraOrderFilter_1.Controls.Add(_Label7_2)
		Me._fraOrderFilter_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_1.Location = New System.Drawing.Point(6, 40)
		Me._fraOrderFilter_1.Name = "_fraOrderFilter_1"
		Me._fraOrderFilter_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_1.Size = New System.Drawing.Size(761, 177)
		Me._fraOrderFilter_1.TabIndex = 100
		Me._fraOrderFilter_1.TabStop = False
		Me._fraOrderFilter_1.Text = "Order Selection Filters"
		Me._dtpFromLastTime_1.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_1.Location = New System.Drawing.Point(501, 145)
		Me._dtpFromLastTime_1.Name = "_dtpFromLastTime_1"
		Me._dtpFromLastTime_1.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLastTime_1.TabIndex = 339
		Me._dtpFromLastTime_1.Tag = "dtpFromLastTime"
		Me._dtpFromLastTime_1.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_1.AccessibleRole = System.Windows.Forms.AccessibleRole.None
		Me._dtpFromLast_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFromLast_1.Location = New System.Drawing.Point(501, 119)
		Me._dtpFromLast_1.Name = "_dtpFromLast_1"
		Me._dtpFromLast_1.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLast_1.TabIndex = 338
		Me._dtpFromLast_1.Tag = "dtpFromLast"
		Me._dtpFromLast_1.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpTo_1.Location = New System.Drawing.Point(500, 66)
		Me._dtpTo_1.Name = "_dtpTo_1"
		Me._dtpTo_1.Size = New System.Drawing.Size(112, 20)
		Me._dtpTo_1.TabIndex = 337
		Me._dtpTo_1.Tag = "_dtpTo_1"
		Me._dtpTo_1.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFrom_1.Location = New System.Drawing.Point(500, 40)
		Me._dtpFrom_1.Name = "_dtpFrom_1"
		Me._dtpFrom_1.Size = New System.Drawing.Size(112, 20)
		Me._dtpFrom_1.TabIndex = 336
		Me._dtpFrom_1.TabStop = False
		Me._dtpFrom_1.Tag = "dtpFrom"
		Me._dtpFrom_1.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._chkOrderFlagIgnore_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_1.Location = New System.Drawing.Point(619, 18)
		Me._chkOrderFlagIgnore_1.Name = "_chkOrderFlagIgnore_1"
		Me._chkOrderFlagIgnore_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_1.Size = New System.Drawing.Size(133, 39)
		Me._chkOrderFlagIgnore_1.TabIndex = 334
		Me._chkOrderFlagIgnore_1.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_1.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_1.UseVisualStyleBackColor = False
		Me._optLastOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_1.Location = New System.Drawing.Point(8, 20)
		Me._optLastOrder_1.Name = "_optLastOrder_1"
		Me._optLastOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_1.Size = New System.Drawing.Size(113, 17)
		Me._optLastOrder_1.TabIndex = 60
		Me._optLastOrder_1.TabStop = True
		Me._optLastOrder_1.Tag = "optLastOrder"
		Me._optLastOrder_1.Text = "Since Last Order#"
		Me._optLastOrder_1.UseVisualStyleBackColor = False
		Me._optDateRange_1.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_1.Location = New System.Drawing.Point(500, 22)
		Me._optDateRange_1.Name = "_optDateRange_1"
		Me._optDateRange_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_1.Size = New System.Drawing.Size(89, 17)
		Me._optDateRange_1.TabIndex = 111
		Me._optDateRange_1.TabStop = True
		Me._optDateRange_1.Tag = "optDateRange"
		Me._optDateRange_1.Text = "Date Range"
		Me._optDateRange_1.UseVisualStyleBackColor = False
		Me._optLastOrderDate_1.AutoSize = True
		Me._optLastOrderDate_1.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_1.Location = New System.Drawing.Point(498, 89)
		Me._optLastOrderDate_1.Name = "_optLastOrderDate_1"
		Me._optLastOrderDate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_1.Size = New System.Drawing.Size(157, 18)
		Me._optLastOrderDate_1.TabIndex = 107
		Me._optLastOrderDate_1.TabStop = True
		Me._optLastOrderDate_1.Tag = "optLastOrderDate"
		Me._optLastOrderDate_1.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_1.UseVisualStyleBackColor = False
		Me._optNotSet_1.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_1.Checked = True
		Me._optNotSet_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_1.Location = New System.Drawing.Point(162, 96)
		Me._optNotSet_1.Name = "_optNotSet_1"
		Me._optNotSet_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_1.Size = New System.Drawing.Size(97, 17)
		Me._optNotSet_1.TabIndex = 101
		Me._optNotSet_1.TabStop = True
		Me._optNotSet_1.Tag = "optNotSet"
		Me._optNotSet_1.Text = "Not Set"
		Me._optNotSet_1.UseVisualStyleBackColor = False
		Me._optNotSet_1.Visible = False
		Me._Label7_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_3.Location = New System.Drawing.Point(457, 40)
		Me._Label7_3.Name = "_Label7_3"
		Me._Label7_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_3.Size = New System.Drawing.Size(37, 17)
		Me._Label7_3.TabIndex = 122
		Me._Label7_3.Text = "From"
		Me._Label7_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_3.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_3.Location = New System.Drawing.Point(457, 64)
		Me._Label8_3.Name = "_Label8_3"
		Me._Label8_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_3.Size = New System.Drawing.Size(27, 17)
		Me._Label8_3.TabIndex = 121
		Me._Label8_3.Text = "To"
		Me._Label8_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label8_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label8_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label8_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label8_2.Location = New System.Drawing.Point(285, 64)
		Me._Label8_2.Name = "_Label8_2"
		Me._Label8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label8_2.Size = New System.Drawing.Size(28, 17)
		Me._Label8_2.TabIndex = 120
		Me._Label8_2.Text = "To"
		Me._Label8_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._Label7_2.BackColor = System.Drawing.SystemColors.Control
		Me._Label7_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label7_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label7_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Label7_2.Location = New System.Drawing.Point(282, 40)
		Me._Label7_2.Name = "_Label7_2"
		Me._Label7_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label7_2.Size = New System.Drawing.Size(31, 17)
		Me._Label7_2.TabIndex = 119
		Me._Label7_2.Text = "From"
		Me._Label7_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._fraTransIDs_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraTransIDs_1.Controls.Add(_txtTrnsNoPrefix_1)
		Me._fraTransIDs_1.Controls.Add(_lblLastOrder_1)
		Me._fraTransIDs_1.Controls.Add(_lbl_7)
		Me._fraTransIDs_1.Controls.Add(_lbl_6)
		Me._fraTransIDs_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTransIDs_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraTransIDs_1.Location = New System.Drawing.Point(8, 216)
		Me._fraTransIDs_1.Name = "_fraTransIDs_1"
		Me._fraTransIDs_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTransIDs_1.Size = New System.Drawing.Size(265, 57)
		Me._fraTransIDs_1.TabIndex = 95
		Me._fraTransIDs_1.TabStop = False
		Me._fraTransIDs_1.Text = "Transaction IDs"
		Me._lblLastOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_1.Location = New System.Drawing.Point(128, 16)
		Me._lblLastOrder_1.Name = "_lblLastOrder_1"
		Me._lblLastOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_1.Size = New System.Drawing.Size(137, 17)
		Me._lblLastOrder_1.TabIndex = 99
		Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_7.Location = New System.Drawing.Point(8, 16)
		Me._lbl_7.Name = "_lbl_7"
		Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_7.Size = New System.Drawing.Size(113, 17)
		Me._lbl_7.TabIndex = 98
		Me._lbl_7.Text = "Last Order Processed="
		Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_6.Location = New System.Drawing.Point(8, 32)
		Me._lbl_6.Name = "_lbl_6"
		Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_6.Size = New System.Drawing.Size(113, 17)
		Me._lbl_6.TabIndex = 97
		Me._lbl_6.Text = "Transaction No Prefix"
		Me._Frame8_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_1.Controls.Add(_txtTrnsOKSQLStringFFN_1)
		Me._Frame8_1.Controls.Add(_chkSQLTransOK_1)
		Me._Frame8_1.Controls.Add(_chkSQLTransErr_1)
		Me._Frame8_1.Controls.Add(_txtTrnsErrQLStringFFN_1)
		Me._Frame8_1.Controls.Add(_lbl_5)
		Me._Frame8_1.Controls.Add(_lbl_4)
		Me._Frame8_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_1.Location = New System.Drawing.Point(8, 272)
		Me._Frame8_1.Name = "_Frame8_1"
		Me._Frame8_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_1.Size = New System.Drawing.Size(377, 113)
		Me._Frame8_1.TabIndex = 88
		Me._Frame8_1.TabStop = False
		Me._Frame8_1.Text = "Do after each Transaction"
		Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_5.Location = New System.Drawing.Point(8, 16)
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.Size = New System.Drawing.Size(193, 17)
		Me._lbl_5.TabIndex = 94
		Me._lbl_5.Text = "Update SQL if Transaction has NO error"
		Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_1.Controls.Add(_txtResetSQLFile_1)
		Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_1.Location = New System.Drawing.Point(360, 216)
		Me._Frame2_1.Name = "_Frame2_1"
		Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_1.Size = New System.Drawing.Size(409, 57)
		Me._Frame2_1.TabIndex = 79
		Me._Frame2_1.TabStop = False
		Me._Frame2_1.Text = "Reset SQL String File Name"
		Me._chkStoreInActive_1.AutoSize = True
		Me._chkStoreInActive_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreInActive_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreInActive_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreInActive_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreInActive_1.Location = New System.Drawing.Point(16, 16)
		Me._chkStoreInActive_1.Name = "_chkStoreInActive_1"
		Me._chkStoreInActive_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreInActive_1.Size = New System.Drawing.Size(182, 18)
		Me._chkStoreInActive_1.TabIndex = 78
		Me._chkStoreInActive_1.Tag = "chkStoreInActive"
		Me._chkStoreInActive_1.Text = "Inactive for Automatic Download"
		Me._chkStoreInActive_1.UseVisualStyleBackColor = False
		Me._ssTabWebs_TabPage2.BackColor = System.Drawing.Color.Transparent
		Me._ssTabWebs_TabPage2.Controls.Add(_Frame1_4)
		Me._ssTabWebs_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._ssTabWebs_TabPage2.Name = "_ssTabWebs_TabPage2"
		Me._ssTabWebs_TabPage2.Size = New System.Drawing.Size(801, 447)
		Me._ssTabWebs_TabPage2.TabIndex = 2
		Me._ssTabWebs_TabPage2.Text = "Interface 3"
		Me._ssTabWebs_TabPage2.UseVisualStyleBackColor = True
		Me._Frame1_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_4.Controls.Add(_Frame1_5)
		Me._Frame1_4.Controls.Add(_fraOrderFilter_2)
		Me._Frame1_4.Controls.Add(_fraTransIDs_2)
		Me._Frame1_4.Controls.Add(_Frame8_2)
		Me._Frame1_4.Controls.Add(_Frame6_2)
		Me._Frame1_4.Controls.Add(_Frame2_2)
		Me._Frame1_4.Controls.Add(_chkStoreInActive_2)
		Me._Frame1_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_4.Location = New System.Drawing.Point(3, 5)
		Me._Frame1_4.Name = "_Frame1_4"
		Me._Frame1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_4.Size = New System.Drawing.Size(795, 440)
		Me._Frame1_4.TabIndex = 125
		Me._Frame1_4.TabStop = False
		Me._Frame1_5.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_5.Controls.Add(_txtLimitRecords_2)
		Me._Frame1_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame1_5.Location = New System.Drawing.Point(272, 216)
		Me._Frame1_5.Name = "_Frame1_5"
		Me._Frame1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_5.Size = New System.Drawing.Size(89, 57)
		Me._Frame1_5.TabIndex = 173
		Me._Frame1_5.TabStop = False
		Me._Frame1_5.Text = "Records Limits"
		Me._txtLimitRecords_2.AcceptsReturn = True
		Me._txtLimitRecords_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtLimitRecords_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLimitRecords_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLimitRecords_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLimitRecords_2.Location = New System.Drawing.Point(49, 13)
		Me._txtLimitRecords_2.MaxLength = 0
		Me._txtLimitRecords_2.Name = "_txtLimitRecords_2"
		Me._txtLimitRecords_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLimitRecords_2.Size = New System.Drawing.Size(33, 20)
		Me._txtLimitRecords_2.TabIndex = 174
		Me._txtLimitRecords_2.Tag = "txtLimitRecords"
		Me._txtLimitRecords_2.Text = "100"
		Me._fraOrderFilter_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraOrderFilter_2.Controls.Add(_dtpFromLastTime_2)
		Me._fraOrderFilter_2.Controls.Add(_dtpFromLast_2)
		Me._fraOrderFilter_2.Controls.Add(_dtpTo_2)
		Me._fraOrderFilter_2.Controls.Add(_dtpFrom_2)
		Me._fraOrderFilter_2.Controls.Add(_chkLastDateIsGMT_2)
		Me._fraOrderFilter_2.Controls.Add(_chkOrderFlagIgnore_2)
		Me._fraOrderFilter_2.Controls.Add(Label1)
		Me._fraOrderFilter_2.Controls.Add(Label2)
		Me._fraOrderFilter_2.Controls.Add(Label3)
		Me._fraOrderFilter_2.Controls.Add(Label4)
		Me._fraOrderFilter_2.Controls.Add(_optDownloadItemsOnly_2)
		Me._fraOrderFilter_2.Controls.Add(_chkValidateOrderNoRange_2)
		Me._fraOrderFilter_2.Controls.Add(_optLastOrder_2)
		Me._fraOrderFilter_2.Controls.Add(_optOrderRange_2)
		Me._fraOrderFilter_2.Controls.Add(_optDateRange_2)
		Me._fraOrderFilter_2.Controls.Add(_txtLastOrder_2)
		Me._fraOrderFilter_2.Controls.Add(_txtToOrder_2)
		Me._fraOrderFilter_2.Controls.Add(_optIDRange_2)
		Me._fraOrderFilter_2.Controls.Add(_txtFromOrder_2)
		Me._fraOrderFilter_2.Controls.Add(_optNoParms_2)
		Me._fraOrderFilter_2.Controls.Add(_optLastOrderDate_2)
		Me._fraOrderFilter_2.Controls.Add(_optLastID_2)
		Me._fraOrderFilter_2.Controls.Add(_txtLastOrderID_2)
		Me._fraOrderFilter_2.Controls.Add(_txtFromOrderID_2)
		Me._fraOrderFilter_2.Controls.Add(_txtToOrderID_2)
		Me._fraOrderFilter_2.Controls.Add(_optNotSet_2)
		Me._fraOrderFilter_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraOrderFilter_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraOrderFilter_2.Location = New System.Drawing.Point(6, 40)
		Me._fraOrderFilter_2.Name = "_fraOrderFilter_2"
		Me._fraOrderFilter_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraOrderFilter_2.Size = New System.Drawing.Size(761, 177)
		Me._fraOrderFilter_2.TabIndex = 148
		Me._fraOrderFilter_2.TabStop = False
		Me._fraOrderFilter_2.Text = "Order Selection Filters"
		Me._dtpFromLastTime_2.Format = System.Windows.Forms.DateTimePickerFormat.Time
		Me._dtpFromLastTime_2.Location = New System.Drawing.Point(498, 132)
		Me._dtpFromLastTime_2.Name = "_dtpFromLastTime_2"
		Me._dtpFromLastTime_2.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLastTime_2.TabIndex = 341
		Me._dtpFromLastTime_2.Tag = "dtpFromLastTime"
		Me._dtpFromLastTime_2.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFromLast_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFromLast_2.Location = New System.Drawing.Point(500, 106)
		Me._dtpFromLast_2.Name = "_dtpFromLast_2"
		Me._dtpFromLast_2.Size = New System.Drawing.Size(112, 20)
		Me._dtpFromLast_2.TabIndex = 340
		Me._dtpFromLast_2.Tag = "dtpFromLast"
		Me._dtpFromLast_2.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpTo_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpTo_2.Location = New System.Drawing.Point(501, 66)
		Me._dtpTo_2.Name = "_dtpTo_2"
		Me._dtpTo_2.Size = New System.Drawing.Size(112, 20)
		Me._dtpTo_2.TabIndex = 339
		Me._dtpTo_2.Tag = "dtpTo"
		Me._dtpTo_2.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._dtpFrom_2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpFrom_2.Location = New System.Drawing.Point(501, 40)
		Me._dtpFrom_2.Name = "_dtpFrom_2"
		Me._dtpFrom_2.Size = New System.Drawing.Size(112, 20)
		Me._dtpFrom_2.TabIndex = 338
		Me._dtpFrom_2.TabStop = False
		Me._dtpFrom_2.Tag = "dtpFrom"
		Me._dtpFrom_2.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
		Me._chkOrderFlagIgnore_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkOrderFlagIgnore_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkOrderFlagIgnore_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkOrderFlagIgnore_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkOrderFlagIgnore_2.Location = New System.Drawing.Point(619, 14)
		Me._chkOrderFlagIgnore_2.Name = "_chkOrderFlagIgnore_2"
		Me._chkOrderFlagIgnore_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkOrderFlagIgnore_2.Size = New System.Drawing.Size(133, 39)
		Me._chkOrderFlagIgnore_2.TabIndex = 334
		Me._chkOrderFlagIgnore_2.Tag = "chkOrderFlagIgnore"
		Me._chkOrderFlagIgnore_2.Text = "Ignore Order Done Flag"
		Me._chkOrderFlagIgnore_2.UseVisualStyleBackColor = False
		Me.Label1.BackColor = System.Drawing.SystemColors.Control
		Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.Location = New System.Drawing.Point(457, 40)
		Me.Label1.Name = "Label1"
		Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label1.Size = New System.Drawing.Size(37, 17)
		Me.Label1.TabIndex = 172
		Me.Label1.Text = "From"
		Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(457, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(27, 17)
		Me.Label2.TabIndex = 171
		Me.Label2.Text = "To"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(286, 64)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(28, 17)
		Me.Label3.TabIndex = 170
		Me.Label3.Text = "To"
		Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(283, 40)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(31, 17)
		Me.Label4.TabIndex = 169
		Me.Label4.Text = "From"
		Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._optLastOrder_2.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrder_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrder_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrder_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrder_2.Location = New System.Drawing.Point(8, 24)
		Me._optLastOrder_2.Name = "_optLastOrder_2"
		Me._optLastOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrder_2.Size = New System.Drawing.Size(113, 17)
		Me._optLastOrder_2.TabIndex = 162
		Me._optLastOrder_2.TabStop = True
		Me._optLastOrder_2.Tag = "optLastOrder"
		Me._optLastOrder_2.Text = "Since Last Order#"
		Me._optLastOrder_2.UseVisualStyleBackColor = False
		Me._optDateRange_2.BackColor = System.Drawing.SystemColors.Control
		Me._optDateRange_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDateRange_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDateRange_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDateRange_2.Location = New System.Drawing.Point(500, 24)
		Me._optDateRange_2.Name = "_optDateRange_2"
		Me._optDateRange_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDateRange_2.Size = New System.Drawing.Size(89, 17)
		Me._optDateRange_2.TabIndex = 160
		Me._optDateRange_2.TabStop = True
		Me._optDateRange_2.Tag = "optDateRange"
		Me._optDateRange_2.Text = "Date Range"
		Me._optDateRange_2.UseVisualStyleBackColor = False
		Me._optLastOrderDate_2.BackColor = System.Drawing.SystemColors.Control
		Me._optLastOrderDate_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastOrderDate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastOrderDate_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastOrderDate_2.Location = New System.Drawing.Point(498, 89)
		Me._optLastOrderDate_2.Name = "_optLastOrderDate_2"
		Me._optLastOrderDate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastOrderDate_2.Size = New System.Drawing.Size(113, 20)
		Me._optLastOrderDate_2.TabIndex = 155
		Me._optLastOrderDate_2.TabStop = True
		Me._optLastOrderDate_2.Tag = "optLastOrderDate"
		Me._optLastOrderDate_2.Text = "Since Last Order Date/Time"
		Me._optLastOrderDate_2.UseVisualStyleBackColor = False
		Me._optNotSet_2.BackColor = System.Drawing.SystemColors.Control
		Me._optNotSet_2.Checked = True
		Me._optNotSet_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNotSet_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNotSet_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNotSet_2.Location = New System.Drawing.Point(162, 96)
		Me._optNotSet_2.Name = "_optNotSet_2"
		Me._optNotSet_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNotSet_2.Size = New System.Drawing.Size(97, 17)
		Me._optNotSet_2.TabIndex = 149
		Me._optNotSet_2.TabStop = True
		Me._optNotSet_2.Tag = "optNotSet"
		Me._optNotSet_2.Text = "Not Set"
		Me._optNotSet_2.UseVisualStyleBackColor = False
		Me._optNotSet_2.Visible = False
		Me._fraTransIDs_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraTransIDs_2.Controls.Add(_txtTrnsNoPrefix_2)
		Me._fraTransIDs_2.Controls.Add(_lblLastOrder_2)
		Me._fraTransIDs_2.Controls.Add(_lbl_13)
		Me._fraTransIDs_2.Controls.Add(_lbl_12)
		Me._fraTransIDs_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTransIDs_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._fraTransIDs_2.Location = New System.Drawing.Point(8, 216)
		Me._fraTransIDs_2.Name = "_fraTransIDs_2"
		Me._fraTransIDs_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTransIDs_2.Size = New System.Drawing.Size(265, 57)
		Me._fraTransIDs_2.TabIndex = 143
		Me._fraTransIDs_2.TabStop = False
		Me._fraTransIDs_2.Text = "Transaction IDs"
		Me._lblLastOrder_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblLastOrder_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblLastOrder_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblLastOrder_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lblLastOrder_2.Location = New System.Drawing.Point(128, 16)
		Me._lblLastOrder_2.Name = "_lblLastOrder_2"
		Me._lblLastOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLastOrder_2.Size = New System.Drawing.Size(137, 17)
		Me._lblLastOrder_2.TabIndex = 147
		Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_13.Location = New System.Drawing.Point(8, 16)
		Me._lbl_13.Name = "_lbl_13"
		Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_13.Size = New System.Drawing.Size(113, 17)
		Me._lbl_13.TabIndex = 146
		Me._lbl_13.Text = "Last Order Processed="
		Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_12.Location = New System.Drawing.Point(8, 32)
		Me._lbl_12.Name = "_lbl_12"
		Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_12.Size = New System.Drawing.Size(113, 17)
		Me._lbl_12.TabIndex = 145
		Me._lbl_12.Text = "Transaction No Prefix"
		Me._Frame8_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame8_2.Controls.Add(_txtTrnsOKSQLStringFFN_2)
		Me._Frame8_2.Controls.Add(_chkSQLTransOK_2)
		Me._Frame8_2.Controls.Add(_chkSQLTransErr_2)
		Me._Frame8_2.Controls.Add(_txtTrnsErrQLStringFFN_2)
		Me._Frame8_2.Controls.Add(_lbl_11)
		Me._Frame8_2.Controls.Add(_lbl_10)
		Me._Frame8_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame8_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame8_2.Location = New System.Drawing.Point(8, 272)
		Me._Frame8_2.Name = "_Frame8_2"
		Me._Frame8_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame8_2.Size = New System.Drawing.Size(377, 113)
		Me._Frame8_2.TabIndex = 136
		Me._Frame8_2.TabStop = False
		Me._Frame8_2.Text = "Do after each Transaction"
		Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_11.Location = New System.Drawing.Point(8, 16)
		Me._lbl_11.Name = "_lbl_11"
		Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_11.Size = New System.Drawing.Size(193, 17)
		Me._lbl_11.TabIndex = 142
		Me._lbl_11.Text = "Update SQL if Transaction has NO error"
		Me._Frame2_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_2.Controls.Add(_txtResetSQLFile_2)
		Me._Frame2_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_2.Location = New System.Drawing.Point(360, 216)
		Me._Frame2_2.Name = "_Frame2_2"
		Me._Frame2_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_2.Size = New System.Drawing.Size(409, 57)
		Me._Frame2_2.TabIndex = 127
		Me._Frame2_2.TabStop = False
		Me._Frame2_2.Text = "Reset SQL String File Name"
		Me._chkStoreInActive_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkStoreInActive_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkStoreInActive_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkStoreInActive_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkStoreInActive_2.Location = New System.Drawing.Point(16, 16)
		Me._chkStoreInActive_2.Name = "_chkStoreInActive_2"
		Me._chkStoreInActive_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkStoreInActive_2.Size = New System.Drawing.Size(81, 18)
		Me._chkStoreInActive_2.TabIndex = 126
		Me._chkStoreInActive_2.Tag = "chkStoreInActive"
		Me._chkStoreInActive_2.Text = "Inactive for Automatic Download"
		Me._chkStoreInActive_2.UseVisualStyleBackColor = False
		Me._ssTabWebs_TabPage3.BackColor = System.Drawing.Color.Transparent
		Me._ssTabWebs_TabPage3.Controls.Add(_Frame1_6)
		Me._ssTabWebs_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._ssTabWebs_TabPage3.Name = "_ssTabWebs_TabPage3"
		Me._ssTabWebs_TabPage3.Size = New System.Drawing.Size(801, 447)
		Me._ssTabWebs_TabPage3.TabIndex = 3
		Me._ssTabWebs_TabPage3.Text = "Interface 4"
		Me._ssTabWebs_TabPage3.UseVisualStyleBackColor = True
		Me._Frame1_6.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_6.Controls.Add(_Frame1_7)
		Me._Frame1_6.Controls.Add(_fraOrderFilter_3)
		Me._Frame1_6.Controls.Add(_fraTransIDs_3)
		Me._Frame1_6.Controls.Add(_Frame8_3)
		Me._Frame1_6.Controls.Add(_Frame6_3)
		Me._Frame1_6.Controls.Add(_Frame2_3)
	End Sub
#End Region 
End Class
