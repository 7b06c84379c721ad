Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart6()
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(185, 17)
        Me.Label35.TabIndex = 55
        Me.Label35.Text = "Error SQL File Name on Transaction \ (For Testing Only)"
        Me.ToolTip1.SetToolTip(Me.Label35, "(For Testing Only)")
        Me._txtTrnsNoPrefix_8.AcceptsReturn = True
        Me._txtTrnsNoPrefix_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsNoPrefix_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsNoPrefix_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsNoPrefix_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsNoPrefix_8.Location = New System.Drawing.Point(128, 32)
        Me._txtTrnsNoPrefix_8.MaxLength = 0
        Me._txtTrnsNoPrefix_8.Name = "_txtTrnsNoPrefix_8"
        Me._txtTrnsNoPrefix_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsNoPrefix_8.Size = New System.Drawing.Size(73, 20)
        Me._txtTrnsNoPrefix_8.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_8, "This will be appended to the beginning of the QB transaction #.")
        Me._chkLastDateIsGMT_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkLastDateIsGMT_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkLastDateIsGMT_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkLastDateIsGMT_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkLastDateIsGMT_8.Location = New System.Drawing.Point(619, 118)
        Me._chkLastDateIsGMT_8.Name = "_chkLastDateIsGMT_8"
        Me._chkLastDateIsGMT_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkLastDateIsGMT_8.Size = New System.Drawing.Size(105, 17)
        Me._chkLastDateIsGMT_8.TabIndex = 331
        Me._chkLastDateIsGMT_8.Tag = "chkLastDateIsGMT"
        Me._chkLastDateIsGMT_8.Text = "Is GMT"
        Me.ToolTip1.SetToolTip(Me._chkLastDateIsGMT_8, "Date Time Is GMT")
        Me._chkLastDateIsGMT_8.UseVisualStyleBackColor = False
        Me._txtToOrderID_8.AcceptsReturn = True
        Me._txtToOrderID_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtToOrderID_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtToOrderID_8.Enabled = False
        Me._txtToOrderID_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtToOrderID_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtToOrderID_8.Location = New System.Drawing.Point(162, 61)
        Me._txtToOrderID_8.MaxLength = 0
        Me._txtToOrderID_8.Name = "_txtToOrderID_8"
        Me._txtToOrderID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtToOrderID_8.Size = New System.Drawing.Size(113, 20)
        Me._txtToOrderID_8.TabIndex = 7
        Me._txtToOrderID_8.Tag = "txtToOrderID"
        Me.ToolTip1.SetToolTip(Me._txtToOrderID_8, "To Order ID (NOT order number)")
        Me._txtFromOrderID_8.AcceptsReturn = True
        Me._txtFromOrderID_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtFromOrderID_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFromOrderID_8.Enabled = False
        Me._txtFromOrderID_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFromOrderID_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFromOrderID_8.Location = New System.Drawing.Point(162, 38)
        Me._txtFromOrderID_8.MaxLength = 0
        Me._txtFromOrderID_8.Name = "_txtFromOrderID_8"
        Me._txtFromOrderID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFromOrderID_8.Size = New System.Drawing.Size(113, 20)
        Me._txtFromOrderID_8.TabIndex = 6
        Me._txtFromOrderID_8.Tag = "txtFromOrderID"
        Me.ToolTip1.SetToolTip(Me._txtFromOrderID_8, "From Order ID (NOT order number)")
        Me._optIDRange_8.BackColor = System.Drawing.SystemColors.Control
        Me._optIDRange_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optIDRange_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optIDRange_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optIDRange_8.Location = New System.Drawing.Point(162, 19)
        Me._optIDRange_8.Name = "_optIDRange_8"
        Me._optIDRange_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optIDRange_8.Size = New System.Drawing.Size(121, 18)
        Me._optIDRange_8.TabIndex = 5
        Me._optIDRange_8.TabStop = True
        Me._optIDRange_8.Tag = "optIDRange"
        Me._optIDRange_8.Text = "ID # Range"
        Me.ToolTip1.SetToolTip(Me._optIDRange_8, "This is the internal number used not the Order number")
        Me._optIDRange_8.UseVisualStyleBackColor = False
        Me._txtLastOrderID_8.AcceptsReturn = True
        Me._txtLastOrderID_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtLastOrderID_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLastOrderID_8.Enabled = False
        Me._txtLastOrderID_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLastOrderID_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLastOrderID_8.Location = New System.Drawing.Point(8, 88)
        Me._txtLastOrderID_8.MaxLength = 0
        Me._txtLastOrderID_8.Name = "_txtLastOrderID_8"
        Me._txtLastOrderID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLastOrderID_8.Size = New System.Drawing.Size(113, 20)
        Me._txtLastOrderID_8.TabIndex = 4
        Me._txtLastOrderID_8.Tag = "txtLastOrderID"
        Me.ToolTip1.SetToolTip(Me._txtLastOrderID_8, "Get order from id number (not order #). It will be updated automatically.")
        Me._optLastID_8.BackColor = System.Drawing.SystemColors.Control
        Me._optLastID_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastID_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastID_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastID_8.Location = New System.Drawing.Point(6, 66)
        Me._optLastID_8.Name = "_optLastID_8"
        Me._optLastID_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastID_8.Size = New System.Drawing.Size(113, 18)
        Me._optLastID_8.TabIndex = 3
        Me._optLastID_8.TabStop = True
        Me._optLastID_8.Tag = "optLastID"
        Me._optLastID_8.Text = "Since Last ID "
        Me.ToolTip1.SetToolTip(Me._optLastID_8, "This is the internal number used not the Order number")
        Me._optLastID_8.UseVisualStyleBackColor = False
        Me._optNoParms_8.BackColor = System.Drawing.SystemColors.Control
        Me._optNoParms_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNoParms_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNoParms_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNoParms_8.Location = New System.Drawing.Point(8, 144)
        Me._optNoParms_8.Name = "_optNoParms_8"
        Me._optNoParms_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNoParms_8.Size = New System.Drawing.Size(168, 17)
        Me._optNoParms_8.TabIndex = 15
        Me._optNoParms_8.TabStop = True
        Me._optNoParms_8.Tag = "optNoParms"
        Me._optNoParms_8.Text = "No Parms (Selection Filters)"
        Me.ToolTip1.SetToolTip(Me._optNoParms_8, "No selection filters are used. This is the normal setting when Order Flagging is " &
                "used.")
        Me._optNoParms_8.UseVisualStyleBackColor = False
        Me._txtFromOrder_8.AcceptsReturn = True
        Me._txtFromOrder_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtFromOrder_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFromOrder_8.Enabled = False
        Me._txtFromOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFromOrder_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFromOrder_8.Location = New System.Drawing.Point(320, 40)
        Me._txtFromOrder_8.MaxLength = 0
        Me._txtFromOrder_8.Name = "_txtFromOrder_8"
        Me._txtFromOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFromOrder_8.Size = New System.Drawing.Size(113, 20)
        Me._txtFromOrder_8.TabIndex = 9
        Me._txtFromOrder_8.Tag = "txtFromOrder"
        Me.ToolTip1.SetToolTip(Me._txtFromOrder_8, "From Order No.")
        Me._txtToOrder_8.AcceptsReturn = True
        Me._txtToOrder_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtToOrder_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtToOrder_8.Enabled = False
        Me._txtToOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtToOrder_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtToOrder_8.Location = New System.Drawing.Point(320, 64)
        Me._txtToOrder_8.MaxLength = 0
        Me._txtToOrder_8.Name = "_txtToOrder_8"
        Me._txtToOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtToOrder_8.Size = New System.Drawing.Size(113, 20)
        Me._txtToOrder_8.TabIndex = 39
        Me._txtToOrder_8.Tag = "txtToOrder"
        Me.ToolTip1.SetToolTip(Me._txtToOrder_8, "To Order No.")
        Me._txtLastOrder_8.AcceptsReturn = True
        Me._txtLastOrder_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtLastOrder_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLastOrder_8.Enabled = False
        Me._txtLastOrder_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLastOrder_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLastOrder_8.Location = New System.Drawing.Point(8, 40)
        Me._txtLastOrder_8.MaxLength = 0
        Me._txtLastOrder_8.Name = "_txtLastOrder_8"
        Me._txtLastOrder_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLastOrder_8.Size = New System.Drawing.Size(113, 20)
        Me._txtLastOrder_8.TabIndex = 2
        Me._txtLastOrder_8.Tag = "txtLastOrder"
        Me.ToolTip1.SetToolTip(Me._txtLastOrder_8, "Get order from this number. It will be updated automatically.")
        Me._optOrderRange_8.BackColor = System.Drawing.SystemColors.Control
        Me._optOrderRange_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOrderRange_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOrderRange_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOrderRange_8.Location = New System.Drawing.Point(320, 19)
        Me._optOrderRange_8.Name = "_optOrderRange_8"
        Me._optOrderRange_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOrderRange_8.Size = New System.Drawing.Size(113, 17)
        Me._optOrderRange_8.TabIndex = 8
        Me._optOrderRange_8.TabStop = True
        Me._optOrderRange_8.Tag = "optOrderRange"
        Me._optOrderRange_8.Text = "Order No. Range"
        Me.ToolTip1.SetToolTip(Me._optOrderRange_8, "Range of order numbers.")
        Me._optOrderRange_8.UseVisualStyleBackColor = False
        Me._chkValidateOrderNoRange_8.BackColor = System.Drawing.SystemColors.Control
        Me._chkValidateOrderNoRange_8.Checked = True
        Me._chkValidateOrderNoRange_8.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkValidateOrderNoRange_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkValidateOrderNoRange_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkValidateOrderNoRange_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkValidateOrderNoRange_8.Location = New System.Drawing.Point(256, 144)
        Me._chkValidateOrderNoRange_8.Name = "_chkValidateOrderNoRange_8"
        Me._chkValidateOrderNoRange_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkValidateOrderNoRange_8.Size = New System.Drawing.Size(177, 17)
        Me._chkValidateOrderNoRange_8.TabIndex = 38
        Me._chkValidateOrderNoRange_8.Tag = "chkValidateOrderNoRange"
        Me._chkValidateOrderNoRange_8.Text = "Validate Order No/ID Range"
        Me.ToolTip1.SetToolTip(Me._chkValidateOrderNoRange_8, "Validate that to > from order no")
        Me._chkValidateOrderNoRange_8.UseVisualStyleBackColor = False
        Me._optDownloadItemsOnly_8.BackColor = System.Drawing.SystemColors.Control
        Me._optDownloadItemsOnly_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDownloadItemsOnly_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDownloadItemsOnly_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDownloadItemsOnly_8.Location = New System.Drawing.Point(8, 120)
        Me._optDownloadItemsOnly_8.Name = "_optDownloadItemsOnly_8"
        Me._optDownloadItemsOnly_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDownloadItemsOnly_8.Size = New System.Drawing.Size(129, 17)
        Me._optDownloadItemsOnly_8.TabIndex = 37
        Me._optDownloadItemsOnly_8.TabStop = True
        Me._optDownloadItemsOnly_8.Tag = "optDownloadItemsOnly"
        Me._optDownloadItemsOnly_8.Text = "Download Items Only"
        Me.ToolTip1.SetToolTip(Me._optDownloadItemsOnly_8, "(Silver Edition or Better)")
        Me._optDownloadItemsOnly_8.UseVisualStyleBackColor = False
        Me._txtResetSQLFile_9.AcceptsReturn = True
        Me._txtResetSQLFile_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtResetSQLFile_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtResetSQLFile_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtResetSQLFile_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtResetSQLFile_9.Location = New System.Drawing.Point(8, 16)
        Me._txtResetSQLFile_9.MaxLength = 0
        Me._txtResetSQLFile_9.Name = "_txtResetSQLFile_9"
        Me._txtResetSQLFile_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtResetSQLFile_9.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me._txtResetSQLFile_9.Size = New System.Drawing.Size(393, 20)
        Me._txtResetSQLFile_9.TabIndex = 18
        Me._txtResetSQLFile_9.Tag = "txtResetSQLFile"
        Me.ToolTip1.SetToolTip(Me._txtResetSQLFile_9, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better)" &
                "")
        Me._txtResetSQLFile_9.WordWrap = False
        Me.GroupBox27.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox27.Controls.Add(Me._txtFileERRSQLStringFFN_9)
        Me.GroupBox27.Controls.Add(Me._chkSQLFileErr_9)
        Me.GroupBox27.Controls.Add(Me._chkSQLFileOK_9)
        Me.GroupBox27.Controls.Add(Me._txtFileOKSQLStringFFN_9)
        Me.GroupBox27.Controls.Add(Me.Label46)
        Me.GroupBox27.Controls.Add(Me.Label47)
        Me.GroupBox27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox27.Location = New System.Drawing.Point(384, 272)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox27.Size = New System.Drawing.Size(385, 113)
        Me.GroupBox27.TabIndex = 56
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Tag = "\  (For Testing Only)"
        Me.GroupBox27.Text = "Do when all transactions are completed"
        Me.ToolTip1.SetToolTip(Me.GroupBox27, "(For Testing Only)")
        Me._txtFileERRSQLStringFFN_9.AcceptsReturn = True
        Me._txtFileERRSQLStringFFN_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtFileERRSQLStringFFN_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFileERRSQLStringFFN_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFileERRSQLStringFFN_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFileERRSQLStringFFN_9.Location = New System.Drawing.Point(8, 80)
        Me._txtFileERRSQLStringFFN_9.MaxLength = 0
        Me._txtFileERRSQLStringFFN_9.Name = "_txtFileERRSQLStringFFN_9"
        Me._txtFileERRSQLStringFFN_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFileERRSQLStringFFN_9.Size = New System.Drawing.Size(361, 20)
        Me._txtFileERRSQLStringFFN_9.TabIndex = 58
        Me._txtFileERRSQLStringFFN_9.Tag = "txtFileERRSQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_9, "(Gold Edition Or Better)")
        Me._chkSQLFileErr_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLFileErr_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLFileErr_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLFileErr_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLFileErr_9.Location = New System.Drawing.Point(184, 64)
        Me._chkSQLFileErr_9.Name = "_chkSQLFileErr_9"
        Me._chkSQLFileErr_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLFileErr_9.Size = New System.Drawing.Size(161, 17)
        Me._chkSQLFileErr_9.TabIndex = 57
        Me._chkSQLFileErr_9.Tag = "chkSQLFileErr"
        Me._chkSQLFileErr_9.Text = "SQL Update if ANY errors"
        Me.ToolTip1.SetToolTip(Me._chkSQLFileErr_9, "Execute if ANY errors (Gold Edition or Better)")
        Me._chkSQLFileErr_9.UseVisualStyleBackColor = False
        Me._chkSQLFileOK_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLFileOK_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLFileOK_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLFileOK_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLFileOK_9.Location = New System.Drawing.Point(184, 16)
        Me._chkSQLFileOK_9.Name = "_chkSQLFileOK_9"
        Me._chkSQLFileOK_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLFileOK_9.Size = New System.Drawing.Size(137, 17)
        Me._chkSQLFileOK_9.TabIndex = 20
        Me._chkSQLFileOK_9.Tag = "chkSQLFileOK"
        Me._chkSQLFileOK_9.Text = "SQL Update if NO errors"
        Me.ToolTip1.SetToolTip(Me._chkSQLFileOK_9, "Execute if no errors (Gold Edition or Better)")
        Me._chkSQLFileOK_9.UseVisualStyleBackColor = False
        Me._txtFileOKSQLStringFFN_9.AcceptsReturn = True
        Me._txtFileOKSQLStringFFN_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtFileOKSQLStringFFN_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFileOKSQLStringFFN_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFileOKSQLStringFFN_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFileOKSQLStringFFN_9.Location = New System.Drawing.Point(8, 32)
        Me._txtFileOKSQLStringFFN_9.MaxLength = 0
        Me._txtFileOKSQLStringFFN_9.Name = "_txtFileOKSQLStringFFN_9"
        Me._txtFileOKSQLStringFFN_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFileOKSQLStringFFN_9.Size = New System.Drawing.Size(361, 20)
        Me._txtFileOKSQLStringFFN_9.TabIndex = 21
        Me._txtFileOKSQLStringFFN_9.Tag = "txtFileOKSQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_9, "(Gold Edition Or Better)")
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label46.Location = New System.Drawing.Point(8, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label46.Size = New System.Drawing.Size(265, 17)
        Me.Label46.TabIndex = 62
        Me.Label46.Text = "SQL File Name if there ARE errors"
        Me.ToolTip1.SetToolTip(Me.Label46, "(For Testing Only)")
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label47.Location = New System.Drawing.Point(8, 16)
        Me.Label47.Name = "Label47"
        Me.Label47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label47.Size = New System.Drawing.Size(169, 17)
        Me.Label47.TabIndex = 59
        Me.Label47.Text = "SQL File Name if NO errors"
        Me._txtTrnsErrQLStringFFN_9.AcceptsReturn = True
        Me._txtTrnsErrQLStringFFN_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsErrQLStringFFN_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsErrQLStringFFN_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsErrQLStringFFN_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsErrQLStringFFN_9.Location = New System.Drawing.Point(8, 80)
        Me._txtTrnsErrQLStringFFN_9.MaxLength = 0
        Me._txtTrnsErrQLStringFFN_9.Name = "_txtTrnsErrQLStringFFN_9"
        Me._txtTrnsErrQLStringFFN_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsErrQLStringFFN_9.Size = New System.Drawing.Size(361, 20)
        Me._txtTrnsErrQLStringFFN_9.TabIndex = 53
        Me._txtTrnsErrQLStringFFN_9.Tag = "txtTrnsErrQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtTrnsErrQLStringFFN_9, "(Gold Edition Or Better) (For Testing Only)")
        Me._chkSQLTransErr_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLTransErr_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLTransErr_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLTransErr_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLTransErr_9.Location = New System.Drawing.Point(208, 64)
        Me._chkSQLTransErr_9.Name = "_chkSQLTransErr_9"
        Me._chkSQLTransErr_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLTransErr_9.Size = New System.Drawing.Size(145, 17)
        Me._chkSQLTransErr_9.TabIndex = 52
        Me._chkSQLTransErr_9.Tag = "chkSQLTransErr"
        Me._chkSQLTransErr_9.Text = "Do SQL if Trans had error"
        Me.ToolTip1.SetToolTip(Me._chkSQLTransErr_9, "Execute upon successful Transaction Creation (For Testing Only)")
        Me._chkSQLTransErr_9.UseVisualStyleBackColor = False
        Me._chkSQLTransOK_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkSQLTransOK_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkSQLTransOK_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkSQLTransOK_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkSQLTransOK_9.Location = New System.Drawing.Point(208, 16)
        Me._chkSQLTransOK_9.Name = "_chkSQLTransOK_9"
        Me._chkSQLTransOK_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkSQLTransOK_9.Size = New System.Drawing.Size(153, 17)
        Me._chkSQLTransOK_9.TabIndex = 19
        Me._chkSQLTransOK_9.Tag = "chkSQLTransOK"
        Me._chkSQLTransOK_9.Text = "Use Order Flagging"
        Me.ToolTip1.SetToolTip(Me._chkSQLTransOK_9, "Flag order as Imported  upon successful Transaction Creation (Gold Edition)")
        Me._chkSQLTransOK_9.UseVisualStyleBackColor = False
        Me._txtTrnsOKSQLStringFFN_9.AcceptsReturn = True
        Me._txtTrnsOKSQLStringFFN_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsOKSQLStringFFN_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsOKSQLStringFFN_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsOKSQLStringFFN_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsOKSQLStringFFN_9.Location = New System.Drawing.Point(8, 32)
        Me._txtTrnsOKSQLStringFFN_9.MaxLength = 0
        Me._txtTrnsOKSQLStringFFN_9.Name = "_txtTrnsOKSQLStringFFN_9"
        Me._txtTrnsOKSQLStringFFN_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsOKSQLStringFFN_9.Size = New System.Drawing.Size(361, 20)
        Me._txtTrnsOKSQLStringFFN_9.TabIndex = 10
        Me._txtTrnsOKSQLStringFFN_9.Tag = "txtTrnsOKSQLStringFFN"
        Me.ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_9, "(Gold Edition Or Better)(Pro Version)")
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(8, 64)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(185, 17)
        Me.Label48.TabIndex = 55
        Me.Label48.Text = "Error SQL File Name on Transaction \ (For Testing Only)"
        Me.ToolTip1.SetToolTip(Me.Label48, "(For Testing Only)")
        Me._txtTrnsNoPrefix_9.AcceptsReturn = True
        Me._txtTrnsNoPrefix_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsNoPrefix_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsNoPrefix_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsNoPrefix_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsNoPrefix_9.Location = New System.Drawing.Point(128, 32)
        Me._txtTrnsNoPrefix_9.MaxLength = 0
        Me._txtTrnsNoPrefix_9.Name = "_txtTrnsNoPrefix_9"
        Me._txtTrnsNoPrefix_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsNoPrefix_9.Size = New System.Drawing.Size(73, 20)
        Me._txtTrnsNoPrefix_9.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_9, "This will be appended to the beginning of the QB transaction #.")
        Me._chkLastDateIsGMT_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkLastDateIsGMT_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkLastDateIsGMT_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkLastDateIsGMT_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkLastDateIsGMT_9.Location = New System.Drawing.Point(619, 118)
        Me._chkLastDateIsGMT_9.Name = "_chkLastDateIsGMT_9"
        Me._chkLastDateIsGMT_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkLastDateIsGMT_9.Size = New System.Drawing.Size(105, 17)
        Me._chkLastDateIsGMT_9.TabIndex = 331
        Me._chkLastDateIsGMT_9.Tag = "chkLastDateIsGMT"
        Me._chkLastDateIsGMT_9.Text = "Is GMT"
        Me.ToolTip1.SetToolTip(Me._chkLastDateIsGMT_9, "Date Time Is GMT")
        Me._chkLastDateIsGMT_9.UseVisualStyleBackColor = False
        Me._txtToOrderID_9.AcceptsReturn = True
        Me._txtToOrderID_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtToOrderID_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtToOrderID_9.Enabled = False
        Me._txtToOrderID_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtToOrderID_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtToOrderID_9.Location = New System.Drawing.Point(162, 61)
        Me._txtToOrderID_9.MaxLength = 0
        Me._txtToOrderID_9.Name = "_txtToOrderID_9"
        Me._txtToOrderID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtToOrderID_9.Size = New System.Drawing.Size(113, 20)
        Me._txtToOrderID_9.TabIndex = 7
        Me._txtToOrderID_9.Tag = "txtToOrderID"
        Me.ToolTip1.SetToolTip(Me._txtToOrderID_9, "To Order ID (NOT order number)")
        Me._txtFromOrderID_9.AcceptsReturn = True
        Me._txtFromOrderID_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtFromOrderID_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFromOrderID_9.Enabled = False
        Me._txtFromOrderID_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFromOrderID_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFromOrderID_9.Location = New System.Drawing.Point(162, 38)
        Me._txtFromOrderID_9.MaxLength = 0
        Me._txtFromOrderID_9.Name = "_txtFromOrderID_9"
        Me._txtFromOrderID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFromOrderID_9.Size = New System.Drawing.Size(113, 20)
        Me._txtFromOrderID_9.TabIndex = 6
        Me._txtFromOrderID_9.Tag = "txtFromOrderID"
        Me.ToolTip1.SetToolTip(Me._txtFromOrderID_9, "From Order ID (NOT order number)")
        Me._optIDRange_9.BackColor = System.Drawing.SystemColors.Control
        Me._optIDRange_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optIDRange_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optIDRange_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optIDRange_9.Location = New System.Drawing.Point(162, 19)
        Me._optIDRange_9.Name = "_optIDRange_9"
        Me._optIDRange_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optIDRange_9.Size = New System.Drawing.Size(121, 18)
        Me._optIDRange_9.TabIndex = 5
        Me._optIDRange_9.TabStop = True
        Me._optIDRange_9.Tag = "optIDRange"
        Me._optIDRange_9.Text = "ID # Range"
        Me.ToolTip1.SetToolTip(Me._optIDRange_9, "This is the internal number used not the Order number")
        Me._optIDRange_9.UseVisualStyleBackColor = False
        Me._txtLastOrderID_9.AcceptsReturn = True
        Me._txtLastOrderID_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtLastOrderID_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLastOrderID_9.Enabled = False
        Me._txtLastOrderID_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLastOrderID_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLastOrderID_9.Location = New System.Drawing.Point(8, 88)
        Me._txtLastOrderID_9.MaxLength = 0
        Me._txtLastOrderID_9.Name = "_txtLastOrderID_9"
        Me._txtLastOrderID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLastOrderID_9.Size = New System.Drawing.Size(113, 20)
        Me._txtLastOrderID_9.TabIndex = 4
        Me._txtLastOrderID_9.Tag = "txtLastOrderID"
        Me.ToolTip1.SetToolTip(Me._txtLastOrderID_9, "Get order from id number (not order #). It will be updated automatically.")
        Me._optLastID_9.BackColor = System.Drawing.SystemColors.Control
        Me._optLastID_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLastID_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLastID_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optLastID_9.Location = New System.Drawing.Point(6, 66)
        Me._optLastID_9.Name = "_optLastID_9"
        Me._optLastID_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLastID_9.Size = New System.Drawing.Size(113, 18)
        Me._optLastID_9.TabIndex = 3
        Me._optLastID_9.TabStop = True
        Me._optLastID_9.Tag = "optLastID"
        Me._optLastID_9.Text = "Since Last ID "
        Me.ToolTip1.SetToolTip(Me._optLastID_9, "This is the internal number used not the Order number")
        Me._optLastID_9.UseVisualStyleBackColor = False
        Me._optNoParms_9.BackColor = System.Drawing.SystemColors.Control
        Me._optNoParms_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNoParms_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNoParms_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNoParms_9.Location = New System.Drawing.Point(8, 144)
        Me._optNoParms_9.Name = "_optNoParms_9"
        Me._optNoParms_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNoParms_9.Size = New System.Drawing.Size(168, 17)
        Me._optNoParms_9.TabIndex = 15
        Me._optNoParms_9.TabStop = True
        Me._optNoParms_9.Tag = "optNoParms"
        Me._optNoParms_9.Text = "No Parms (Selection Filters)"
        Me.ToolTip1.SetToolTip(Me._optNoParms_9, "No selection filters are used. This is the normal setting when Order Flagging is " &
                "used.")
        Me._optNoParms_9.UseVisualStyleBackColor = False
        Me._txtFromOrder_9.AcceptsReturn = True
        Me._txtFromOrder_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtFromOrder_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtFromOrder_9.Enabled = False
        Me._txtFromOrder_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtFromOrder_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtFromOrder_9.Location = New System.Drawing.Point(320, 40)
        Me._txtFromOrder_9.MaxLength = 0
        Me._txtFromOrder_9.Name = "_txtFromOrder_9"
        Me._txtFromOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtFromOrder_9.Size = New System.Drawing.Size(113, 20)
        Me._txtFromOrder_9.TabIndex = 9
        Me._txtFromOrder_9.Tag = "txtFromOrder"
        Me.ToolTip1.SetToolTip(Me._txtFromOrder_9, "From Order No.")
        Me._txtToOrder_9.AcceptsReturn = True
        Me._txtToOrder_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtToOrder_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtToOrder_9.Enabled = False
        Me._txtToOrder_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtToOrder_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtToOrder_9.Location = New System.Drawing.Point(320, 64)
        Me._txtToOrder_9.MaxLength = 0
        Me._txtToOrder_9.Name = "_txtToOrder_9"
        Me._txtToOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtToOrder_9.Size = New System.Drawing.Size(113, 20)
        Me._txtToOrder_9.TabIndex = 39
        Me._txtToOrder_9.Tag = "txtToOrder"
        Me.ToolTip1.SetToolTip(Me._txtToOrder_9, "To Order No.")
        Me._txtLastOrder_9.AcceptsReturn = True
        Me._txtLastOrder_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtLastOrder_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLastOrder_9.Enabled = False
        Me._txtLastOrder_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLastOrder_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLastOrder_9.Location = New System.Drawing.Point(8, 40)
        Me._txtLastOrder_9.MaxLength = 0
        Me._txtLastOrder_9.Name = "_txtLastOrder_9"
        Me._txtLastOrder_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLastOrder_9.Size = New System.Drawing.Size(113, 20)
        Me._txtLastOrder_9.TabIndex = 2
        Me._txtLastOrder_9.Tag = "txtLastOrder"
        Me.ToolTip1.SetToolTip(Me._txtLastOrder_9, "Get order from this number. It will be updated automatically.")
        Me._optOrderRange_9.BackColor = System.Drawing.SystemColors.Control
        Me._optOrderRange_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optOrderRange_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optOrderRange_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optOrderRange_9.Location = New System.Drawing.Point(320, 19)
        Me._optOrderRange_9.Name = "_optOrderRange_9"
        Me._optOrderRange_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optOrderRange_9.Size = New System.Drawing.Size(113, 17)
        Me._optOrderRange_9.TabIndex = 8
        Me._optOrderRange_9.TabStop = True
        Me._optOrderRange_9.Tag = "optOrderRange"
        Me._optOrderRange_9.Text = "Order No. Range"
        Me.ToolTip1.SetToolTip(Me._optOrderRange_9, "Range of order numbers.")
        Me._optOrderRange_9.UseVisualStyleBackColor = False
        Me._chkValidateOrderNoRange_9.BackColor = System.Drawing.SystemColors.Control
        Me._chkValidateOrderNoRange_9.Checked = True
        Me._chkValidateOrderNoRange_9.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkValidateOrderNoRange_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkValidateOrderNoRange_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkValidateOrderNoRange_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkValidateOrderNoRange_9.Location = New System.Drawing.Point(256, 144)
        Me._chkValidateOrderNoRange_9.Name = "_chkValidateOrderNoRange_9"
        Me._chkValidateOrderNoRange_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkValidateOrderNoRange_9.Size = New System.Drawing.Size(177, 17)
        Me._chkValidateOrderNoRange_9.TabIndex = 38
        Me._chkValidateOrderNoRange_9.Tag = "chkValidateOrderNoRange"
        Me._chkValidateOrderNoRange_9.Text = "Validate Order No/ID Range"
        Me.ToolTip1.SetToolTip(Me._chkValidateOrderNoRange_9, "Validate that to > from order no")
        Me._chkValidateOrderNoRange_9.UseVisualStyleBackColor = False
        Me._optDownloadItemsOnly_9.BackColor = System.Drawing.SystemColors.Control
        Me._optDownloadItemsOnly_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optDownloadItemsOnly_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optDownloadItemsOnly_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optDownloadItemsOnly_9.Location = New System.Drawing.Point(8, 120)
        Me._optDownloadItemsOnly_9.Name = "_optDownloadItemsOnly_9"
        Me._optDownloadItemsOnly_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optDownloadItemsOnly_9.Size = New System.Drawing.Size(129, 17)
        Me._optDownloadItemsOnly_9.TabIndex = 37
        Me._optDownloadItemsOnly_9.TabStop = True
        Me._optDownloadItemsOnly_9.Tag = "optDownloadItemsOnly"
        Me._optDownloadItemsOnly_9.Text = "Download Items Only"
        Me.ToolTip1.SetToolTip(Me._optDownloadItemsOnly_9, "(Silver Edition or Better)")
        Me._optDownloadItemsOnly_9.UseVisualStyleBackColor = False
        Me.chkShowBrowserWindow.BackColor = System.Drawing.SystemColors.Control
        Me.chkShowBrowserWindow.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkShowBrowserWindow.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowBrowserWindow.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkShowBrowserWindow.Location = New System.Drawing.Point(736, 576)
        Me.chkShowBrowserWindow.Name = "chkShowBrowserWindow"
        Me.chkShowBrowserWindow.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowBrowserWindow.Size = New System.Drawing.Size(177, 17)
        Me.chkShowBrowserWindow.TabIndex = 66
        Me.chkShowBrowserWindow.Tag = "chkShowBrowserWindow"
        Me.chkShowBrowserWindow.Text = "Show Browser Window"
        Me.chkShowBrowserWindow.UseVisualStyleBackColor = False
        Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveSettings.Location = New System.Drawing.Point(823, 246)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveSettings.Size = New System.Drawing.Size(99, 32)
        Me.cmdSaveSettings.TabIndex = 30
        Me.cmdSaveSettings.Text = "Save Settings"
        Me.cmdSaveSettings.UseVisualStyleBackColor = False
        Me.cmdQuit.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.cmdQuit.CausesValidation = False
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(823, 486)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(99, 43)
        Me.cmdQuit.TabIndex = 28
        Me.cmdQuit.Text = "Quit (close program)"
        Me.cmdQuit.UseVisualStyleBackColor = False
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage0)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage1)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage2)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage3)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage4)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage5)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage6)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage7)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage8)
        Me.ssTabWebs.Controls.Add(Me._ssTabWebs_TabPage9)
        Me.ssTabWebs.Controls.Add(Me.TabPage4)
        Me.ssTabWebs.Controls.Add(Me.TabPage5)
        Me.ssTabWebs.Controls.Add(Me.TabPage6)
        Me.ssTabWebs.Controls.Add(Me.TabPage7)
        Me.ssTabWebs.Controls.Add(Me.TabPage8)
        Me.ssTabWebs.Controls.Add(Me.TabPage9)
        Me.ssTabWebs.Controls.Add(Me.TabPage10)
        Me.ssTabWebs.Controls.Add(Me.TabPage11)
        Me.ssTabWebs.Controls.Add(Me.TabPage12)
        Me.ssTabWebs.Controls.Add(Me.TabPage13)
        Me.ssTabWebs.Controls.Add(Me.TabPage14)
        Me.ssTabWebs.Controls.Add(Me.TabPage15)
        Me.ssTabWebs.Controls.Add(Me.TabPage16)
        Me.ssTabWebs.Controls.Add(Me.TabPage17)
        Me.ssTabWebs.Controls.Add(Me.TabPage18)
        Me.ssTabWebs.Controls.Add(Me.TabPage19)
        Me.ssTabWebs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ssTabWebs.ItemSize = New System.Drawing.Size(42, 18)
        Me.ssTabWebs.Location = New System.Drawing.Point(8, 56)
        Me.ssTabWebs.Name = "ssTabWebs"
        Me.ssTabWebs.SelectedIndex = 0
        Me.ssTabWebs.Size = New System.Drawing.Size(809, 473)
        Me.ssTabWebs.TabIndex = 32
        Me.ssTabWebs.Tag = ""
        Me._ssTabWebs_TabPage0.BackColor = System.Drawing.Color.Transparent
        Me._ssTabWebs_TabPage0.Controls.Add(Me._Frame1_0)
        Me._ssTabWebs_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._ssTabWebs_TabPage0.Name = "_ssTabWebs_TabPage0"
        Me._ssTabWebs_TabPage0.Size = New System.Drawing.Size(801, 447)
        Me._ssTabWebs_TabPage0.TabIndex = 0
        Me._ssTabWebs_TabPage0.Text = "Interface 1"
        Me._ssTabWebs_TabPage0.UseVisualStyleBackColor = True
        Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame1_0.Controls.Add(Me._fraStoreLogin_0)
        Me._Frame1_0.Controls.Add(Me._chkStoreInActive_0)
        Me._Frame1_0.Controls.Add(Me._Frame2_0)
        Me._Frame1_0.Controls.Add(Me._Frame6_0)
        Me._Frame1_0.Controls.Add(Me._Frame8_0)
        Me._Frame1_0.Controls.Add(Me._fraTransIDs_0)
        Me._Frame1_0.Controls.Add(Me._fraOrderFilter_0)
        Me._Frame1_0.Controls.Add(Me._Frame1_1)
        Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame1_0.Location = New System.Drawing.Point(3, 5)
        Me._Frame1_0.Name = "_Frame1_0"
        Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame1_0.Size = New System.Drawing.Size(795, 439)
        Me._Frame1_0.TabIndex = 34
        Me._Frame1_0.TabStop = False
        Me._chkStoreInActive_0.AutoSize = True
        Me._chkStoreInActive_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkStoreInActive_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStoreInActive_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStoreInActive_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStoreInActive_0.Location = New System.Drawing.Point(16, 16)
        Me._chkStoreInActive_0.Name = "_chkStoreInActive_0"
        Me._chkStoreInActive_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStoreInActive_0.Size = New System.Drawing.Size(182, 18)
        Me._chkStoreInActive_0.TabIndex = 67
        Me._chkStoreInActive_0.Tag = "chkStoreInActive"
        Me._chkStoreInActive_0.Text = "Inactive for Automatic Download"
        Me._chkStoreInActive_0.UseVisualStyleBackColor = False
        Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_0.Controls.Add(Me._txtResetSQLFile_0)
        Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_0.Location = New System.Drawing.Point(360, 216)
        Me._Frame2_0.Name = "_Frame2_0"
        Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_0.Size = New System.Drawing.Size(409, 57)
        Me._Frame2_0.TabIndex = 65
        Me._Frame2_0.TabStop = False
        Me._Frame2_0.Text = "Reset SQL String File Name"
        Me._Frame8_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame8_0.Controls.Add(Me._txtTrnsErrQLStringFFN_0)
        Me._Frame8_0.Controls.Add(Me._chkSQLTransErr_0)
        Me._Frame8_0.Controls.Add(Me._chkSQLTransOK_0)
        Me._Frame8_0.Controls.Add(Me._txtTrnsOKSQLStringFFN_0)
        Me._Frame8_0.Controls.Add(Me._lbl_69)
        Me._Frame8_0.Controls.Add(Me._lbl_65)
        Me._Frame8_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame8_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame8_0.Location = New System.Drawing.Point(8, 272)
        Me._Frame8_0.Name = "_Frame8_0"
        Me._Frame8_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame8_0.Size = New System.Drawing.Size(377, 113)
        Me._Frame8_0.TabIndex = 51
        Me._Frame8_0.TabStop = False
        Me._Frame8_0.Text = "Do after each Transaction"
        Me._lbl_65.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_65.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_65.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_65.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_65.Location = New System.Drawing.Point(8, 16)
        Me._lbl_65.Name = "_lbl_65"
        Me._lbl_65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_65.Size = New System.Drawing.Size(193, 17)
        Me._lbl_65.TabIndex = 54
        Me._lbl_65.Text = "Update SQL if Transaction has NO error"
        Me._fraTransIDs_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraTransIDs_0.Controls.Add(Me._txtTrnsNoPrefix_0)
        Me._fraTransIDs_0.Controls.Add(Me._lbl_1)
        Me._fraTransIDs_0.Controls.Add(Me._lbl_0)
        Me._fraTransIDs_0.Controls.Add(Me._lblLastOrder_0)
        Me._fraTransIDs_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraTransIDs_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraTransIDs_0.Location = New System.Drawing.Point(8, 216)
        Me._fraTransIDs_0.Name = "_fraTransIDs_0"
        Me._fraTransIDs_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraTransIDs_0.Size = New System.Drawing.Size(265, 57)
        Me._fraTransIDs_0.TabIndex = 47
        Me._fraTransIDs_0.TabStop = False
        Me._fraTransIDs_0.Text = "Transaction IDs"
        Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_1.Location = New System.Drawing.Point(8, 32)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(113, 17)
        Me._lbl_1.TabIndex = 50
        Me._lbl_1.Text = "Transaction No Prefix"
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_0.Location = New System.Drawing.Point(8, 16)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(113, 17)
        Me._lbl_0.TabIndex = 49
        Me._lbl_0.Text = "Last Order Processed="
        Me._lblLastOrder_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_0.Location = New System.Drawing.Point(128, 16)
        Me._lblLastOrder_0.Name = "_lblLastOrder_0"
        Me._lblLastOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_0.Size = New System.Drawing.Size(137, 17)
        Me._lblLastOrder_0.TabIndex = 48
        Me._fraOrderFilter_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderFilter_0.Controls.Add(Me._dtpFromLastTime_0)
        Me._fraOrderFilter_0.Controls.Add(Me._dtpFromLast_0)
        Me._fraOrderFilter_0.Controls.Add(Me._dtpTo_0)
        Me._fraOrderFilter_0.Controls.Add(Me._dtpFrom_0)
        Me._fraOrderFilter_0.Controls.Add(Me._chkOrderFlagIgnore_0)
        Me._fraOrderFilter_0.Controls.Add(Me._chkLastDateIsGMT_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optNotSet_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtToOrderID_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtFromOrderID_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optIDRange_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtLastOrderID_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optLastID_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optLastOrderDate_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optNoParms_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtFromOrder_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtToOrder_0)
        Me._fraOrderFilter_0.Controls.Add(Me._txtLastOrder_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optDateRange_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optOrderRange_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optLastOrder_0)
        Me._fraOrderFilter_0.Controls.Add(Me._chkValidateOrderNoRange_0)
        Me._fraOrderFilter_0.Controls.Add(Me._optDownloadItemsOnly_0)
    End Sub
#End Region
End Class
