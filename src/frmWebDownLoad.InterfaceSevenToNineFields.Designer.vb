Partial Class frmWebDownLoad
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
		Me._optLastID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastID_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastID_6.Location = New System.Drawing.Point(8, 72)
		Me._optLastID_6.Name = "_optLastID_6"
		Me._optLastID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastID_6.Size = New System.Drawing.Size(113, 13)
		Me._optLastID_6.TabIndex = 304
		Me._optLastID_6.TabStop = True
		Me._optLastID_6.Tag = "optLastID"
		Me._optLastID_6.Text = "Since Last ID "
		Me.ToolTip1.SetToolTip(Me._optLastID_6, "This is the internal number used not the Order number")
		Me._optLastID_6.UseVisualStyleBackColor = False
		Me._txtLastOrderID_6.AcceptsReturn = True
		Me._txtLastOrderID_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrderID_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrderID_6.Enabled = False
		Me._txtLastOrderID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrderID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrderID_6.Location = New System.Drawing.Point(8, 88)
		Me._txtLastOrderID_6.MaxLength = 0
		Me._txtLastOrderID_6.Name = "_txtLastOrderID_6"
		Me._txtLastOrderID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrderID_6.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrderID_6.TabIndex = 303
		Me._txtLastOrderID_6.Tag = "txtLastOrderID"
		Me.ToolTip1.SetToolTip(Me._txtLastOrderID_6, "Get order from id number (not order #). It will be updated automatically.")
		Me._optIDRange_6.AutoSize = True
		Me._optIDRange_6.BackColor = System.Drawing.SystemColors.Control
		Me._optIDRange_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optIDRange_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optIDRange_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optIDRange_6.Location = New System.Drawing.Point(162, 19)
		Me._optIDRange_6.Name = "_optIDRange_6"
		Me._optIDRange_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optIDRange_6.Size = New System.Drawing.Size(77, 18)
		Me._optIDRange_6.TabIndex = 302
		Me._optIDRange_6.TabStop = True
		Me._optIDRange_6.Tag = "optIDRange"
		Me._optIDRange_6.Text = "ID # Range"
		Me.ToolTip1.SetToolTip(Me._optIDRange_6, "This is the internal number used not the Order number")
		Me._optIDRange_6.UseVisualStyleBackColor = False
		Me._txtFromOrderID_6.AcceptsReturn = True
		Me._txtFromOrderID_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrderID_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrderID_6.Enabled = False
		Me._txtFromOrderID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrderID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrderID_6.Location = New System.Drawing.Point(162, 47)
		Me._txtFromOrderID_6.MaxLength = 0
		Me._txtFromOrderID_6.Name = "_txtFromOrderID_6"
		Me._txtFromOrderID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrderID_6.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrderID_6.TabIndex = 301
		Me._txtFromOrderID_6.Tag = "txtFromOrderID"
		Me.ToolTip1.SetToolTip(Me._txtFromOrderID_6, "From Order ID (NOT order number)")
		Me._txtToOrderID_6.AcceptsReturn = True
		Me._txtToOrderID_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrderID_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrderID_6.Enabled = False
		Me._txtToOrderID_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrderID_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrderID_6.Location = New System.Drawing.Point(162, 70)
		Me._txtToOrderID_6.MaxLength = 0
		Me._txtToOrderID_6.Name = "_txtToOrderID_6"
		Me._txtToOrderID_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrderID_6.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrderID_6.TabIndex = 300
		Me._txtToOrderID_6.Tag = "txtToOrderID"
		Me.ToolTip1.SetToolTip(Me._txtToOrderID_6, "To Order ID (NOT order number)")
		Me._txtTrnsNoPrefix_6.AcceptsReturn = True
		Me._txtTrnsNoPrefix_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_6.Location = New System.Drawing.Point(128, 32)
		Me._txtTrnsNoPrefix_6.MaxLength = 0
		Me._txtTrnsNoPrefix_6.Name = "_txtTrnsNoPrefix_6"
		Me._txtTrnsNoPrefix_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_6.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_6.TabIndex = 294
		Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_6, "This will be appended to the beginning of the QB transaction #.")
		Me._txtTrnsOKSQLStringFFN_6.AcceptsReturn = True
		Me._txtTrnsOKSQLStringFFN_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsOKSQLStringFFN_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsOKSQLStringFFN_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsOKSQLStringFFN_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsOKSQLStringFFN_6.Location = New System.Drawing.Point(8, 32)
		Me._txtTrnsOKSQLStringFFN_6.MaxLength = 0
		Me._txtTrnsOKSQLStringFFN_6.Name = "_txtTrnsOKSQLStringFFN_6"
		Me._txtTrnsOKSQLStringFFN_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsOKSQLStringFFN_6.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsOKSQLStringFFN_6.TabIndex = 290
		Me._txtTrnsOKSQLStringFFN_6.Tag = "txtTrnsOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_6, "(Gold Edition Or Better)(Pro Version)")
		Me._chkSQLTransOK_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransOK_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransOK_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransOK_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransOK_6.Location = New System.Drawing.Point(208, 16)
		Me._chkSQLTransOK_6.Name = "_chkSQLTransOK_6"
		Me._chkSQLTransOK_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransOK_6.Size = New System.Drawing.Size(153, 17)
		Me._chkSQLTransOK_6.TabIndex = 289
		Me._chkSQLTransOK_6.Tag = "chkSQLTransOK"
		Me._chkSQLTransOK_6.Text = "Do SQL if Trans created ok"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransOK_6, "Execute upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_6.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_6.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_6.Name = "_chkSQLTransErr_6"
		Me._chkSQLTransErr_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_6.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_6.TabIndex = 288
		Me._chkSQLTransErr_6.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_6.Text = "Do SQL if Trans had error"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransErr_6, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_6.UseVisualStyleBackColor = False
		Me.TextBox10.AcceptsReturn = True
		Me.TextBox10.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox10.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox10.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox10.Location = New System.Drawing.Point(8, 80)
		Me.TextBox10.MaxLength = 0
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox10.Size = New System.Drawing.Size(361, 20)
		Me.TextBox10.TabIndex = 287
		Me.TextBox10.Tag = "txtTrnsErrQLStringFFN"
		Me.ToolTip1.SetToolTip(Me.TextBox10, "(Gold Edition Or Better)(For Testing Only)")
		Me.Label17.BackColor = System.Drawing.SystemColors.Control
		Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label17.Location = New System.Drawing.Point(8, 64)
		Me.Label17.Name = "Label17"
		Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label17.Size = New System.Drawing.Size(185, 17)
		Me.Label17.TabIndex = 291
		Me.Label17.Text = "Error SQL File Name on Transaction"
		Me.ToolTip1.SetToolTip(Me.Label17, "(For Testing Only)")
		Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox7.Controls.Add(Me._txtFileOKSQLStringFFN_6)
		Me.GroupBox7.Controls.Add(Me._chkSQLFileOK_6)
		Me.GroupBox7.Controls.Add(Me._chkSQLFileErr_6)
		Me.GroupBox7.Controls.Add(Me._txtFileERRSQLStringFFN_6)
		Me.GroupBox7.Controls.Add(Me.Label18)
		Me.GroupBox7.Controls.Add(Me.Label19)
		Me.GroupBox7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox7.Location = New System.Drawing.Point(384, 272)
		Me.GroupBox7.Name = "GroupBox7"
		Me.GroupBox7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox7.Size = New System.Drawing.Size(385, 113)
		Me.GroupBox7.TabIndex = 279
		Me.GroupBox7.TabStop = False
		Me.GroupBox7.Text = "Do when all transactions are completed"
		Me.ToolTip1.SetToolTip(Me.GroupBox7, "(For Testing Only)")
		Me._txtFileOKSQLStringFFN_6.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_6.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_6.MaxLength = 0
		Me._txtFileOKSQLStringFFN_6.Name = "_txtFileOKSQLStringFFN_6"
		Me._txtFileOKSQLStringFFN_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_6.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_6.TabIndex = 283
		Me._txtFileOKSQLStringFFN_6.Tag = "txtFileOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_6, "(Gold Edition Or Better)")
		Me._chkSQLFileOK_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_6.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_6.Name = "_chkSQLFileOK_6"
		Me._chkSQLFileOK_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_6.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_6.TabIndex = 282
		Me._chkSQLFileOK_6.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_6.Text = "SQL Update if NO errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileOK_6, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_6.UseVisualStyleBackColor = False
		Me._chkSQLFileErr_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileErr_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileErr_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileErr_6.Location = New System.Drawing.Point(184, 64)
		Me._chkSQLFileErr_6.Name = "_chkSQLFileErr_6"
		Me._chkSQLFileErr_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileErr_6.Size = New System.Drawing.Size(161, 17)
		Me._chkSQLFileErr_6.TabIndex = 281
		Me._chkSQLFileErr_6.Tag = "chkSQLFileErr"
		Me._chkSQLFileErr_6.Text = "SQL Update if ANY errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileErr_6, "Execute if ANY errors (Gold Edition or Better)")
		Me._chkSQLFileErr_6.UseVisualStyleBackColor = False
		Me._txtFileERRSQLStringFFN_6.AcceptsReturn = True
		Me._txtFileERRSQLStringFFN_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileERRSQLStringFFN_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileERRSQLStringFFN_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileERRSQLStringFFN_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileERRSQLStringFFN_6.Location = New System.Drawing.Point(8, 80)
		Me._txtFileERRSQLStringFFN_6.MaxLength = 0
		Me._txtFileERRSQLStringFFN_6.Name = "_txtFileERRSQLStringFFN_6"
		Me._txtFileERRSQLStringFFN_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileERRSQLStringFFN_6.Size = New System.Drawing.Size(361, 20)
		Me._txtFileERRSQLStringFFN_6.TabIndex = 280
		Me._txtFileERRSQLStringFFN_6.Tag = "txtFileERRSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_6, "(Gold Edition Or Better)")
		Me.Label18.BackColor = System.Drawing.SystemColors.Control
		Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label18.Location = New System.Drawing.Point(8, 16)
		Me.Label18.Name = "Label18"
		Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label18.Size = New System.Drawing.Size(169, 17)
		Me.Label18.TabIndex = 285
		Me.Label18.Text = "SQL File Name if NO errors"
		Me.Label19.BackColor = System.Drawing.SystemColors.Control
		Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label19.Location = New System.Drawing.Point(8, 64)
		Me.Label19.Name = "Label19"
		Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label19.Size = New System.Drawing.Size(265, 17)
		Me.Label19.TabIndex = 284
		Me.Label19.Text = "SQL File Name if there ARE errors"
		Me.ToolTip1.SetToolTip(Me.Label19, "(For Testing Only)")
		Me._txtResetSQLFile_6.AcceptsReturn = True
		Me._txtResetSQLFile_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtResetSQLFile_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtResetSQLFile_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtResetSQLFile_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtResetSQLFile_6.Location = New System.Drawing.Point(8, 16)
		Me._txtResetSQLFile_6.MaxLength = 0
		Me._txtResetSQLFile_6.Name = "_txtResetSQLFile_6"
		Me._txtResetSQLFile_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtResetSQLFile_6.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._txtResetSQLFile_6.Size = New System.Drawing.Size(393, 20)
		Me._txtResetSQLFile_6.TabIndex = 278
		Me._txtResetSQLFile_6.Tag = "txtResetSQLFile"
		Me.ToolTip1.SetToolTip(Me._txtResetSQLFile_6, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better" &
		")")
		Me._txtResetSQLFile_6.WordWrap = False
		Me._chkLastDateIsGMT_7.AutoSize = True
		Me._chkLastDateIsGMT_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkLastDateIsGMT_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkLastDateIsGMT_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkLastDateIsGMT_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkLastDateIsGMT_7.Location = New System.Drawing.Point(619, 112)
		Me._chkLastDateIsGMT_7.Name = "_chkLastDateIsGMT_7"
		Me._chkLastDateIsGMT_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkLastDateIsGMT_7.Size = New System.Drawing.Size(59, 18)
		Me._chkLastDateIsGMT_7.TabIndex = 343
		Me._chkLastDateIsGMT_7.Tag = "chkLastDateIsGMT"
		Me._chkLastDateIsGMT_7.Text = "Is GMT"
		Me.ToolTip1.SetToolTip(Me._chkLastDateIsGMT_7, "Date Time Is GMT")
		Me._chkLastDateIsGMT_7.UseVisualStyleBackColor = False
		Me._optDownloadItemsOnly_7.BackColor = System.Drawing.SystemColors.Control
		Me._optDownloadItemsOnly_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDownloadItemsOnly_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDownloadItemsOnly_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDownloadItemsOnly_7.Location = New System.Drawing.Point(8, 120)
		Me._optDownloadItemsOnly_7.Name = "_optDownloadItemsOnly_7"
		Me._optDownloadItemsOnly_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDownloadItemsOnly_7.Size = New System.Drawing.Size(129, 17)
		Me._optDownloadItemsOnly_7.TabIndex = 314
		Me._optDownloadItemsOnly_7.TabStop = True
		Me._optDownloadItemsOnly_7.Tag = "optDownloadItemsOnly"
		Me._optDownloadItemsOnly_7.Text = "Download Items Only"
		Me.ToolTip1.SetToolTip(Me._optDownloadItemsOnly_7, "(Silver Edition or Better)")
		Me._optDownloadItemsOnly_7.UseVisualStyleBackColor = False
		Me._chkValidateOrderNoRange_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkValidateOrderNoRange_7.Checked = True
		Me._chkValidateOrderNoRange_7.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkValidateOrderNoRange_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkValidateOrderNoRange_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkValidateOrderNoRange_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkValidateOrderNoRange_7.Location = New System.Drawing.Point(256, 144)
		Me._chkValidateOrderNoRange_7.Name = "_chkValidateOrderNoRange_7"
		Me._chkValidateOrderNoRange_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkValidateOrderNoRange_7.Size = New System.Drawing.Size(177, 17)
		Me._chkValidateOrderNoRange_7.TabIndex = 313
		Me._chkValidateOrderNoRange_7.Tag = "chkValidateOrderNoRange"
		Me._chkValidateOrderNoRange_7.Text = "Validate Order No/ID Range"
		Me.ToolTip1.SetToolTip(Me._chkValidateOrderNoRange_7, "Validate that to > from order no")
		Me._chkValidateOrderNoRange_7.UseVisualStyleBackColor = False
		Me._optOrderRange_7.BackColor = System.Drawing.SystemColors.Control
		Me._optOrderRange_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOrderRange_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOrderRange_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOrderRange_7.Location = New System.Drawing.Point(320, 24)
		Me._optOrderRange_7.Name = "_optOrderRange_7"
		Me._optOrderRange_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOrderRange_7.Size = New System.Drawing.Size(113, 17)
		Me._optOrderRange_7.TabIndex = 311
		Me._optOrderRange_7.TabStop = True
		Me._optOrderRange_7.Tag = "optOrderRange"
		Me._optOrderRange_7.Text = "Order No. Range"
		Me.ToolTip1.SetToolTip(Me._optOrderRange_7, "Range of order numbers.")
		Me._optOrderRange_7.UseVisualStyleBackColor = False
		Me._txtLastOrder_7.AcceptsReturn = True
		Me._txtLastOrder_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrder_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrder_7.Enabled = False
		Me._txtLastOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrder_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrder_7.Location = New System.Drawing.Point(8, 40)
		Me._txtLastOrder_7.MaxLength = 0
		Me._txtLastOrder_7.Name = "_txtLastOrder_7"
		Me._txtLastOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrder_7.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrder_7.TabIndex = 309
		Me._txtLastOrder_7.Tag = "txtLastOrder"
		Me.ToolTip1.SetToolTip(Me._txtLastOrder_7, "Get order from this number. It will be updated automatically.")
		Me._txtToOrder_7.AcceptsReturn = True
		Me._txtToOrder_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrder_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrder_7.Enabled = False
		Me._txtToOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrder_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrder_7.Location = New System.Drawing.Point(329, 68)
		Me._txtToOrder_7.MaxLength = 0
		Me._txtToOrder_7.Name = "_txtToOrder_7"
		Me._txtToOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrder_7.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrder_7.TabIndex = 308
		Me._txtToOrder_7.Tag = "txtToOrder"
		Me.ToolTip1.SetToolTip(Me._txtToOrder_7, "To Order No.")
		Me._txtFromOrder_7.AcceptsReturn = True
		Me._txtFromOrder_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrder_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrder_7.Enabled = False
		Me._txtFromOrder_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrder_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrder_7.Location = New System.Drawing.Point(329, 47)
		Me._txtFromOrder_7.MaxLength = 0
		Me._txtFromOrder_7.Name = "_txtFromOrder_7"
		Me._txtFromOrder_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrder_7.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrder_7.TabIndex = 307
		Me._txtFromOrder_7.Tag = "txtFromOrder"
		Me.ToolTip1.SetToolTip(Me._txtFromOrder_7, "From Order No.")
		Me._optLastID_7.AutoSize = True
		Me._optLastID_7.BackColor = System.Drawing.SystemColors.Control
		Me._optLastID_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastID_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastID_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastID_7.Location = New System.Drawing.Point(8, 72)
		Me._optLastID_7.Name = "_optLastID_7"
		Me._optLastID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastID_7.Size = New System.Drawing.Size(91, 18)
		Me._optLastID_7.TabIndex = 304
		Me._optLastID_7.TabStop = True
		Me._optLastID_7.Tag = "optLastID"
		Me._optLastID_7.Text = "Since Last ID "
		Me.ToolTip1.SetToolTip(Me._optLastID_7, "This is the internal number used not the Order number")
		Me._optLastID_7.UseVisualStyleBackColor = False
		Me.TextBox18.AcceptsReturn = True
		Me.TextBox18.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox18.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox18.Enabled = False
		Me.TextBox18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox18.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox18.Location = New System.Drawing.Point(8, 88)
		Me.TextBox18.MaxLength = 0
		Me.TextBox18.Name = "TextBox18"
		Me.TextBox18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox18.Size = New System.Drawing.Size(113, 20)
		Me.TextBox18.TabIndex = 303
		Me.TextBox18.Tag = "txtLastOrderID"
		Me.ToolTip1.SetToolTip(Me.TextBox18, "Get order from id number (not order #). It will be updated automatically.")
		Me.RadioButton17.AutoSize = True
		Me.RadioButton17.BackColor = System.Drawing.SystemColors.Control
		Me.RadioButton17.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton17.Location = New System.Drawing.Point(162, 19)
		Me.RadioButton17.Name = "RadioButton17"
		Me.RadioButton17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton17.Size = New System.Drawing.Size(77, 18)
		Me.RadioButton17.TabIndex = 302
		Me.RadioButton17.TabStop = True
		Me.RadioButton17.Tag = "optIDRange"
		Me.RadioButton17.Text = "ID # Range"
		Me.ToolTip1.SetToolTip(Me.RadioButton17, "This is the internal number used not the Order number")
		Me.RadioButton17.UseVisualStyleBackColor = False
		Me._txtFromOrderID_7.AcceptsReturn = True
		Me._txtFromOrderID_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrderID_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrderID_7.Enabled = False
		Me._txtFromOrderID_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrderID_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrderID_7.Location = New System.Drawing.Point(162, 47)
		Me._txtFromOrderID_7.MaxLength = 0
		Me._txtFromOrderID_7.Name = "_txtFromOrderID_7"
		Me._txtFromOrderID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrderID_7.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrderID_7.TabIndex = 301
		Me._txtFromOrderID_7.Tag = "txtFromOrderID"
		Me.ToolTip1.SetToolTip(Me._txtFromOrderID_7, "From Order ID (NOT order number)")
		Me._txtToOrderID_7.AcceptsReturn = True
		Me._txtToOrderID_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrderID_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrderID_7.Enabled = False
		Me._txtToOrderID_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrderID_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrderID_7.Location = New System.Drawing.Point(162, 70)
		Me._txtToOrderID_7.MaxLength = 0
		Me._txtToOrderID_7.Name = "_txtToOrderID_7"
		Me._txtToOrderID_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrderID_7.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrderID_7.TabIndex = 300
		Me._txtToOrderID_7.Tag = "txtToOrderID"
		Me.ToolTip1.SetToolTip(Me._txtToOrderID_7, "To Order ID (NOT order number)")
		Me._txtTrnsNoPrefix_7.AcceptsReturn = True
		Me._txtTrnsNoPrefix_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_7.Location = New System.Drawing.Point(128, 32)
		Me._txtTrnsNoPrefix_7.MaxLength = 0
		Me._txtTrnsNoPrefix_7.Name = "_txtTrnsNoPrefix_7"
		Me._txtTrnsNoPrefix_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_7.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_7.TabIndex = 294
		Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_7, "This will be appended to the beginning of the QB transaction #.")
		Me._txtTrnsOKSQLStringFFN_7.AcceptsReturn = True
		Me._txtTrnsOKSQLStringFFN_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsOKSQLStringFFN_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsOKSQLStringFFN_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsOKSQLStringFFN_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsOKSQLStringFFN_7.Location = New System.Drawing.Point(8, 32)
		Me._txtTrnsOKSQLStringFFN_7.MaxLength = 0
		Me._txtTrnsOKSQLStringFFN_7.Name = "_txtTrnsOKSQLStringFFN_7"
		Me._txtTrnsOKSQLStringFFN_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsOKSQLStringFFN_7.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsOKSQLStringFFN_7.TabIndex = 290
		Me._txtTrnsOKSQLStringFFN_7.Tag = "txtTrnsOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_7, "(Gold Edition Or Better)(Pro Version)")
		Me._chkSQLTransOK_.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransOK_.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransOK_.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransOK_.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransOK_.Location = New System.Drawing.Point(208, 16)
		Me._chkSQLTransOK_.Name = "_chkSQLTransOK_"
		Me._chkSQLTransOK_.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransOK_.Size = New System.Drawing.Size(153, 17)
		Me._chkSQLTransOK_.TabIndex = 289
		Me._chkSQLTransOK_.Tag = "chkSQLTransOK"
		Me._chkSQLTransOK_.Text = "Do SQL if Trans created ok"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransOK_, "Execute upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_7.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_7.Name = "_chkSQLTransErr_7"
		Me._chkSQLTransErr_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_7.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_7.TabIndex = 288
		Me._chkSQLTransErr_7.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_7.Text = "Do SQL if Trans had error"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransErr_7, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_7.UseVisualStyleBackColor = False
		Me._txtTrnsErrQLStringFFN_7.AcceptsReturn = True
		Me._txtTrnsErrQLStringFFN_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsErrQLStringFFN_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsErrQLStringFFN_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsErrQLStringFFN_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsErrQLStringFFN_7.Location = New System.Drawing.Point(8, 80)
		Me._txtTrnsErrQLStringFFN_7.MaxLength = 0
		Me._txtTrnsErrQLStringFFN_7.Name = "_txtTrnsErrQLStringFFN_7"
		Me._txtTrnsErrQLStringFFN_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsErrQLStringFFN_7.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsErrQLStringFFN_7.TabIndex = 287
		Me._txtTrnsErrQLStringFFN_7.Tag = "txtTrnsErrQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtTrnsErrQLStringFFN_7, "(Gold Edition Or Better)(For Testing Only)")
		Me.Label28.BackColor = System.Drawing.SystemColors.Control
		Me.Label28.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label28.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label28.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label28.Location = New System.Drawing.Point(8, 64)
		Me.Label28.Name = "Label28"
		Me.Label28.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label28.Size = New System.Drawing.Size(185, 17)
		Me.Label28.TabIndex = 291
		Me.Label28.Text = "Error SQL File Name on Transaction"
		Me.ToolTip1.SetToolTip(Me.Label28, "(For Testing Only)")
		Me.GroupBox14.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox14.Controls.Add(Me._txtFileOKSQLStringFFN_7)
		Me.GroupBox14.Controls.Add(Me._chkSQLFileOK_7)
		Me.GroupBox14.Controls.Add(Me._chkSQLFileErr_7)
		Me.GroupBox14.Controls.Add(Me._txtFileERRSQLStringFFN_7)
		Me.GroupBox14.Controls.Add(Me.Label29)
		Me.GroupBox14.Controls.Add(Me.Label30)
		Me.GroupBox14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox14.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox14.Location = New System.Drawing.Point(384, 272)
		Me.GroupBox14.Name = "GroupBox14"
		Me.GroupBox14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox14.Size = New System.Drawing.Size(385, 113)
		Me.GroupBox14.TabIndex = 279
		Me.GroupBox14.TabStop = False
		Me.GroupBox14.Text = "Do when all transactions are completed"
		Me.ToolTip1.SetToolTip(Me.GroupBox14, "(For Testing Only)")
		Me._txtFileOKSQLStringFFN_7.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_7.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_7.MaxLength = 0
		Me._txtFileOKSQLStringFFN_7.Name = "_txtFileOKSQLStringFFN_7"
		Me._txtFileOKSQLStringFFN_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_7.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_7.TabIndex = 283
		Me._txtFileOKSQLStringFFN_7.Tag = "txtFileOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_7, "(Gold Edition Or Better)")
		Me._chkSQLFileOK_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_7.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_7.Name = "_chkSQLFileOK_7"
		Me._chkSQLFileOK_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_7.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_7.TabIndex = 282
		Me._chkSQLFileOK_7.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_7.Text = "SQL Update if NO errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileOK_7, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_7.UseVisualStyleBackColor = False
		Me._chkSQLFileErr_7.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileErr_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileErr_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileErr_7.Location = New System.Drawing.Point(184, 64)
		Me._chkSQLFileErr_7.Name = "_chkSQLFileErr_7"
		Me._chkSQLFileErr_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileErr_7.Size = New System.Drawing.Size(161, 17)
		Me._chkSQLFileErr_7.TabIndex = 281
		Me._chkSQLFileErr_7.Tag = "chkSQLFileErr"
		Me._chkSQLFileErr_7.Text = "SQL Update if ANY errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileErr_7, "Execute if ANY errors (Gold Edition or Better)")
		Me._chkSQLFileErr_7.UseVisualStyleBackColor = False
		Me._txtFileERRSQLStringFFN_7.AcceptsReturn = True
		Me._txtFileERRSQLStringFFN_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileERRSQLStringFFN_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileERRSQLStringFFN_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileERRSQLStringFFN_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileERRSQLStringFFN_7.Location = New System.Drawing.Point(8, 80)
		Me._txtFileERRSQLStringFFN_7.MaxLength = 0
		Me._txtFileERRSQLStringFFN_7.Name = "_txtFileERRSQLStringFFN_7"
		Me._txtFileERRSQLStringFFN_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileERRSQLStringFFN_7.Size = New System.Drawing.Size(361, 20)
		Me._txtFileERRSQLStringFFN_7.TabIndex = 280
		Me._txtFileERRSQLStringFFN_7.Tag = "txtFileERRSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_7, "(Gold Edition Or Better)")
		Me.Label29.BackColor = System.Drawing.SystemColors.Control
		Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label29.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label29.Location = New System.Drawing.Point(8, 16)
		Me.Label29.Name = "Label29"
		Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label29.Size = New System.Drawing.Size(169, 17)
		Me.Label29.TabIndex = 285
		Me.Label29.Text = "SQL File Name if NO errors"
		Me.Label30.BackColor = System.Drawing.SystemColors.Control
		Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label30.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label30.Location = New System.Drawing.Point(8, 64)
		Me.Label30.Name = "Label30"
		Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label30.Size = New System.Drawing.Size(265, 17)
		Me.Label30.TabIndex = 284
		Me.Label30.Text = "SQL File Name if there ARE errors"
		Me.ToolTip1.SetToolTip(Me.Label30, "(For Testing Only)")
		Me._txtResetSQLFile_7.AcceptsReturn = True
		Me._txtResetSQLFile_7.BackColor = System.Drawing.SystemColors.Window
		Me._txtResetSQLFile_7.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtResetSQLFile_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtResetSQLFile_7.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtResetSQLFile_7.Location = New System.Drawing.Point(8, 16)
		Me._txtResetSQLFile_7.MaxLength = 0
		Me._txtResetSQLFile_7.Name = "_txtResetSQLFile_7"
		Me._txtResetSQLFile_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtResetSQLFile_7.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._txtResetSQLFile_7.Size = New System.Drawing.Size(393, 20)
		Me._txtResetSQLFile_7.TabIndex = 278
		Me._txtResetSQLFile_7.Tag = "txtResetSQLFile"
		Me.ToolTip1.SetToolTip(Me._txtResetSQLFile_7, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better" &
		")")
		Me._txtResetSQLFile_7.WordWrap = False
		Me._txtResetSQLFile_8.AcceptsReturn = True
		Me._txtResetSQLFile_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtResetSQLFile_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtResetSQLFile_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtResetSQLFile_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtResetSQLFile_8.Location = New System.Drawing.Point(8, 16)
		Me._txtResetSQLFile_8.MaxLength = 0
		Me._txtResetSQLFile_8.Name = "_txtResetSQLFile_8"
		Me._txtResetSQLFile_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtResetSQLFile_8.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._txtResetSQLFile_8.Size = New System.Drawing.Size(393, 20)
		Me._txtResetSQLFile_8.TabIndex = 18
		Me._txtResetSQLFile_8.Tag = "txtResetSQLFile"
		Me.ToolTip1.SetToolTip(Me._txtResetSQLFile_8, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better" &
		")")
		Me._txtResetSQLFile_8.WordWrap = False
		Me.GroupBox19.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox19.Controls.Add(Me._txtFileERRSQLStringFFN_8)
		Me.GroupBox19.Controls.Add(Me._chkSQLFileErr_8)
		Me.GroupBox19.Controls.Add(Me._chkSQLFileOK_8)
		Me.GroupBox19.Controls.Add(Me._txtFileOKSQLStringFFN_8)
		Me.GroupBox19.Controls.Add(Me.Label33)
		Me.GroupBox19.Controls.Add(Me.Label34)
		Me.GroupBox19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox19.Location = New System.Drawing.Point(384, 272)
		Me.GroupBox19.Name = "GroupBox19"
		Me.GroupBox19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox19.Size = New System.Drawing.Size(385, 113)
		Me.GroupBox19.TabIndex = 56
		Me.GroupBox19.TabStop = False
		Me.GroupBox19.Tag = "\  (For Testing Only)"
		Me.GroupBox19.Text = "Do when all transactions are completed"
		Me.ToolTip1.SetToolTip(Me.GroupBox19, "(For Testing Only)")
		Me._txtFileERRSQLStringFFN_8.AcceptsReturn = True
		Me._txtFileERRSQLStringFFN_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileERRSQLStringFFN_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileERRSQLStringFFN_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileERRSQLStringFFN_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileERRSQLStringFFN_8.Location = New System.Drawing.Point(8, 80)
		Me._txtFileERRSQLStringFFN_8.MaxLength = 0
		Me._txtFileERRSQLStringFFN_8.Name = "_txtFileERRSQLStringFFN_8"
		Me._txtFileERRSQLStringFFN_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileERRSQLStringFFN_8.Size = New System.Drawing.Size(361, 20)
		Me._txtFileERRSQLStringFFN_8.TabIndex = 58
		Me._txtFileERRSQLStringFFN_8.Tag = "txtFileERRSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_8, "(Gold Edition Or Better)")
		Me._chkSQLFileErr_8.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileErr_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileErr_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileErr_8.Location = New System.Drawing.Point(184, 64)
		Me._chkSQLFileErr_8.Name = "_chkSQLFileErr_8"
		Me._chkSQLFileErr_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileErr_8.Size = New System.Drawing.Size(161, 17)
		Me._chkSQLFileErr_8.TabIndex = 57
		Me._chkSQLFileErr_8.Tag = "chkSQLFileErr"
		Me._chkSQLFileErr_8.Text = "SQL Update if ANY errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileErr_8, "Execute if ANY errors (Gold Edition or Better)")
		Me._chkSQLFileErr_8.UseVisualStyleBackColor = False
		Me._chkSQLFileOK_8.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_8.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_8.Name = "_chkSQLFileOK_8"
		Me._chkSQLFileOK_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_8.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_8.TabIndex = 20
		Me._chkSQLFileOK_8.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_8.Text = "SQL Update if NO errors"
		Me.ToolTip1.SetToolTip(Me._chkSQLFileOK_8, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_8.UseVisualStyleBackColor = False
		Me._txtFileOKSQLStringFFN_8.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_8.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_8.MaxLength = 0
		Me._txtFileOKSQLStringFFN_8.Name = "_txtFileOKSQLStringFFN_8"
		Me._txtFileOKSQLStringFFN_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_8.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_8.TabIndex = 21
		Me._txtFileOKSQLStringFFN_8.Tag = "txtFileOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_8, "(Gold Edition Or Better)")
		Me.Label33.BackColor = System.Drawing.SystemColors.Control
		Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label33.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label33.Location = New System.Drawing.Point(8, 64)
		Me.Label33.Name = "Label33"
		Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label33.Size = New System.Drawing.Size(265, 17)
		Me.Label33.TabIndex = 62
		Me.Label33.Text = "SQL File Name if there ARE errors"
		Me.ToolTip1.SetToolTip(Me.Label33, "(For Testing Only)")
		Me.Label34.BackColor = System.Drawing.SystemColors.Control
		Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label34.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label34.Location = New System.Drawing.Point(8, 16)
		Me.Label34.Name = "Label34"
		Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label34.Size = New System.Drawing.Size(169, 17)
		Me.Label34.TabIndex = 59
		Me.Label34.Text = "SQL File Name if NO errors"
		Me.TextBox32.AcceptsReturn = True
		Me.TextBox32.BackColor = System.Drawing.SystemColors.Window
		Me.TextBox32.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.TextBox32.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.TextBox32.ForeColor = System.Drawing.SystemColors.WindowText
		Me.TextBox32.Location = New System.Drawing.Point(8, 80)
		Me.TextBox32.MaxLength = 0
		Me.TextBox32.Name = "TextBox32"
		Me.TextBox32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.TextBox32.Size = New System.Drawing.Size(361, 20)
		Me.TextBox32.TabIndex = 53
		Me.TextBox32.Tag = "txtTrnsErrQLStringFFN \ (For Testing Only)"
		Me.ToolTip1.SetToolTip(Me.TextBox32, "(Gold Edition Or Better) (For Testing Only)")
		Me._chkSQLTransErr_8.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_8.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_8.Name = "_chkSQLTransErr_8"
		Me._chkSQLTransErr_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_8.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_8.TabIndex = 52
		Me._chkSQLTransErr_8.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_8.Text = "Do SQL if Trans had error"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransErr_8, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_8.UseVisualStyleBackColor = False
		Me._chkSQLTransOK_8.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransOK_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransOK_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransOK_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransOK_8.Location = New System.Drawing.Point(208, 16)
		Me._chkSQLTransOK_8.Name = "_chkSQLTransOK_8"
		Me._chkSQLTransOK_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransOK_8.Size = New System.Drawing.Size(153, 17)
		Me._chkSQLTransOK_8.TabIndex = 19
		Me._chkSQLTransOK_8.Tag = "chkSQLTransOK"
		Me._chkSQLTransOK_8.Text = "Use Order Flagging"
		Me.ToolTip1.SetToolTip(Me._chkSQLTransOK_8, "Flag order as Imported  upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_8.UseVisualStyleBackColor = False
		Me._txtTrnsOKSQLStringFFN_8.AcceptsReturn = True
		Me._txtTrnsOKSQLStringFFN_8.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsOKSQLStringFFN_8.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsOKSQLStringFFN_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsOKSQLStringFFN_8.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsOKSQLStringFFN_8.Location = New System.Drawing.Point(8, 32)
		Me._txtTrnsOKSQLStringFFN_8.MaxLength = 0
		Me._txtTrnsOKSQLStringFFN_8.Name = "_txtTrnsOKSQLStringFFN_8"
		Me._txtTrnsOKSQLStringFFN_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsOKSQLStringFFN_8.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsOKSQLStringFFN_8.TabIndex = 10
		Me._txtTrnsOKSQLStringFFN_8.Tag = "txtTrnsOKSQLStringFFN"
		Me.ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_8, "(Gold Edition Or Better)(Pro Version)")
		Me.Label35.BackColor = System.Drawing.SystemColors.Control
		Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label35.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label35.Location = New System.Drawing.Point(8, 64)
		Me.Label35.Name = "Label35"
    End Sub

#End Region
End Class
