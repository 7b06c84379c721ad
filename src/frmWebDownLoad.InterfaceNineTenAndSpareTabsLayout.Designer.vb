Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
        '
        '_chkStoreInActive_8
        '
        Me._chkStoreInActive_8.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox18.Controls.Add(Me._txtResetSQLFile_8)
        Me.GroupBox18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox18.Location = New System.Drawing.Point(360, 216)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox18.Size = New System.Drawing.Size(409, 57)
        Me.GroupBox18.TabIndex = 65
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Reset SQL String File Name"
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox20.Controls.Add(Me.TextBox32)
        Me.GroupBox20.Controls.Add(Me._chkSQLTransErr_8)
        Me.GroupBox20.Controls.Add(Me._chkSQLTransOK_8)
        Me.GroupBox20.Controls.Add(Me._txtTrnsOKSQLStringFFN_8)
        Me.GroupBox20.Controls.Add(Me.Label35)
        Me.GroupBox20.Controls.Add(Me.Label36)
        Me.GroupBox20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox20.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox20.Size = New System.Drawing.Size(377, 113)
        Me.GroupBox20.TabIndex = 51
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Do after each Transaction"
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(8, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(193, 17)
        Me.Label36.TabIndex = 54
        Me.Label36.Text = "Update SQL if Transaction has NO error"
        '
        'GroupBox21
        '
        Me.GroupBox21.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox21.Controls.Add(Me._txtTrnsNoPrefix_8)
        Me.GroupBox21.Controls.Add(Me.Label37)
        Me.GroupBox21.Controls.Add(Me.Label38)
        Me.GroupBox21.Controls.Add(Me._lblLastOrder_8)
        Me.GroupBox21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox21.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox21.Size = New System.Drawing.Size(265, 57)
        Me.GroupBox21.TabIndex = 47
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Transaction IDs"
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(8, 32)
        Me.Label37.Name = "Label37"
        Me.Label37.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label37.Size = New System.Drawing.Size(113, 17)
        Me.Label37.TabIndex = 50
        Me.Label37.Text = "Transaction No Prefix"
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label38.Location = New System.Drawing.Point(8, 16)
        Me.Label38.Name = "Label38"
        Me.Label38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label38.Size = New System.Drawing.Size(113, 17)
        Me.Label38.TabIndex = 49
        Me.Label38.Text = "Last Order Processed="
        '
        '_lblLastOrder_8
        '
        Me._lblLastOrder_8.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_8.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_8.Name = "_lblLastOrder_8"
        Me._lblLastOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_8.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_8.TabIndex = 48
        '
        'GroupBox22
        '
        Me.GroupBox22.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox22.Controls.Add(Me._dtpFromLastTime_8)
        Me.GroupBox22.Controls.Add(Me._dtpFromLast_8)
        Me.GroupBox22.Controls.Add(Me._dtpTo_8)
        Me.GroupBox22.Controls.Add(Me._dtpFrom_8)
        Me.GroupBox22.Controls.Add(Me._chkOrderFlagIgnore_8)
        Me.GroupBox22.Controls.Add(Me._chkLastDateIsGMT_8)
        Me.GroupBox22.Controls.Add(Me._optNotSet_8)
        Me.GroupBox22.Controls.Add(Me._txtToOrderID_8)
        Me.GroupBox22.Controls.Add(Me._txtFromOrderID_8)
        Me.GroupBox22.Controls.Add(Me._optIDRange_8)
        Me.GroupBox22.Controls.Add(Me._txtLastOrderID_8)
        Me.GroupBox22.Controls.Add(Me._optLastID_8)
        Me.GroupBox22.Controls.Add(Me._optLastOrderDate_8)
        Me.GroupBox22.Controls.Add(Me._optNoParms_8)
        Me.GroupBox22.Controls.Add(Me._txtFromOrder_8)
        Me.GroupBox22.Controls.Add(Me._txtToOrder_8)
        Me.GroupBox22.Controls.Add(Me._txtLastOrder_8)
        Me.GroupBox22.Controls.Add(Me._optDateRange_8)
        Me.GroupBox22.Controls.Add(Me._optOrderRange_8)
        Me.GroupBox22.Controls.Add(Me._optLastOrder_8)
        Me.GroupBox22.Controls.Add(Me._chkValidateOrderNoRange_8)
        Me.GroupBox22.Controls.Add(Me._optDownloadItemsOnly_8)
        Me.GroupBox22.Controls.Add(Me.Label40)
        Me.GroupBox22.Controls.Add(Me.Label41)
        Me.GroupBox22.Controls.Add(Me.Label42)
        Me.GroupBox22.Controls.Add(Me.Label43)
        Me.GroupBox22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox22.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox22.Size = New System.Drawing.Size(761, 177)
        Me.GroupBox22.TabIndex = 36
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Order Selection Filters"
        '
        '_dtpFromLastTime_8
        '
        Me._dtpFromLastTime_8.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me._dtpFromLastTime_8.Location = New System.Drawing.Point(498, 139)
        Me._dtpFromLastTime_8.Name = "_dtpFromLastTime_8"
        Me._dtpFromLastTime_8.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLastTime_8.TabIndex = 337
        Me._dtpFromLastTime_8.Tag = "dtpFromLastTime"
        Me._dtpFromLastTime_8.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_dtpFromLast_8
        '
        Me._dtpFromLast_8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFromLast_8.Location = New System.Drawing.Point(498, 113)
        Me._dtpFromLast_8.Name = "_dtpFromLast_8"
        Me._dtpFromLast_8.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLast_8.TabIndex = 336
        Me._dtpFromLast_8.Tag = "dtpFromLast"
        Me._dtpFromLast_8.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_dtpTo_8
        '
        Me._dtpTo_8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpTo_8.Location = New System.Drawing.Point(498, 61)
        Me._dtpTo_8.Name = "_dtpTo_8"
        Me._dtpTo_8.Size = New System.Drawing.Size(112, 20)
        Me._dtpTo_8.TabIndex = 335
        Me._dtpTo_8.Tag = "dtpTo"
        Me._dtpTo_8.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_dtpFrom_8
        '
        Me._dtpFrom_8.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFrom_8.Location = New System.Drawing.Point(498, 35)
        Me._dtpFrom_8.Name = "_dtpFrom_8"
        Me._dtpFrom_8.Size = New System.Drawing.Size(112, 20)
        Me._dtpFrom_8.TabIndex = 334
        Me._dtpFrom_8.Tag = "dtpFrom"
        Me._dtpFrom_8.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_chkOrderFlagIgnore_8
        '
        Me._chkOrderFlagIgnore_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkOrderFlagIgnore_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOrderFlagIgnore_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkOrderFlagIgnore_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOrderFlagIgnore_8.Location = New System.Drawing.Point(619, 18)
        Me._chkOrderFlagIgnore_8.Name = "_chkOrderFlagIgnore_8"
        Me._chkOrderFlagIgnore_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOrderFlagIgnore_8.Size = New System.Drawing.Size(133, 39)
        Me._chkOrderFlagIgnore_8.TabIndex = 333
        Me._chkOrderFlagIgnore_8.Tag = "chkOrderFlagIgnore"
        Me._chkOrderFlagIgnore_8.Text = "Ignore Order Done Flag"
        Me._chkOrderFlagIgnore_8.UseVisualStyleBackColor = False
        '
        '_optNotSet_8
        '
        Me._optNotSet_8.BackColor = System.Drawing.SystemColors.Control
        Me._optNotSet_8.Checked = True
        Me._optNotSet_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNotSet_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNotSet_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNotSet_8.Location = New System.Drawing.Point(162, 100)
        Me._optNotSet_8.Name = "_optNotSet_8"
        Me._optNotSet_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNotSet_8.Size = New System.Drawing.Size(97, 17)
        Me._optNotSet_8.TabIndex = 40
        Me._optNotSet_8.TabStop = True
        Me._optNotSet_8.Tag = "optNotSet"
        Me._optNotSet_8.Text = "Not Set"
        Me._optNotSet_8.UseVisualStyleBackColor = False
        Me._optNotSet_8.Visible = False
        '
        '_optLastOrderDate_8
        '
        Me._optLastOrderDate_8.AutoSize = True
        Me._optLastOrderDate_8.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrderDate_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrderDate_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrderDate_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrderDate_8.Location = New System.Drawing.Point(498, 89)
        Me._optLastOrderDate_8.Name = "_optLastOrderDate_8"
        Me._optLastOrderDate_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrderDate_8.Size = New System.Drawing.Size(157, 18)
        Me._optLastOrderDate_8.TabIndex = 14
        Me._optLastOrderDate_8.TabStop = True
        Me._optLastOrderDate_8.Tag = "optLastOrderDate"
        Me._optLastOrderDate_8.Text = "Since Last Order Date/Time"
        Me._optLastOrderDate_8.UseVisualStyleBackColor = False
        '
        '_optDateRange_8
        '
        Me._optDateRange_8.AutoSize = True
        Me._optDateRange_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDateRange_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDateRange_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDateRange_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDateRange_8.Location = New System.Drawing.Point(498, 19)
        Me._optDateRange_8.Name = "_optDateRange_8"
        Me._optDateRange_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDateRange_8.Size = New System.Drawing.Size(81, 18)
        Me._optDateRange_8.TabIndex = 11
        Me._optDateRange_8.TabStop = True
        Me._optDateRange_8.Tag = "optDateRange"
        Me._optDateRange_8.Text = "Date Range"
        Me._optDateRange_8.UseVisualStyleBackColor = False
        '
        '_optLastOrder_8
        '
        Me._optLastOrder_8.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrder_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrder_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrder_8.Location = New System.Drawing.Point(10, 19)
        Me._optLastOrder_8.Name = "_optLastOrder_8"
        Me._optLastOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrder_8.Size = New System.Drawing.Size(113, 17)
        Me._optLastOrder_8.TabIndex = 1
        Me._optLastOrder_8.TabStop = True
        Me._optLastOrder_8.Tag = "optLastOrder"
        Me._optLastOrder_8.Text = "Since Last Order#"
        Me._optLastOrder_8.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(281, 40)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(33, 18)
        Me.Label40.TabIndex = 46
        Me.Label40.Text = "From"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(282, 64)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(31, 17)
        Me.Label41.TabIndex = 45
        Me.Label41.Text = "To"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(448, 64)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(32, 17)
        Me.Label42.TabIndex = 44
        Me.Label42.Text = "To"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(440, 40)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(40, 20)
        Me.Label43.TabIndex = 43
        Me.Label43.Text = "From"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox23
        '
        Me.GroupBox23.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox23.Controls.Add(Me._txtLimitRecords_8)
        Me.GroupBox23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox23.Location = New System.Drawing.Point(272, 216)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox23.Size = New System.Drawing.Size(89, 57)
        Me.GroupBox23.TabIndex = 35
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Records Limits"
        '
        '_txtLimitRecords_8
        '
        Me._txtLimitRecords_8.AcceptsReturn = True
        Me._txtLimitRecords_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtLimitRecords_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLimitRecords_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLimitRecords_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLimitRecords_8.Location = New System.Drawing.Point(49, 13)
        Me._txtLimitRecords_8.MaxLength = 0
        Me._txtLimitRecords_8.Name = "_txtLimitRecords_8"
        Me._txtLimitRecords_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLimitRecords_8.Size = New System.Drawing.Size(33, 20)
        Me._txtLimitRecords_8.TabIndex = 17
        Me._txtLimitRecords_8.Tag = "txtLimitRecords"
        Me._txtLimitRecords_8.Text = "100"
        '
        '_ssTabWebs_TabPage9
        '
        Me._ssTabWebs_TabPage9.BackColor = System.Drawing.SystemColors.Control
        Me._ssTabWebs_TabPage9.Controls.Add(Me.GroupBox24)
        Me._ssTabWebs_TabPage9.Location = New System.Drawing.Point(4, 22)
        Me._ssTabWebs_TabPage9.Name = "_ssTabWebs_TabPage9"
        Me._ssTabWebs_TabPage9.Size = New System.Drawing.Size(801, 447)
        Me._ssTabWebs_TabPage9.TabIndex = 9
        Me._ssTabWebs_TabPage9.Text = "Interface 10"
        '
        'GroupBox24
        '
        Me.GroupBox24.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox24.Controls.Add(Me._chkStoreInActive_9)
        Me.GroupBox24.Controls.Add(Me.GroupBox26)
        Me.GroupBox24.Controls.Add(Me.GroupBox27)
        Me.GroupBox24.Controls.Add(Me.GroupBox28)
        Me.GroupBox24.Controls.Add(Me.GroupBox29)
        Me.GroupBox24.Controls.Add(Me.GroupBox30)
        Me.GroupBox24.Controls.Add(Me.GroupBox31)
        Me.GroupBox24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox24.Location = New System.Drawing.Point(3, 5)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox24.Size = New System.Drawing.Size(795, 439)
        Me.GroupBox24.TabIndex = 35
        Me.GroupBox24.TabStop = False
        '
        '_chkStoreInActive_9
        '
        Me._chkStoreInActive_9.AutoSize = True
        Me._chkStoreInActive_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_9.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_9.Name = "_chkStoreInActive_9"
        Me._chkStoreInActive_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_9.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_9.TabIndex = 67
        Me._chkStoreInActive_9.Tag = "chkStoreInActive"
        Me._chkStoreInActive_9.Text = "Inactive for Automatic Download"
        Me._chkStoreInActive_9.UseVisualStyleBackColor = False
        '
        'GroupBox26
        '
        Me.GroupBox26.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox26.Controls.Add(Me._txtResetSQLFile_9)
        Me.GroupBox26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox26.Location = New System.Drawing.Point(360, 216)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox26.Size = New System.Drawing.Size(409, 57)
        Me.GroupBox26.TabIndex = 65
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Reset SQL String File Name"
        '
        'GroupBox28
        '
        Me.GroupBox28.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox28.Controls.Add(Me._txtTrnsErrQLStringFFN_9)
        Me.GroupBox28.Controls.Add(Me._chkSQLTransErr_9)
        Me.GroupBox28.Controls.Add(Me._chkSQLTransOK_9)
        Me.GroupBox28.Controls.Add(Me._txtTrnsOKSQLStringFFN_9)
        Me.GroupBox28.Controls.Add(Me.Label48)
        Me.GroupBox28.Controls.Add(Me.Label49)
        Me.GroupBox28.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox28.Location = New System.Drawing.Point(8, 272)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox28.Size = New System.Drawing.Size(377, 113)
        Me.GroupBox28.TabIndex = 51
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Do after each Transaction"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(8, 16)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(193, 17)
        Me.Label49.TabIndex = 54
        Me.Label49.Text = "Update SQL if Transaction has NO error"
        '
        'GroupBox29
        '
        Me.GroupBox29.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox29.Controls.Add(Me._txtTrnsNoPrefix_9)
        Me.GroupBox29.Controls.Add(Me.Label50)
        Me.GroupBox29.Controls.Add(Me.Label51)
        Me.GroupBox29.Controls.Add(Me._lblLastOrder_9)
        Me.GroupBox29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox29.Location = New System.Drawing.Point(8, 216)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox29.Size = New System.Drawing.Size(265, 57)
        Me.GroupBox29.TabIndex = 47
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Transaction IDs"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(8, 32)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(113, 17)
        Me.Label50.TabIndex = 50
        Me.Label50.Text = "Transaction No Prefix"
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label51.Location = New System.Drawing.Point(8, 16)
        Me.Label51.Name = "Label51"
        Me.Label51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label51.Size = New System.Drawing.Size(113, 17)
        Me.Label51.TabIndex = 49
        Me.Label51.Text = "Last Order Processed="
        '
        '_lblLastOrder_9
        '
        Me._lblLastOrder_9.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_9.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_9.Name = "_lblLastOrder_9"
        Me._lblLastOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_9.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_9.TabIndex = 48
        '
        'GroupBox30
        '
        Me.GroupBox30.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox30.Controls.Add(Me._dtpFromLastTime_9)
        Me.GroupBox30.Controls.Add(Me.DateTimePicker14)
        Me.GroupBox30.Controls.Add(Me._dtpTo_9)
        Me.GroupBox30.Controls.Add(Me._dtpFrom_9)
        Me.GroupBox30.Controls.Add(Me._chkOrderFlagIgnore_9)
        Me.GroupBox30.Controls.Add(Me._chkLastDateIsGMT_9)
        Me.GroupBox30.Controls.Add(Me._optNotSet_9)
        Me.GroupBox30.Controls.Add(Me._txtToOrderID_9)
        Me.GroupBox30.Controls.Add(Me._txtFromOrderID_9)
        Me.GroupBox30.Controls.Add(Me._optIDRange_9)
        Me.GroupBox30.Controls.Add(Me._txtLastOrderID_9)
        Me.GroupBox30.Controls.Add(Me._optLastID_9)
        Me.GroupBox30.Controls.Add(Me._optLastOrderDate_9)
        Me.GroupBox30.Controls.Add(Me._optNoParms_9)
        Me.GroupBox30.Controls.Add(Me._txtFromOrder_9)
        Me.GroupBox30.Controls.Add(Me._txtToOrder_9)
        Me.GroupBox30.Controls.Add(Me._txtLastOrder_9)
        Me.GroupBox30.Controls.Add(Me._optDateRange_9)
        Me.GroupBox30.Controls.Add(Me._optOrderRange_9)
        Me.GroupBox30.Controls.Add(Me._optLastOrder_9)
        Me.GroupBox30.Controls.Add(Me._chkValidateOrderNoRange_9)
        Me.GroupBox30.Controls.Add(Me._optDownloadItemsOnly_9)
        Me.GroupBox30.Controls.Add(Me.Label53)
        Me.GroupBox30.Controls.Add(Me.Label54)
        Me.GroupBox30.Controls.Add(Me.Label55)
        Me.GroupBox30.Controls.Add(Me.Label56)
        Me.GroupBox30.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox30.Location = New System.Drawing.Point(6, 40)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox30.Size = New System.Drawing.Size(761, 177)
        Me.GroupBox30.TabIndex = 36
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Order Selection Filters"
        '
        '_dtpFromLastTime_9
        '
        Me._dtpFromLastTime_9.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me._dtpFromLastTime_9.Location = New System.Drawing.Point(498, 139)
        Me._dtpFromLastTime_9.Name = "_dtpFromLastTime_9"
        Me._dtpFromLastTime_9.Size = New System.Drawing.Size(112, 20)
        Me._dtpFromLastTime_9.TabIndex = 337
        Me._dtpFromLastTime_9.Tag = "dtpFromLastTime"
        Me._dtpFromLastTime_9.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        'DateTimePicker14
        '
        Me.DateTimePicker14.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker14.Location = New System.Drawing.Point(498, 113)
        Me.DateTimePicker14.Name = "DateTimePicker14"
        Me.DateTimePicker14.Size = New System.Drawing.Size(112, 20)
        Me.DateTimePicker14.TabIndex = 336
        Me.DateTimePicker14.Tag = "_dtpFromLast_0"
        Me.DateTimePicker14.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_dtpTo_9
        '
        Me._dtpTo_9.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpTo_9.Location = New System.Drawing.Point(498, 61)
        Me._dtpTo_9.Name = "_dtpTo_9"
        Me._dtpTo_9.Size = New System.Drawing.Size(112, 20)
        Me._dtpTo_9.TabIndex = 335
        Me._dtpTo_9.Tag = "dtpTo"
        Me._dtpTo_9.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_dtpFrom_9
        '
        Me._dtpFrom_9.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me._dtpFrom_9.Location = New System.Drawing.Point(498, 35)
        Me._dtpFrom_9.Name = "_dtpFrom_9"
        Me._dtpFrom_9.Size = New System.Drawing.Size(112, 20)
        Me._dtpFrom_9.TabIndex = 334
        Me._dtpFrom_9.Tag = "dtpFrom"
        Me._dtpFrom_9.Value = New Date(1900, 1, 1, 0, 0, 0, 0)
        '
        '_chkOrderFlagIgnore_9
        '
        Me._chkOrderFlagIgnore_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkOrderFlagIgnore_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkOrderFlagIgnore_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkOrderFlagIgnore_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkOrderFlagIgnore_9.Location = New System.Drawing.Point(619, 18)
        Me._chkOrderFlagIgnore_9.Name = "_chkOrderFlagIgnore_9"
        Me._chkOrderFlagIgnore_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkOrderFlagIgnore_9.Size = New System.Drawing.Size(133, 39)
        Me._chkOrderFlagIgnore_9.TabIndex = 333
        Me._chkOrderFlagIgnore_9.Tag = "chkOrderFlagIgnore"
        Me._chkOrderFlagIgnore_9.Text = "Ignore Order Done Flag"
        Me._chkOrderFlagIgnore_9.UseVisualStyleBackColor = False
        '
        '_optNotSet_9
        '
        Me._optNotSet_9.BackColor = System.Drawing.SystemColors.Control
        Me._optNotSet_9.Checked = True
        Me._optNotSet_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNotSet_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNotSet_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNotSet_9.Location = New System.Drawing.Point(162, 100)
        Me._optNotSet_9.Name = "_optNotSet_9"
        Me._optNotSet_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNotSet_9.Size = New System.Drawing.Size(97, 17)
        Me._optNotSet_9.TabIndex = 40
        Me._optNotSet_9.TabStop = True
        Me._optNotSet_9.Tag = "optNotSet"
        Me._optNotSet_9.Text = "Not Set"
        Me._optNotSet_9.UseVisualStyleBackColor = False
        Me._optNotSet_9.Visible = False
        '
        '_optLastOrderDate_9
        '
        Me._optLastOrderDate_9.AutoSize = True
        Me._optLastOrderDate_9.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrderDate_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrderDate_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrderDate_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrderDate_9.Location = New System.Drawing.Point(498, 89)
        Me._optLastOrderDate_9.Name = "_optLastOrderDate_9"
        Me._optLastOrderDate_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrderDate_9.Size = New System.Drawing.Size(157, 18)
        Me._optLastOrderDate_9.TabIndex = 14
        Me._optLastOrderDate_9.TabStop = True
        Me._optLastOrderDate_9.Tag = "optLastOrderDate"
        Me._optLastOrderDate_9.Text = "Since Last Order Date/Time"
        Me._optLastOrderDate_9.UseVisualStyleBackColor = False
        '
        '_optDateRange_9
        '
        Me._optDateRange_9.AutoSize = True
        Me._optDateRange_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDateRange_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDateRange_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDateRange_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDateRange_9.Location = New System.Drawing.Point(498, 19)
        Me._optDateRange_9.Name = "_optDateRange_9"
        Me._optDateRange_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDateRange_9.Size = New System.Drawing.Size(81, 18)
        Me._optDateRange_9.TabIndex = 11
        Me._optDateRange_9.TabStop = True
        Me._optDateRange_9.Tag = "optDateRange"
        Me._optDateRange_9.Text = "Date Range"
        Me._optDateRange_9.UseVisualStyleBackColor = False
        '
        '_optLastOrder_9
        '
        Me._optLastOrder_9.BackColor = System.Drawing.SystemColors.Control
        Me._optLastOrder_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastOrder_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastOrder_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastOrder_9.Location = New System.Drawing.Point(10, 19)
        Me._optLastOrder_9.Name = "_optLastOrder_9"
        Me._optLastOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastOrder_9.Size = New System.Drawing.Size(113, 17)
        Me._optLastOrder_9.TabIndex = 1
        Me._optLastOrder_9.TabStop = True
        Me._optLastOrder_9.Tag = "optLastOrder"
        Me._optLastOrder_9.Text = "Since Last Order#"
        Me._optLastOrder_9.UseVisualStyleBackColor = False
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(281, 40)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(33, 18)
        Me.Label53.TabIndex = 46
        Me.Label53.Text = "From"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.SystemColors.Control
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(282, 64)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(31, 17)
        Me.Label54.TabIndex = 45
        Me.Label54.Text = "To"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label55
        '
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(448, 64)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(32, 17)
        Me.Label55.TabIndex = 44
        Me.Label55.Text = "To"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(440, 40)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(40, 20)
        Me.Label56.TabIndex = 43
        Me.Label56.Text = "From"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox31
        '
        Me.GroupBox31.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox31.Controls.Add(Me._txtLimitRecords_9)
        Me.GroupBox31.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox31.Location = New System.Drawing.Point(272, 216)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox31.Size = New System.Drawing.Size(89, 57)
        Me.GroupBox31.TabIndex = 35
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Records Limits"
        '
        '_txtLimitRecords_9
        '
        Me._txtLimitRecords_9.AcceptsReturn = True
        Me._txtLimitRecords_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtLimitRecords_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLimitRecords_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLimitRecords_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLimitRecords_9.Location = New System.Drawing.Point(49, 13)
        Me._txtLimitRecords_9.MaxLength = 0
        Me._txtLimitRecords_9.Name = "_txtLimitRecords_9"
        Me._txtLimitRecords_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLimitRecords_9.Size = New System.Drawing.Size(33, 20)
        Me._txtLimitRecords_9.TabIndex = 17
        Me._txtLimitRecords_9.Tag = "txtLimitRecords"
        Me._txtLimitRecords_9.Text = "100"
        '
        'TabPage4
        '
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(801, 447)
        Me.TabPage4.TabIndex = 10
        Me.TabPage4.Text = "TabPage4"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'TabPage5
        '
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(801, 447)
        Me.TabPage5.TabIndex = 11
        Me.TabPage5.Text = "TabPage5"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Size = New System.Drawing.Size(801, 447)
        Me.TabPage6.TabIndex = 12
        Me.TabPage6.Text = "TabPage6"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        'TabPage7
        '
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Size = New System.Drawing.Size(801, 447)
        Me.TabPage7.TabIndex = 13
        Me.TabPage7.Text = "TabPage7"
        Me.TabPage7.UseVisualStyleBackColor = True
        '
        'TabPage8
        '
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(801, 447)
        Me.TabPage8.TabIndex = 14
        Me.TabPage8.Text = "TabPage8"
        Me.TabPage8.UseVisualStyleBackColor = True
        '
        'TabPage9
        '
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Size = New System.Drawing.Size(801, 447)
        Me.TabPage9.TabIndex = 15
        Me.TabPage9.Text = "TabPage9"
        Me.TabPage9.UseVisualStyleBackColor = True
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.Color.Transparent
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Size = New System.Drawing.Size(801, 447)
        Me.TabPage10.TabIndex = 16
        Me.TabPage10.Text = "TabPage10"
        Me.TabPage10.UseVisualStyleBackColor = True
        '
        'TabPage11
        '
        Me.TabPage11.BackColor = System.Drawing.Color.Transparent
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Size = New System.Drawing.Size(801, 447)
        Me.TabPage11.TabIndex = 17
        Me.TabPage11.Text = "TabPage11"
        Me.TabPage11.UseVisualStyleBackColor = True
        '
        'TabPage12
        '
        Me.TabPage12.BackColor = System.Drawing.Color.Transparent
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Size = New System.Drawing.Size(801, 447)
        Me.TabPage12.TabIndex = 18
        Me.TabPage12.Text = "TabPage12"
        Me.TabPage12.UseVisualStyleBackColor = True
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.Color.Transparent
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Size = New System.Drawing.Size(801, 447)
        Me.TabPage13.TabIndex = 19
        Me.TabPage13.Text = "TabPage13"
        Me.TabPage13.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.Color.Transparent
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(801, 447)
        Me.TabPage14.TabIndex = 20
        Me.TabPage14.Text = "TabPage14"
        Me.TabPage14.UseVisualStyleBackColor = True
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.Color.Transparent
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Size = New System.Drawing.Size(801, 447)
        Me.TabPage15.TabIndex = 21
        Me.TabPage15.Text = "TabPage15"
        Me.TabPage15.UseVisualStyleBackColor = True
        '
        'TabPage16
        '
        Me.TabPage16.BackColor = System.Drawing.Color.Transparent
        Me.TabPage16.Location = New System.Drawing.Point(4, 22)
        Me.TabPage16.Name = "TabPage16"
        Me.TabPage16.Size = New System.Drawing.Size(801, 447)
        Me.TabPage16.TabIndex = 22
        Me.TabPage16.Text = "TabPage16"
        Me.TabPage16.UseVisualStyleBackColor = True
        '
        'TabPage17
        '
        Me.TabPage17.BackColor = System.Drawing.Color.Transparent
        Me.TabPage17.Location = New System.Drawing.Point(4, 22)
        Me.TabPage17.Name = "TabPage17"
        Me.TabPage17.Size = New System.Drawing.Size(801, 447)
        Me.TabPage17.TabIndex = 23
        Me.TabPage17.Text = "TabPage17"
        Me.TabPage17.UseVisualStyleBackColor = True
        '
        'TabPage18
        '
        Me.TabPage18.BackColor = System.Drawing.Color.Transparent
        Me.TabPage18.Location = New System.Drawing.Point(4, 22)
        Me.TabPage18.Name = "TabPage18"
        Me.TabPage18.Size = New System.Drawing.Size(801, 447)
        Me.TabPage18.TabIndex = 24
        Me.TabPage18.Text = "TabPage18"
        Me.TabPage18.UseVisualStyleBackColor = True
        '
        'TabPage19
        '
        Me.TabPage19.BackColor = System.Drawing.Color.Transparent
        Me.TabPage19.Controls.Add(Me.GroupBox1)
        Me.TabPage19.Location = New System.Drawing.Point(4, 22)
        Me.TabPage19.Name = "TabPage19"
        Me.TabPage19.Size = New System.Drawing.Size(801, 447)
        Me.TabPage19.TabIndex = 25
        Me.TabPage19.Text = "TabPage19"
        Me.TabPage19.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.fraPVDownloadFilters)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(792, 422)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'fraPVDownloadFilters
        '
        Me.fraPVDownloadFilters.BackColor = System.Drawing.SystemColors.Control
        Me.fraPVDownloadFilters.Controls.Add(Me.optFirstOrder)
        Me.fraPVDownloadFilters.Controls.Add(Me.optLatestOrderProcessed)
        Me.fraPVDownloadFilters.Controls.Add(Me.optOrderDate)
        Me.fraPVDownloadFilters.Controls.Add(Me.optOrderMonth)
        Me.fraPVDownloadFilters.Controls.Add(Me.dtpOrderDate)
        Me.fraPVDownloadFilters.Controls.Add(Me.lblOrderMonth)
        Me.fraPVDownloadFilters.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPVDownloadFilters.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPVDownloadFilters.Location = New System.Drawing.Point(492, 29)
        Me.fraPVDownloadFilters.Name = "fraPVDownloadFilters"
        Me.fraPVDownloadFilters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPVDownloadFilters.Size = New System.Drawing.Size(241, 145)
        Me.fraPVDownloadFilters.TabIndex = 68
        Me.fraPVDownloadFilters.TabStop = False
        Me.fraPVDownloadFilters.Text = "Download Filters"
        '
        'optFirstOrder
        '
        Me.optFirstOrder.BackColor = System.Drawing.SystemColors.Control
        Me.optFirstOrder.Cursor = System.Windows.Forms.Cursors.Default
        Me.optFirstOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optFirstOrder.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optFirstOrder.Location = New System.Drawing.Point(16, 16)
        Me.optFirstOrder.Name = "optFirstOrder"
        Me.optFirstOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optFirstOrder.Size = New System.Drawing.Size(81, 17)
    End Sub
End Class
