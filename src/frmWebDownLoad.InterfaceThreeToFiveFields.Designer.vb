Partial Class frmWebDownLoad
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart3()
		'NOTE: The following procedure is required by the Windows Form Designer
		'It can be modified using the Windows Form Designer.
		'Do not modify it using the code editor.
		Me._chkSQLTransOK_2.Text = "Use Order Flagging"
		ToolTip1.SetToolTip(Me._chkSQLTransOK_2, "Flag order as Imported  upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_2.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_2.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_2.Name = "_chkSQLTransErr_2"
		Me._chkSQLTransErr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_2.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_2.TabIndex = 138
		Me._chkSQLTransErr_2.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_2.Text = "Do SQL if Trans had error"
		ToolTip1.SetToolTip(Me._chkSQLTransErr_2, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_2.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_2.Visible = False
		Me._txtTrnsErrQLStringFFN_2.AcceptsReturn = True
		Me._txtTrnsErrQLStringFFN_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsErrQLStringFFN_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsErrQLStringFFN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsErrQLStringFFN_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsErrQLStringFFN_2.Location = New System.Drawing.Point(8, 80)
		Me._txtTrnsErrQLStringFFN_2.MaxLength = 0
		Me._txtTrnsErrQLStringFFN_2.Name = "_txtTrnsErrQLStringFFN_2"
		Me._txtTrnsErrQLStringFFN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsErrQLStringFFN_2.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsErrQLStringFFN_2.TabIndex = 137
		Me._txtTrnsErrQLStringFFN_2.Tag = "txtTrnsErrQLStringFFN"
		ToolTip1.SetToolTip(Me._txtTrnsErrQLStringFFN_2, "(Gold Edition Or Better)(For Testing Only)")
		Me._txtTrnsErrQLStringFFN_2.Visible = False
		Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_10.Location = New System.Drawing.Point(8, 64)
		Me._lbl_10.Name = "_lbl_10"
		Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_10.Size = New System.Drawing.Size(185, 17)
		Me._lbl_10.TabIndex = 141
		Me._lbl_10.Text = "Error SQL File Name on Transaction"
		ToolTip1.SetToolTip(Me._lbl_10, "(For Testing Only)")
		Me._lbl_10.Visible = False
		Me._Frame6_2.BackColor = System.Drawing.SystemColors.Control
		Me._Frame6_2.Controls.Add(Me._txtFileOKSQLStringFFN_2)
		Me._Frame6_2.Controls.Add(Me._chkSQLFileOK_2)
		Me._Frame6_2.Controls.Add(Me._chkSQLFileErr_2)
		Me._Frame6_2.Controls.Add(Me._txtFileERRSQLStringFFN_2)
		Me._Frame6_2.Controls.Add(Me._lbl_9)
		Me._Frame6_2.Controls.Add(Me._lbl_8)
		Me._Frame6_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame6_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame6_2.Location = New System.Drawing.Point(384, 272)
		Me._Frame6_2.Name = "_Frame6_2"
		Me._Frame6_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_2.Size = New System.Drawing.Size(385, 113)
		Me._Frame6_2.TabIndex = 129
		Me._Frame6_2.TabStop = False
		Me._Frame6_2.Text = "Do when all transactions are completed"
		ToolTip1.SetToolTip(Me._Frame6_2, "(For Testing Only)")
		Me._Frame6_2.Visible = False
		Me._txtFileOKSQLStringFFN_2.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_2.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_2.MaxLength = 0
		Me._txtFileOKSQLStringFFN_2.Name = "_txtFileOKSQLStringFFN_2"
		Me._txtFileOKSQLStringFFN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_2.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_2.TabIndex = 133
		Me._txtFileOKSQLStringFFN_2.Tag = "txtFileOKSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_2, "(Gold Edition Or Better)")
		Me._chkSQLFileOK_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_2.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_2.Name = "_chkSQLFileOK_2"
		Me._chkSQLFileOK_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_2.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_2.TabIndex = 132
		Me._chkSQLFileOK_2.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_2.Text = "SQL Update if NO errors"
		ToolTip1.SetToolTip(Me._chkSQLFileOK_2, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_2.UseVisualStyleBackColor = False
		Me._chkSQLFileErr_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileErr_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileErr_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileErr_2.Location = New System.Drawing.Point(184, 64)
		Me._chkSQLFileErr_2.Name = "_chkSQLFileErr_2"
		Me._chkSQLFileErr_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileErr_2.Size = New System.Drawing.Size(161, 17)
		Me._chkSQLFileErr_2.TabIndex = 131
		Me._chkSQLFileErr_2.Tag = "chkSQLFileErr"
		Me._chkSQLFileErr_2.Text = "SQL Update if ANY errors"
		ToolTip1.SetToolTip(Me._chkSQLFileErr_2, "Execute if ANY errors (Gold Edition or Better)")
		Me._chkSQLFileErr_2.UseVisualStyleBackColor = False
		Me._txtFileERRSQLStringFFN_2.AcceptsReturn = True
		Me._txtFileERRSQLStringFFN_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileERRSQLStringFFN_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileERRSQLStringFFN_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileERRSQLStringFFN_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileERRSQLStringFFN_2.Location = New System.Drawing.Point(8, 80)
		Me._txtFileERRSQLStringFFN_2.MaxLength = 0
		Me._txtFileERRSQLStringFFN_2.Name = "_txtFileERRSQLStringFFN_2"
		Me._txtFileERRSQLStringFFN_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileERRSQLStringFFN_2.Size = New System.Drawing.Size(361, 20)
		Me._txtFileERRSQLStringFFN_2.TabIndex = 130
		Me._txtFileERRSQLStringFFN_2.Tag = "txtFileERRSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_2, "(Gold Edition Or Better)")
		Me._lbl_9.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_9.Location = New System.Drawing.Point(8, 16)
		Me._lbl_9.Name = "_lbl_9"
		Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_9.Size = New System.Drawing.Size(169, 17)
		Me._lbl_9.TabIndex = 135
		Me._lbl_9.Text = "SQL File Name if NO errors"
		Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_8.Location = New System.Drawing.Point(8, 64)
		Me._lbl_8.Name = "_lbl_8"
		Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_8.Size = New System.Drawing.Size(265, 17)
		Me._lbl_8.TabIndex = 134
		Me._lbl_8.Text = "SQL File Name if there ARE errors"
		ToolTip1.SetToolTip(Me._lbl_8, "(For Testing Only)")
		Me._txtResetSQLFile_2.AcceptsReturn = True
		Me._txtResetSQLFile_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtResetSQLFile_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtResetSQLFile_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtResetSQLFile_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtResetSQLFile_2.Location = New System.Drawing.Point(8, 16)
		Me._txtResetSQLFile_2.MaxLength = 0
		Me._txtResetSQLFile_2.Name = "_txtResetSQLFile_2"
		Me._txtResetSQLFile_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtResetSQLFile_2.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._txtResetSQLFile_2.Size = New System.Drawing.Size(393, 20)
		Me._txtResetSQLFile_2.TabIndex = 128
		Me._txtResetSQLFile_2.Tag = "txtResetSQLFile"
		ToolTip1.SetToolTip(Me._txtResetSQLFile_2, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better)")
		Me._txtResetSQLFile_2.WordWrap = False
		Me._optDownloadItemsOnly_3.BackColor = System.Drawing.SystemColors.Control
		Me._optDownloadItemsOnly_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDownloadItemsOnly_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDownloadItemsOnly_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDownloadItemsOnly_3.Location = New System.Drawing.Point(8, 120)
		Me._optDownloadItemsOnly_3.Name = "_optDownloadItemsOnly_3"
		Me._optDownloadItemsOnly_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDownloadItemsOnly_3.Size = New System.Drawing.Size(129, 17)
		Me._optDownloadItemsOnly_3.TabIndex = 214
		Me._optDownloadItemsOnly_3.TabStop = True
		Me._optDownloadItemsOnly_3.Tag = "optDownloadItemsOnly"
		Me._optDownloadItemsOnly_3.Text = "Download Items Only"
		ToolTip1.SetToolTip(Me._optDownloadItemsOnly_3, "(Silver Edition or Better)")
		Me._optDownloadItemsOnly_3.UseVisualStyleBackColor = False
		Me._chkValidateOrderNoRange_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkValidateOrderNoRange_3.Checked = True
		Me._chkValidateOrderNoRange_3.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkValidateOrderNoRange_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkValidateOrderNoRange_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkValidateOrderNoRange_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkValidateOrderNoRange_3.Location = New System.Drawing.Point(256, 144)
		Me._chkValidateOrderNoRange_3.Name = "_chkValidateOrderNoRange_3"
		Me._chkValidateOrderNoRange_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkValidateOrderNoRange_3.Size = New System.Drawing.Size(177, 17)
		Me._chkValidateOrderNoRange_3.TabIndex = 213
		Me._chkValidateOrderNoRange_3.Tag = "chkValidateOrderNoRange"
		Me._chkValidateOrderNoRange_3.Text = "Validate Order No/ID Range"
		ToolTip1.SetToolTip(Me._chkValidateOrderNoRange_3, "Validate that to > from order no")
		Me._chkValidateOrderNoRange_3.UseVisualStyleBackColor = False
		Me._optOrderRange_3.BackColor = System.Drawing.SystemColors.Control
		Me._optOrderRange_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOrderRange_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOrderRange_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOrderRange_3.Location = New System.Drawing.Point(320, 24)
		Me._optOrderRange_3.Name = "_optOrderRange_3"
		Me._optOrderRange_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOrderRange_3.Size = New System.Drawing.Size(113, 17)
		Me._optOrderRange_3.TabIndex = 211
		Me._optOrderRange_3.TabStop = True
		Me._optOrderRange_3.Tag = "optOrderRange"
		Me._optOrderRange_3.Text = "Order No. Range"
		ToolTip1.SetToolTip(Me._optOrderRange_3, "Range of order numbers.")
		Me._optOrderRange_3.UseVisualStyleBackColor = False
		Me._txtLastOrder_3.AcceptsReturn = True
		Me._txtLastOrder_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrder_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrder_3.Enabled = False
		Me._txtLastOrder_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrder_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrder_3.Location = New System.Drawing.Point(8, 40)
		Me._txtLastOrder_3.MaxLength = 0
		Me._txtLastOrder_3.Name = "_txtLastOrder_3"
		Me._txtLastOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrder_3.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrder_3.TabIndex = 209
		Me._txtLastOrder_3.Tag = "txtLastOrder"
		ToolTip1.SetToolTip(Me._txtLastOrder_3, "Get order from this number. It will be updated automatically.")
		Me._txtToOrder_3.AcceptsReturn = True
		Me._txtToOrder_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrder_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrder_3.Enabled = False
		Me._txtToOrder_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrder_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrder_3.Location = New System.Drawing.Point(320, 64)
		Me._txtToOrder_3.MaxLength = 0
		Me._txtToOrder_3.Name = "_txtToOrder_3"
		Me._txtToOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrder_3.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrder_3.TabIndex = 208
		Me._txtToOrder_3.Tag = "txtToOrder"
		ToolTip1.SetToolTip(Me._txtToOrder_3, "To Order No.")
		Me._txtFromOrder_3.AcceptsReturn = True
		Me._txtFromOrder_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrder_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrder_3.Enabled = False
		Me._txtFromOrder_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrder_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrder_3.Location = New System.Drawing.Point(320, 40)
		Me._txtFromOrder_3.MaxLength = 0
		Me._txtFromOrder_3.Name = "_txtFromOrder_3"
		Me._txtFromOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrder_3.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrder_3.TabIndex = 207
		Me._txtFromOrder_3.Tag = "txtFromOrder"
		ToolTip1.SetToolTip(Me._txtFromOrder_3, "From Order No.")
		Me._optLastID_3.BackColor = System.Drawing.SystemColors.Control
		Me._optLastID_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastID_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastID_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastID_3.Location = New System.Drawing.Point(8, 66)
		Me._optLastID_3.Name = "_optLastID_3"
		Me._optLastID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastID_3.Size = New System.Drawing.Size(113, 19)
		Me._optLastID_3.TabIndex = 204
		Me._optLastID_3.TabStop = True
		Me._optLastID_3.Tag = "optLastID"
		Me._optLastID_3.Text = "Since Last ID "
		ToolTip1.SetToolTip(Me._optLastID_3, "This is the internal number used not the Order number")
		Me._optLastID_3.UseVisualStyleBackColor = False
		Me._txtLastOrderID_3.AcceptsReturn = True
		Me._txtLastOrderID_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrderID_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrderID_3.Enabled = False
		Me._txtLastOrderID_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrderID_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrderID_3.Location = New System.Drawing.Point(8, 88)
		Me._txtLastOrderID_3.MaxLength = 0
		Me._txtLastOrderID_3.Name = "_txtLastOrderID_3"
		Me._txtLastOrderID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrderID_3.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrderID_3.TabIndex = 203
		Me._txtLastOrderID_3.Tag = "txtLastOrderID"
		ToolTip1.SetToolTip(Me._txtLastOrderID_3, "Get order from id number (not order #). It will be updated automatically.")
		Me._optIDRange_3.BackColor = System.Drawing.SystemColors.Control
		Me._optIDRange_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._optIDRange_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optIDRange_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optIDRange_3.Location = New System.Drawing.Point(162, 19)
		Me._optIDRange_3.Name = "_optIDRange_3"
		Me._optIDRange_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optIDRange_3.Size = New System.Drawing.Size(121, 15)
		Me._optIDRange_3.TabIndex = 202
		Me._optIDRange_3.TabStop = True
		Me._optIDRange_3.Tag = "optIDRange"
		Me._optIDRange_3.Text = "ID # Range"
		ToolTip1.SetToolTip(Me._optIDRange_3, "This is the internal number used not the Order number")
		Me._optIDRange_3.UseVisualStyleBackColor = False
		Me._txtFromOrderID_3.AcceptsReturn = True
		Me._txtFromOrderID_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrderID_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrderID_3.Enabled = False
		Me._txtFromOrderID_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrderID_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrderID_3.Location = New System.Drawing.Point(162, 37)
		Me._txtFromOrderID_3.MaxLength = 0
		Me._txtFromOrderID_3.Name = "_txtFromOrderID_3"
		Me._txtFromOrderID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrderID_3.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrderID_3.TabIndex = 201
		Me._txtFromOrderID_3.Tag = "txtFromOrderID"
		ToolTip1.SetToolTip(Me._txtFromOrderID_3, "From Order ID (NOT order number)")
		Me._txtToOrderID_3.AcceptsReturn = True
		Me._txtToOrderID_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrderID_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrderID_3.Enabled = False
		Me._txtToOrderID_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrderID_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrderID_3.Location = New System.Drawing.Point(162, 61)
		Me._txtToOrderID_3.MaxLength = 0
		Me._txtToOrderID_3.Name = "_txtToOrderID_3"
		Me._txtToOrderID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrderID_3.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrderID_3.TabIndex = 200
		Me._txtToOrderID_3.Tag = "txtToOrderID"
		ToolTip1.SetToolTip(Me._txtToOrderID_3, "To Order ID (NOT order number)")
		Me._txtTrnsNoPrefix_3.AcceptsReturn = True
		Me._txtTrnsNoPrefix_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_3.Location = New System.Drawing.Point(128, 32)
		Me._txtTrnsNoPrefix_3.MaxLength = 0
		Me._txtTrnsNoPrefix_3.Name = "_txtTrnsNoPrefix_3"
		Me._txtTrnsNoPrefix_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_3.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_3.TabIndex = 194
		ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_3, "This will be appended to the beginning of the QB transaction #.")
		Me._txtTrnsOKSQLStringFFN_3.AcceptsReturn = True
		Me._txtTrnsOKSQLStringFFN_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsOKSQLStringFFN_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsOKSQLStringFFN_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsOKSQLStringFFN_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsOKSQLStringFFN_3.Location = New System.Drawing.Point(8, 32)
		Me._txtTrnsOKSQLStringFFN_3.MaxLength = 0
		Me._txtTrnsOKSQLStringFFN_3.Name = "_txtTrnsOKSQLStringFFN_3"
		Me._txtTrnsOKSQLStringFFN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsOKSQLStringFFN_3.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsOKSQLStringFFN_3.TabIndex = 190
		Me._txtTrnsOKSQLStringFFN_3.Tag = "txtTrnsOKSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_3, "(Gold Edition Or Better)(Pro Version)")
		Me._chkSQLTransOK_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransOK_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransOK_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransOK_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransOK_3.Location = New System.Drawing.Point(208, 16)
		Me._chkSQLTransOK_3.Name = "_chkSQLTransOK_3"
		Me._chkSQLTransOK_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransOK_3.Size = New System.Drawing.Size(153, 17)
		Me._chkSQLTransOK_3.TabIndex = 189
		Me._chkSQLTransOK_3.Tag = "chkSQLTransOK"
		Me._chkSQLTransOK_3.Text = "Use Order Flagging"
		ToolTip1.SetToolTip(Me._chkSQLTransOK_3, "Flag order as Imported  upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_3.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_3.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_3.Name = "_chkSQLTransErr_3"
		Me._chkSQLTransErr_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_3.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_3.TabIndex = 188
		Me._chkSQLTransErr_3.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_3.Text = "Do SQL if Trans had error"
		ToolTip1.SetToolTip(Me._chkSQLTransErr_3, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_3.UseVisualStyleBackColor = False
		Me._txtTrnsErrQLStringFFN_3.AcceptsReturn = True
		Me._txtTrnsErrQLStringFFN_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsErrQLStringFFN_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsErrQLStringFFN_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsErrQLStringFFN_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsErrQLStringFFN_3.Location = New System.Drawing.Point(8, 80)
		Me._txtTrnsErrQLStringFFN_3.MaxLength = 0
		Me._txtTrnsErrQLStringFFN_3.Name = "_txtTrnsErrQLStringFFN_3"
		Me._txtTrnsErrQLStringFFN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsErrQLStringFFN_3.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsErrQLStringFFN_3.TabIndex = 187
		Me._txtTrnsErrQLStringFFN_3.Tag = "txtTrnsErrQLStringFFN"
		ToolTip1.SetToolTip(Me._txtTrnsErrQLStringFFN_3, "(Gold Edition Or Better)(For Testing Only)")
		Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_16.Location = New System.Drawing.Point(8, 64)
		Me._lbl_16.Name = "_lbl_16"
		Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_16.Size = New System.Drawing.Size(185, 17)
		Me._lbl_16.TabIndex = 191
		Me._lbl_16.Text = "Error SQL File Name on Transaction"
		ToolTip1.SetToolTip(Me._lbl_16, "(For Testing Only)")
		Me._Frame6_3.BackColor = System.Drawing.SystemColors.Control
		Me._Frame6_3.Controls.Add(Me._txtFileOKSQLStringFFN_3)
		Me._Frame6_3.Controls.Add(Me._chkSQLFileOK_3)
		Me._Frame6_3.Controls.Add(Me._chkSQLFileErr_3)
		Me._Frame6_3.Controls.Add(Me._txtFileERRSQLStringFFN_3)
		Me._Frame6_3.Controls.Add(Me._lbl_15)
		Me._Frame6_3.Controls.Add(Me._lbl_14)
		Me._Frame6_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame6_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame6_3.Location = New System.Drawing.Point(384, 272)
		Me._Frame6_3.Name = "_Frame6_3"
		Me._Frame6_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_3.Size = New System.Drawing.Size(385, 113)
		Me._Frame6_3.TabIndex = 179
		Me._Frame6_3.TabStop = False
		Me._Frame6_3.Text = "Do when all transactions are completed"
		ToolTip1.SetToolTip(Me._Frame6_3, "(For Testing Only)")
		Me._Frame6_3.Visible = False
		Me._txtFileOKSQLStringFFN_3.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_3.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_3.MaxLength = 0
		Me._txtFileOKSQLStringFFN_3.Name = "_txtFileOKSQLStringFFN_3"
		Me._txtFileOKSQLStringFFN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_3.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_3.TabIndex = 183
		Me._txtFileOKSQLStringFFN_3.Tag = "txtFileOKSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_3, "(Gold Edition Or Better)")
		Me._chkSQLFileOK_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_3.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_3.Name = "_chkSQLFileOK_3"
		Me._chkSQLFileOK_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_3.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_3.TabIndex = 182
		Me._chkSQLFileOK_3.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_3.Text = "SQL Update if NO errors"
		ToolTip1.SetToolTip(Me._chkSQLFileOK_3, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_3.UseVisualStyleBackColor = False
		Me._chkSQLFileErr_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileErr_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileErr_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileErr_3.Location = New System.Drawing.Point(184, 64)
		Me._chkSQLFileErr_3.Name = "_chkSQLFileErr_3"
		Me._chkSQLFileErr_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileErr_3.Size = New System.Drawing.Size(161, 17)
		Me._chkSQLFileErr_3.TabIndex = 181
		Me._chkSQLFileErr_3.Tag = "chkSQLFileErr"
		Me._chkSQLFileErr_3.Text = "SQL Update if ANY errors"
		ToolTip1.SetToolTip(Me._chkSQLFileErr_3, "Execute if ANY errors (Gold Edition or Better)")
		Me._chkSQLFileErr_3.UseVisualStyleBackColor = False
		Me._txtFileERRSQLStringFFN_3.AcceptsReturn = True
		Me._txtFileERRSQLStringFFN_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileERRSQLStringFFN_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileERRSQLStringFFN_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileERRSQLStringFFN_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileERRSQLStringFFN_3.Location = New System.Drawing.Point(8, 80)
		Me._txtFileERRSQLStringFFN_3.MaxLength = 0
		Me._txtFileERRSQLStringFFN_3.Name = "_txtFileERRSQLStringFFN_3"
		Me._txtFileERRSQLStringFFN_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileERRSQLStringFFN_3.Size = New System.Drawing.Size(361, 20)
		Me._txtFileERRSQLStringFFN_3.TabIndex = 180
		Me._txtFileERRSQLStringFFN_3.Tag = "txtFileERRSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtFileERRSQLStringFFN_3, "(Gold Edition Or Better)")
		Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_15.Location = New System.Drawing.Point(8, 16)
		Me._lbl_15.Name = "_lbl_15"
		Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_15.Size = New System.Drawing.Size(169, 17)
		Me._lbl_15.TabIndex = 185
		Me._lbl_15.Text = "SQL File Name if NO errors"
		Me._lbl_14.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_14.Location = New System.Drawing.Point(8, 64)
		Me._lbl_14.Name = "_lbl_14"
		Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_14.Size = New System.Drawing.Size(265, 17)
		Me._lbl_14.TabIndex = 184
		Me._lbl_14.Text = "SQL File Name if there ARE errors"
		ToolTip1.SetToolTip(Me._lbl_14, "(For Testing Only)")
		Me._txtResetSQLFile_3.AcceptsReturn = True
		Me._txtResetSQLFile_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtResetSQLFile_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtResetSQLFile_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtResetSQLFile_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtResetSQLFile_3.Location = New System.Drawing.Point(8, 16)
		Me._txtResetSQLFile_3.MaxLength = 0
		Me._txtResetSQLFile_3.Name = "_txtResetSQLFile_3"
		Me._txtResetSQLFile_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtResetSQLFile_3.ScrollBars = System.Windows.Forms.ScrollBars.Both
		Me._txtResetSQLFile_3.Size = New System.Drawing.Size(393, 20)
		Me._txtResetSQLFile_3.TabIndex = 178
		Me._txtResetSQLFile_3.Tag = "txtResetSQLFile"
		ToolTip1.SetToolTip(Me._txtResetSQLFile_3, "Will be issued fit the Reset Database button is depreseed (Gold Edition or Better)")
		Me._txtResetSQLFile_3.WordWrap = False
		Me._optDownloadItemsOnly_4.BackColor = System.Drawing.SystemColors.Control
		Me._optDownloadItemsOnly_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDownloadItemsOnly_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDownloadItemsOnly_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDownloadItemsOnly_4.Location = New System.Drawing.Point(8, 120)
		Me._optDownloadItemsOnly_4.Name = "_optDownloadItemsOnly_4"
		Me._optDownloadItemsOnly_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDownloadItemsOnly_4.Size = New System.Drawing.Size(129, 17)
		Me._optDownloadItemsOnly_4.TabIndex = 264
		Me._optDownloadItemsOnly_4.TabStop = True
		Me._optDownloadItemsOnly_4.Tag = "optDownloadItemsOnly"
		Me._optDownloadItemsOnly_4.Text = "Download Items Only"
		ToolTip1.SetToolTip(Me._optDownloadItemsOnly_4, "(Silver Edition or Better)")
		Me._optDownloadItemsOnly_4.UseVisualStyleBackColor = False
		Me._chkValidateOrderNoRange_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkValidateOrderNoRange_4.Checked = True
		Me._chkValidateOrderNoRange_4.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkValidateOrderNoRange_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkValidateOrderNoRange_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkValidateOrderNoRange_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkValidateOrderNoRange_4.Location = New System.Drawing.Point(256, 144)
		Me._chkValidateOrderNoRange_4.Name = "_chkValidateOrderNoRange_4"
		Me._chkValidateOrderNoRange_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkValidateOrderNoRange_4.Size = New System.Drawing.Size(177, 17)
		Me._chkValidateOrderNoRange_4.TabIndex = 263
		Me._chkValidateOrderNoRange_4.Tag = "chkValidateOrderNoRange"
		Me._chkValidateOrderNoRange_4.Text = "Validate Order No/ID Range"
		ToolTip1.SetToolTip(Me._chkValidateOrderNoRange_4, "Validate that to > from order no")
		Me._chkValidateOrderNoRange_4.UseVisualStyleBackColor = False
		Me._optOrderRange_4.BackColor = System.Drawing.SystemColors.Control
		Me._optOrderRange_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optOrderRange_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optOrderRange_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optOrderRange_4.Location = New System.Drawing.Point(320, 24)
		Me._optOrderRange_4.Name = "_optOrderRange_4"
		Me._optOrderRange_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optOrderRange_4.Size = New System.Drawing.Size(113, 17)
		Me._optOrderRange_4.TabIndex = 261
		Me._optOrderRange_4.TabStop = True
		Me._optOrderRange_4.Tag = "optOrderRange"
		Me._optOrderRange_4.Text = "Order No. Range"
		ToolTip1.SetToolTip(Me._optOrderRange_4, "Range of order numbers.")
		Me._optOrderRange_4.UseVisualStyleBackColor = False
		Me._txtLastOrder_4.AcceptsReturn = True
		Me._txtLastOrder_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrder_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrder_4.Enabled = False
		Me._txtLastOrder_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrder_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrder_4.Location = New System.Drawing.Point(8, 40)
		Me._txtLastOrder_4.MaxLength = 0
		Me._txtLastOrder_4.Name = "_txtLastOrder_4"
		Me._txtLastOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrder_4.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrder_4.TabIndex = 259
		Me._txtLastOrder_4.Tag = "txtLastOrder"
		ToolTip1.SetToolTip(Me._txtLastOrder_4, "Get order from this number. It will be updated automatically.")
		Me._txtToOrder_4.AcceptsReturn = True
		Me._txtToOrder_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrder_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrder_4.Enabled = False
		Me._txtToOrder_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrder_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrder_4.Location = New System.Drawing.Point(321, 64)
		Me._txtToOrder_4.MaxLength = 0
		Me._txtToOrder_4.Name = "_txtToOrder_4"
		Me._txtToOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrder_4.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrder_4.TabIndex = 258
		Me._txtToOrder_4.Tag = "txtToOrder"
		ToolTip1.SetToolTip(Me._txtToOrder_4, "To Order No.")
		Me._txtFromOrder_4.AcceptsReturn = True
		Me._txtFromOrder_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrder_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrder_4.Enabled = False
		Me._txtFromOrder_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrder_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrder_4.Location = New System.Drawing.Point(320, 40)
		Me._txtFromOrder_4.MaxLength = 0
		Me._txtFromOrder_4.Name = "_txtFromOrder_4"
		Me._txtFromOrder_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrder_4.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrder_4.TabIndex = 257
		Me._txtFromOrder_4.Tag = "txtFromOrder"
		ToolTip1.SetToolTip(Me._txtFromOrder_4, "From Order No.")
		Me._optLastID_4.BackColor = System.Drawing.SystemColors.Control
		Me._optLastID_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optLastID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optLastID_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optLastID_4.Location = New System.Drawing.Point(8, 72)
		Me._optLastID_4.Name = "_optLastID_4"
		Me._optLastID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optLastID_4.Size = New System.Drawing.Size(113, 13)
		Me._optLastID_4.TabIndex = 254
		Me._optLastID_4.TabStop = True
		Me._optLastID_4.Tag = "optLastID"
		Me._optLastID_4.Text = "Since Last ID "
		ToolTip1.SetToolTip(Me._optLastID_4, "This is the internal number used not the Order number")
		Me._optLastID_4.UseVisualStyleBackColor = False
		Me._txtLastOrderID_4.AcceptsReturn = True
		Me._txtLastOrderID_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtLastOrderID_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtLastOrderID_4.Enabled = False
		Me._txtLastOrderID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtLastOrderID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtLastOrderID_4.Location = New System.Drawing.Point(8, 88)
		Me._txtLastOrderID_4.MaxLength = 0
		Me._txtLastOrderID_4.Name = "_txtLastOrderID_4"
		Me._txtLastOrderID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtLastOrderID_4.Size = New System.Drawing.Size(113, 20)
		Me._txtLastOrderID_4.TabIndex = 253
		Me._txtLastOrderID_4.Tag = "txtLastOrderID"
		ToolTip1.SetToolTip(Me._txtLastOrderID_4, "Get order from id number (not order #). It will be updated automatically.")
		Me._optIDRange_4.BackColor = System.Drawing.SystemColors.Control
		Me._optIDRange_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._optIDRange_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optIDRange_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optIDRange_4.Location = New System.Drawing.Point(162, 19)
		Me._optIDRange_4.Name = "_optIDRange_4"
		Me._optIDRange_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optIDRange_4.Size = New System.Drawing.Size(121, 17)
		Me._optIDRange_4.TabIndex = 252
		Me._optIDRange_4.TabStop = True
		Me._optIDRange_4.Tag = "optIDRange"
		Me._optIDRange_4.Text = "ID # Range"
		ToolTip1.SetToolTip(Me._optIDRange_4, "This is the internal number used not the Order number")
		Me._optIDRange_4.UseVisualStyleBackColor = False
		Me._txtFromOrderID_4.AcceptsReturn = True
		Me._txtFromOrderID_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtFromOrderID_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFromOrderID_4.Enabled = False
		Me._txtFromOrderID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFromOrderID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFromOrderID_4.Location = New System.Drawing.Point(152, 40)
		Me._txtFromOrderID_4.MaxLength = 0
		Me._txtFromOrderID_4.Name = "_txtFromOrderID_4"
		Me._txtFromOrderID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFromOrderID_4.Size = New System.Drawing.Size(113, 20)
		Me._txtFromOrderID_4.TabIndex = 251
		Me._txtFromOrderID_4.Tag = "txtFromOrderID"
		ToolTip1.SetToolTip(Me._txtFromOrderID_4, "From Order ID (NOT order number)")
		Me._txtToOrderID_4.AcceptsReturn = True
		Me._txtToOrderID_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtToOrderID_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtToOrderID_4.Enabled = False
		Me._txtToOrderID_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtToOrderID_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtToOrderID_4.Location = New System.Drawing.Point(152, 61)
		Me._txtToOrderID_4.MaxLength = 0
		Me._txtToOrderID_4.Name = "_txtToOrderID_4"
		Me._txtToOrderID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtToOrderID_4.Size = New System.Drawing.Size(113, 20)
		Me._txtToOrderID_4.TabIndex = 250
		Me._txtToOrderID_4.Tag = "txtToOrderID"
		ToolTip1.SetToolTip(Me._txtToOrderID_4, "To Order ID (NOT order number)")
		Me._txtTrnsNoPrefix_4.AcceptsReturn = True
		Me._txtTrnsNoPrefix_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsNoPrefix_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsNoPrefix_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsNoPrefix_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsNoPrefix_4.Location = New System.Drawing.Point(128, 32)
		Me._txtTrnsNoPrefix_4.MaxLength = 0
		Me._txtTrnsNoPrefix_4.Name = "_txtTrnsNoPrefix_4"
		Me._txtTrnsNoPrefix_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsNoPrefix_4.Size = New System.Drawing.Size(73, 20)
		Me._txtTrnsNoPrefix_4.TabIndex = 244
		ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_4, "This will be appended to the beginning of the QB transaction #.")
		Me._txtTrnsOKSQLStringFFN_4.AcceptsReturn = True
		Me._txtTrnsOKSQLStringFFN_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsOKSQLStringFFN_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsOKSQLStringFFN_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsOKSQLStringFFN_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsOKSQLStringFFN_4.Location = New System.Drawing.Point(8, 32)
		Me._txtTrnsOKSQLStringFFN_4.MaxLength = 0
		Me._txtTrnsOKSQLStringFFN_4.Name = "_txtTrnsOKSQLStringFFN_4"
		Me._txtTrnsOKSQLStringFFN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsOKSQLStringFFN_4.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsOKSQLStringFFN_4.TabIndex = 240
		Me._txtTrnsOKSQLStringFFN_4.Tag = "txtTrnsOKSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtTrnsOKSQLStringFFN_4, "(Gold Edition Or Better)(Pro Version)")
		Me._chkSQLTransOK_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransOK_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransOK_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransOK_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransOK_4.Location = New System.Drawing.Point(208, 16)
		Me._chkSQLTransOK_4.Name = "_chkSQLTransOK_4"
		Me._chkSQLTransOK_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransOK_4.Size = New System.Drawing.Size(153, 17)
		Me._chkSQLTransOK_4.TabIndex = 239
		Me._chkSQLTransOK_4.Tag = "chkSQLTransOK"
		Me._chkSQLTransOK_4.Text = "Use Order Flagging"
		ToolTip1.SetToolTip(Me._chkSQLTransOK_4, "Flag order as Imported  upon successful Transaction Creation (Gold Edition)")
		Me._chkSQLTransOK_4.UseVisualStyleBackColor = False
		Me._chkSQLTransErr_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLTransErr_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLTransErr_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLTransErr_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLTransErr_4.Location = New System.Drawing.Point(208, 64)
		Me._chkSQLTransErr_4.Name = "_chkSQLTransErr_4"
		Me._chkSQLTransErr_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLTransErr_4.Size = New System.Drawing.Size(145, 17)
		Me._chkSQLTransErr_4.TabIndex = 238
		Me._chkSQLTransErr_4.Tag = "chkSQLTransErr"
		Me._chkSQLTransErr_4.Text = "Do SQL if Trans had error"
		ToolTip1.SetToolTip(Me._chkSQLTransErr_4, "Execute upon successful Transaction Creation (For Testing Only)")
		Me._chkSQLTransErr_4.UseVisualStyleBackColor = False
		Me._txtTrnsErrQLStringFFN_4.AcceptsReturn = True
		Me._txtTrnsErrQLStringFFN_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtTrnsErrQLStringFFN_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTrnsErrQLStringFFN_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTrnsErrQLStringFFN_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtTrnsErrQLStringFFN_4.Location = New System.Drawing.Point(8, 80)
		Me._txtTrnsErrQLStringFFN_4.MaxLength = 0
		Me._txtTrnsErrQLStringFFN_4.Name = "_txtTrnsErrQLStringFFN_4"
		Me._txtTrnsErrQLStringFFN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTrnsErrQLStringFFN_4.Size = New System.Drawing.Size(361, 20)
		Me._txtTrnsErrQLStringFFN_4.TabIndex = 237
		Me._txtTrnsErrQLStringFFN_4.Tag = "txtTrnsErrQLStringFFN"
		ToolTip1.SetToolTip(Me._txtTrnsErrQLStringFFN_4, "(Gold Edition Or Better)(For Testing Only)")
		Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_22.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_22.Location = New System.Drawing.Point(8, 64)
		Me._lbl_22.Name = "_lbl_22"
		Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_22.Size = New System.Drawing.Size(185, 17)
		Me._lbl_22.TabIndex = 241
		Me._lbl_22.Text = "Error SQL File Name on Transaction"
		ToolTip1.SetToolTip(Me._lbl_22, "(For Testing Only)")
		Me._Frame6_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame6_4.Controls.Add(Me._txtFileOKSQLStringFFN_4)
		Me._Frame6_4.Controls.Add(Me._chkSQLFileOK_4)
		Me._Frame6_4.Controls.Add(Me._chkSQLFileErr_4)
		Me._Frame6_4.Controls.Add(Me._txtFileERRSQLStringFFN_4)
		Me._Frame6_4.Controls.Add(Me._lbl_21)
		Me._Frame6_4.Controls.Add(Me._lbl_20)
		Me._Frame6_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame6_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame6_4.Location = New System.Drawing.Point(384, 272)
		Me._Frame6_4.Name = "_Frame6_4"
		Me._Frame6_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame6_4.Size = New System.Drawing.Size(385, 113)
		Me._Frame6_4.TabIndex = 229
		Me._Frame6_4.TabStop = False
		Me._Frame6_4.Text = "Do when all transactions are completed"
		ToolTip1.SetToolTip(Me._Frame6_4, "(For Testing Only)")
		Me._txtFileOKSQLStringFFN_4.AcceptsReturn = True
		Me._txtFileOKSQLStringFFN_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtFileOKSQLStringFFN_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtFileOKSQLStringFFN_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtFileOKSQLStringFFN_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtFileOKSQLStringFFN_4.Location = New System.Drawing.Point(8, 32)
		Me._txtFileOKSQLStringFFN_4.MaxLength = 0
		Me._txtFileOKSQLStringFFN_4.Name = "_txtFileOKSQLStringFFN_4"
		Me._txtFileOKSQLStringFFN_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtFileOKSQLStringFFN_4.Size = New System.Drawing.Size(361, 20)
		Me._txtFileOKSQLStringFFN_4.TabIndex = 233
		Me._txtFileOKSQLStringFFN_4.Tag = "txtFileOKSQLStringFFN"
		ToolTip1.SetToolTip(Me._txtFileOKSQLStringFFN_4, "(Gold Edition Or Better)")
		Me._chkSQLFileOK_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileOK_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkSQLFileOK_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkSQLFileOK_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkSQLFileOK_4.Location = New System.Drawing.Point(184, 16)
		Me._chkSQLFileOK_4.Name = "_chkSQLFileOK_4"
		Me._chkSQLFileOK_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkSQLFileOK_4.Size = New System.Drawing.Size(137, 17)
		Me._chkSQLFileOK_4.TabIndex = 232
		Me._chkSQLFileOK_4.Tag = "chkSQLFileOK"
		Me._chkSQLFileOK_4.Text = "SQL Update if NO errors"
		ToolTip1.SetToolTip(Me._chkSQLFileOK_4, "Execute if no errors (Gold Edition or Better)")
		Me._chkSQLFileOK_4.UseVisualStyleBackColor = False
		Me._chkSQLFileErr_4.BackColor = System.Drawing.SystemColors.Control
		Me._chkSQLFileErr_4.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region
End Class
