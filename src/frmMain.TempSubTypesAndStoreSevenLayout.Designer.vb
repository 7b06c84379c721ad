Partial Class frmMain
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
		Me.optSalesOrderSubSales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optSalesOrderSubSales.Location = New System.Drawing.Point(10, 15)
		Me.optSalesOrderSubSales.Name = "optSalesOrderSubSales"
		Me.optSalesOrderSubSales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optSalesOrderSubSales.Size = New System.Drawing.Size(71, 16)
		Me.optSalesOrderSubSales.TabIndex = 217
		Me.optSalesOrderSubSales.TabStop = True
		Me.optSalesOrderSubSales.Tag = "optSalesOrderSubSales"
		Me.optSalesOrderSubSales.Text = "Sales"
		Me.optSalesOrderSubSales.UseVisualStyleBackColor = False
		Me.GroupBox2.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox2.Controls.Add(optTempSalesReceiptSubRefund)
		Me.GroupBox2.Controls.Add(optTempSalesReceiptSubPayIn)
		Me.GroupBox2.Controls.Add(optTempSalesReceiptSubPayout)
		Me.GroupBox2.Controls.Add(optTempSalesReceiptSubDeposit)
		Me.GroupBox2.Controls.Add(optTempSalesReceiptSubSales)
		Me.GroupBox2.Controls.Add(RadioButton9)
		Me.GroupBox2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox2.Location = New System.Drawing.Point(468, 19)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox2.Size = New System.Drawing.Size(137, 132)
		Me.GroupBox2.TabIndex = 509
		Me.GroupBox2.TabStop = False
		Me.GroupBox2.Text = "Sub Type"
		Me.ToolTip1.SetToolTip(Me.GroupBox2, "Select the Sub Type (Receipts)")
		Me.GroupBox2.Visible = False
		Me.optTempSalesReceiptSubRefund.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesReceiptSubRefund.Checked = True
		Me.optTempSalesReceiptSubRefund.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesReceiptSubRefund.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesReceiptSubRefund.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesReceiptSubRefund.Location = New System.Drawing.Point(10, 107)
		Me.optTempSalesReceiptSubRefund.Name = "optTempSalesReceiptSubRefund"
		Me.optTempSalesReceiptSubRefund.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesReceiptSubRefund.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesReceiptSubRefund.TabIndex = 221
		Me.optTempSalesReceiptSubRefund.TabStop = True
		Me.optTempSalesReceiptSubRefund.Tag = ""
		Me.optTempSalesReceiptSubRefund.Text = "Refund"
		Me.optTempSalesReceiptSubRefund.UseVisualStyleBackColor = False
		Me.optTempSalesReceiptSubRefund.Visible = False
		Me.optTempSalesReceiptSubPayIn.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesReceiptSubPayIn.Checked = True
		Me.optTempSalesReceiptSubPayIn.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesReceiptSubPayIn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesReceiptSubPayIn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesReceiptSubPayIn.Location = New System.Drawing.Point(10, 64)
		Me.optTempSalesReceiptSubPayIn.Name = "optTempSalesReceiptSubPayIn"
		Me.optTempSalesReceiptSubPayIn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesReceiptSubPayIn.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesReceiptSubPayIn.TabIndex = 220
		Me.optTempSalesReceiptSubPayIn.TabStop = True
		Me.optTempSalesReceiptSubPayIn.Tag = ""
		Me.optTempSalesReceiptSubPayIn.Text = "Payin"
		Me.optTempSalesReceiptSubPayIn.UseVisualStyleBackColor = False
		Me.optTempSalesReceiptSubPayIn.Visible = False
		Me.optTempSalesReceiptSubPayout.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesReceiptSubPayout.Checked = True
		Me.optTempSalesReceiptSubPayout.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesReceiptSubPayout.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesReceiptSubPayout.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesReceiptSubPayout.Location = New System.Drawing.Point(10, 50)
		Me.optTempSalesReceiptSubPayout.Name = "optTempSalesReceiptSubPayout"
		Me.optTempSalesReceiptSubPayout.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesReceiptSubPayout.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesReceiptSubPayout.TabIndex = 219
		Me.optTempSalesReceiptSubPayout.TabStop = True
		Me.optTempSalesReceiptSubPayout.Tag = ""
		Me.optTempSalesReceiptSubPayout.Text = "Payout"
		Me.optTempSalesReceiptSubPayout.UseVisualStyleBackColor = False
		Me.optTempSalesReceiptSubDeposit.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesReceiptSubDeposit.Checked = True
		Me.optTempSalesReceiptSubDeposit.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesReceiptSubDeposit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesReceiptSubDeposit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesReceiptSubDeposit.Location = New System.Drawing.Point(10, 33)
		Me.optTempSalesReceiptSubDeposit.Name = "optTempSalesReceiptSubDeposit"
		Me.optTempSalesReceiptSubDeposit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesReceiptSubDeposit.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesReceiptSubDeposit.TabIndex = 218
		Me.optTempSalesReceiptSubDeposit.TabStop = True
		Me.optTempSalesReceiptSubDeposit.Tag = ""
		Me.optTempSalesReceiptSubDeposit.Text = "Deposit"
		Me.optTempSalesReceiptSubDeposit.UseVisualStyleBackColor = False
		Me.optTempSalesReceiptSubSales.AccessibleRole = System.Windows.Forms.AccessibleRole.None
		Me.optTempSalesReceiptSubSales.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesReceiptSubSales.Checked = True
		Me.optTempSalesReceiptSubSales.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesReceiptSubSales.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesReceiptSubSales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesReceiptSubSales.Location = New System.Drawing.Point(10, 15)
		Me.optTempSalesReceiptSubSales.Name = "optTempSalesReceiptSubSales"
		Me.optTempSalesReceiptSubSales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesReceiptSubSales.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesReceiptSubSales.TabIndex = 217
		Me.optTempSalesReceiptSubSales.TabStop = True
		Me.optTempSalesReceiptSubSales.Tag = ""
		Me.optTempSalesReceiptSubSales.Text = "Sales"
		Me.optTempSalesReceiptSubSales.UseVisualStyleBackColor = False
		Me.RadioButton9.Appearance = System.Windows.Forms.Appearance.Button
		Me.RadioButton9.BackColor = System.Drawing.SystemColors.Control
		Me.RadioButton9.Checked = True
		Me.RadioButton9.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadioButton9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.RadioButton9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadioButton9.Location = New System.Drawing.Point(16, 84)
		Me.RadioButton9.Name = "RadioButton9"
		Me.RadioButton9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadioButton9.Size = New System.Drawing.Size(121, 17)
		Me.RadioButton9.TabIndex = 216
		Me.RadioButton9.TabStop = True
		Me.RadioButton9.Tag = "optSalesReceiptSubReturn"
		Me.RadioButton9.Text = "Return"
		Me.RadioButton9.UseVisualStyleBackColor = False
		Me.RadioButton9.Visible = False
		Me.GroupBox3.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox3.Controls.Add(optTempSalesOrderSubWorkOrder)
		Me.GroupBox3.Controls.Add(optTempSalesOrderSubLayaway)
		Me.GroupBox3.Controls.Add(optTempSalesOrderSubSales)
		Me.GroupBox3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox3.Location = New System.Drawing.Point(611, 11)
		Me.GroupBox3.Name = "GroupBox3"
		Me.GroupBox3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox3.Size = New System.Drawing.Size(153, 132)
		Me.GroupBox3.TabIndex = 509
		Me.GroupBox3.TabStop = False
		Me.GroupBox3.Text = "Sub Type (Sales Orders)"
		Me.ToolTip1.SetToolTip(Me.GroupBox3, "Sub Type (Sales Orders)")
		Me.GroupBox3.Visible = False
		Me.optTempSalesOrderSubWorkOrder.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesOrderSubWorkOrder.Checked = True
		Me.optTempSalesOrderSubWorkOrder.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesOrderSubWorkOrder.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesOrderSubWorkOrder.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesOrderSubWorkOrder.Location = New System.Drawing.Point(10, 50)
		Me.optTempSalesOrderSubWorkOrder.Name = "optTempSalesOrderSubWorkOrder"
		Me.optTempSalesOrderSubWorkOrder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesOrderSubWorkOrder.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesOrderSubWorkOrder.TabIndex = 219
		Me.optTempSalesOrderSubWorkOrder.TabStop = True
		Me.optTempSalesOrderSubWorkOrder.Tag = ""
		Me.optTempSalesOrderSubWorkOrder.Text = "WorkOrder"
		Me.optTempSalesOrderSubWorkOrder.UseVisualStyleBackColor = False
		Me.optTempSalesOrderSubLayaway.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesOrderSubLayaway.Checked = True
		Me.optTempSalesOrderSubLayaway.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesOrderSubLayaway.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesOrderSubLayaway.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesOrderSubLayaway.Location = New System.Drawing.Point(10, 33)
		Me.optTempSalesOrderSubLayaway.Name = "optTempSalesOrderSubLayaway"
		Me.optTempSalesOrderSubLayaway.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesOrderSubLayaway.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesOrderSubLayaway.TabIndex = 218
		Me.optTempSalesOrderSubLayaway.TabStop = True
		Me.optTempSalesOrderSubLayaway.Tag = ""
		Me.optTempSalesOrderSubLayaway.Text = "Layaway"
		Me.optTempSalesOrderSubLayaway.UseVisualStyleBackColor = False
		Me.optTempSalesOrderSubSales.AccessibleRole = System.Windows.Forms.AccessibleRole.None
		Me.optTempSalesOrderSubSales.BackColor = System.Drawing.SystemColors.Control
		Me.optTempSalesOrderSubSales.Checked = True
		Me.optTempSalesOrderSubSales.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTempSalesOrderSubSales.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTempSalesOrderSubSales.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTempSalesOrderSubSales.Location = New System.Drawing.Point(10, 15)
		Me.optTempSalesOrderSubSales.Name = "optTempSalesOrderSubSales"
		Me.optTempSalesOrderSubSales.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTempSalesOrderSubSales.Size = New System.Drawing.Size(121, 17)
		Me.optTempSalesOrderSubSales.TabIndex = 217
		Me.optTempSalesOrderSubSales.TabStop = True
		Me.optTempSalesOrderSubSales.Tag = ""
		Me.optTempSalesOrderSubSales.Text = "Sales"
		Me.optTempSalesOrderSubSales.UseVisualStyleBackColor = False
		Me.cmdTest.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTest.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTest.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTest.Location = New System.Drawing.Point(879, 590)
		Me.cmdTest.Name = "cmdTest"
		Me.cmdTest.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTest.Size = New System.Drawing.Size(73, 33)
		Me.cmdTest.TabIndex = 224
		Me.cmdTest.Tag = "\(For Testing Only)"
		Me.cmdTest.Text = "Test "
		Me.ToolTip1.SetToolTip(Me.cmdTest, "Don't use (For Testing Only)")
		Me.cmdTest.UseVisualStyleBackColor = False
		Me.chkMarkPending.AutoSize = True
		Me.chkMarkPending.BackColor = System.Drawing.SystemColors.Control
		Me.chkMarkPending.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkMarkPending.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkMarkPending.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkMarkPending.Location = New System.Drawing.Point(623, 101)
		Me.chkMarkPending.Name = "chkMarkPending"
		Me.chkMarkPending.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkMarkPending.Size = New System.Drawing.Size(90, 18)
		Me.chkMarkPending.TabIndex = 130
		Me.chkMarkPending.Tag = "chkMarkPending \ (For Testing Only)"
		Me.chkMarkPending.Text = "Mark Pending"
		Me.ToolTip1.SetToolTip(Me.chkMarkPending, "(For Testing Only)")
		Me.chkMarkPending.UseVisualStyleBackColor = False
		Me.chkUpdateCust.BackColor = System.Drawing.SystemColors.Control
		Me.chkUpdateCust.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUpdateCust.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUpdateCust.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUpdateCust.Location = New System.Drawing.Point(564, 351)
		Me.chkUpdateCust.Name = "chkUpdateCust"
		Me.chkUpdateCust.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUpdateCust.Size = New System.Drawing.Size(177, 20)
		Me.chkUpdateCust.TabIndex = 133
		Me.chkUpdateCust.Tag = "chkUpdateCust"
		Me.chkUpdateCust.Text = "Update Customer"
		Me.ToolTip1.SetToolTip(Me.chkUpdateCust, "If existing then modify")
		Me.chkUpdateCust.UseVisualStyleBackColor = False
		Me.chkUpdateCustCC.BackColor = System.Drawing.SystemColors.Control
		Me.chkUpdateCustCC.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUpdateCustCC.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUpdateCustCC.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUpdateCustCC.Location = New System.Drawing.Point(564, 368)
		Me.chkUpdateCustCC.Name = "chkUpdateCustCC"
		Me.chkUpdateCustCC.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUpdateCustCC.Size = New System.Drawing.Size(177, 17)
		Me.chkUpdateCustCC.TabIndex = 134
		Me.chkUpdateCustCC.Tag = "chkUpdateCustCC"
		Me.chkUpdateCustCC.Text = "Update Cust Credit Card Info"
		Me.ToolTip1.SetToolTip(Me.chkUpdateCustCC, "Requires Special Credit Authority in Integrated Applications in Preferences. (Pr" & "o Version Only)")
		Me.chkUpdateCustCC.UseVisualStyleBackColor = False
		Me.grpCustomersNew.Controls.Add(cboItemsParent)
		Me.grpCustomersNew.Controls.Add(chkItemsParentNewOnly)
		Me.grpCustomersNew.Location = New System.Drawing.Point(412, 383)
		Me.grpCustomersNew.Name = "grpCustomersNew"
		Me.grpCustomersNew.Size = New System.Drawing.Size(411, 60)
		Me.grpCustomersNew.TabIndex = 513
		Me.grpCustomersNew.TabStop = False
		Me.grpCustomersNew.Tag = "\ (For Testing Only)"
		Me.grpCustomersNew.Text = "New Customer Settings"
		Me.ToolTip1.SetToolTip(Me.grpCustomersNew, " (For Testing Only)")
		Me.chkQBPOSPractice.AutoSize = True
		Me.chkQBPOSPractice.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkQBPOSPractice.Location = New System.Drawing.Point(498, 106)
		Me.chkQBPOSPractice.Name = "chkQBPOSPractice"
		Me.chkQBPOSPractice.Size = New System.Drawing.Size(104, 18)
		Me.chkQBPOSPractice.TabIndex = 509
		Me.chkQBPOSPractice.Tag = "chkQBPOSPractice \ (For Testing Only)"
		Me.chkQBPOSPractice.Text = "QBPOS Practice"
		Me.ToolTip1.SetToolTip(Me.chkQBPOSPractice, "(For Testing Only)")
		Me.chkQBPOSPractice.UseVisualStyleBackColor = True
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(582, 16)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(198, 14)
		Me.Label9.TabIndex = 138
		Me.Label9.Text = "Item / Option Concatenation  Characters"
		Me.ToolTip1.SetToolTip(Me.Label9, "This value will be put between the item name and any options")
		Me.chkUsePaymentInfo.BackColor = System.Drawing.SystemColors.Control
		Me.chkUsePaymentInfo.Checked = True
		Me.chkUsePaymentInfo.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkUsePaymentInfo.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUsePaymentInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUsePaymentInfo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUsePaymentInfo.Location = New System.Drawing.Point(8, 16)
		Me.chkUsePaymentInfo.Name = "chkUsePaymentInfo"
		Me.chkUsePaymentInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUsePaymentInfo.Size = New System.Drawing.Size(145, 25)
		Me.chkUsePaymentInfo.TabIndex = 128
		Me.chkUsePaymentInfo.Tag = "chkUsePaymentInfo"
		Me.chkUsePaymentInfo.Text = "Use Payment Info In File"
		Me.ToolTip1.SetToolTip(Me.chkUsePaymentInfo, "Uses the Payment info, if present, from the input. Otherwise assume it has been p" & "aid.")
		Me.chkUsePaymentInfo.UseVisualStyleBackColor = False
		Me.cboSOStatus.FormattingEnabled = True
		Me.cboSOStatus.Items.AddRange(New Object(){"OPEN", "CLOSED"})
		Me.cboSOStatus.Location = New System.Drawing.Point(271, 59)
		Me.cboSOStatus.Name = "cboSOStatus"
		Me.cboSOStatus.Size = New System.Drawing.Size(141, 22)
		Me.cboSOStatus.TabIndex = 464
		Me.cboSOStatus.Tag = "cboSOStatus"
		Me.ToolTip1.SetToolTip(Me.cboSOStatus, "Sales Order Status = OPEN / CLOSED")
		Me.chkRedoIfRowsAffectedIf0.AutoSize = True
		Me.chkRedoIfRowsAffectedIf0.BackColor = System.Drawing.SystemColors.Control
		Me.chkRedoIfRowsAffectedIf0.Checked = True
		Me.chkRedoIfRowsAffectedIf0.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkRedoIfRowsAffectedIf0.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkRedoIfRowsAffectedIf0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkRedoIfRowsAffectedIf0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkRedoIfRowsAffectedIf0.Location = New System.Drawing.Point(297, 144)
		Me.chkRedoIfRowsAffectedIf0.Name = "chkRedoIfRowsAffectedIf0"
		Me.chkRedoIfRowsAffectedIf0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkRedoIfRowsAffectedIf0.Size = New System.Drawing.Size(339, 18)
		Me.chkRedoIfRowsAffectedIf0.TabIndex = 467
		Me.chkRedoIfRowsAffectedIf0.Tag = "chkRedoIfRowsAffectedIf0"
		Me.chkRedoIfRowsAffectedIf0.Text = "Retry Sync Flag if order count is 0 (will wait 2 secs before retry)"
		Me.ToolTip1.SetToolTip(Me.chkRedoIfRowsAffectedIf0, "If the Rows (Orders) affected by setting the imported flag is zero this will retry" & " it.")
		Me.chkRedoIfRowsAffectedIf0.UseVisualStyleBackColor = False
		Me.chkRedoIfRowsAffectedIf0.Visible = False
		Me.cboItemOverage.FormattingEnabled = True
		Me.cboItemOverage.Location = New System.Drawing.Point(93, 43)
		Me.cboItemOverage.Name = "cboItemOverage"
		Me.cboItemOverage.Size = New System.Drawing.Size(221, 22)
		Me.cboItemOverage.TabIndex = 468
		Me.cboItemOverage.Tag = "cboItemOverage"
		Me.ToolTip1.SetToolTip(Me.cboItemOverage, "Creates a LINE item with Amount OVER the calcualted order amount.  This is also u" & "sed to auto adjust a Not in Balance error. (Gold Edition or Better)")
		Me.cboItemShortage.FormattingEnabled = True
		Me.cboItemShortage.Location = New System.Drawing.Point(501, 102)
		Me.cboItemShortage.Name = "cboItemShortage"
		Me.cboItemShortage.Size = New System.Drawing.Size(196, 22)
		Me.cboItemShortage.TabIndex = 469
		Me.cboItemShortage.Tag = "cboItemShortage"
		Me.ToolTip1.SetToolTip(Me.cboItemShortage, "Creates a DISCOUNT LINE item with Amount UNDER the calcualted order amount (Gold " & "Edition or Better) (For Testing Only)")
		Me.chkShortageIsShipping.BackColor = System.Drawing.SystemColors.Control
		Me.chkShortageIsShipping.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShortageIsShipping.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkShortageIsShipping.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShortageIsShipping.Location = New System.Drawing.Point(476, 82)
		Me.chkShortageIsShipping.Name = "chkShortageIsShipping"
		Me.chkShortageIsShipping.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShortageIsShipping.Size = New System.Drawing.Size(183, 22)
		Me.chkShortageIsShipping.TabIndex = 471
		Me.chkShortageIsShipping.Tag = "chkShortageIsShipping"
		Me.chkShortageIsShipping.Text = "Shortage Amount is Shipping"
		Me.ToolTip1.SetToolTip(Me.chkShortageIsShipping, "Shortage Amount will be added to Shipping Charges")
		Me.chkShortageIsShipping.UseVisualStyleBackColor = False
		Me.chkShortageIsShipping.Visible = False
		Me.optQBPOSNameIfDupAsk.AutoSize = True
		Me.optQBPOSNameIfDupAsk.Location = New System.Drawing.Point(94, 19)
		Me.optQBPOSNameIfDupAsk.Name = "optQBPOSNameIfDupAsk"
		Me.optQBPOSNameIfDupAsk.Size = New System.Drawing.Size(44, 18)
		Me.optQBPOSNameIfDupAsk.TabIndex = 16
		Me.optQBPOSNameIfDupAsk.Tag = "optQBPOSNameIfDupAsk"
		Me.optQBPOSNameIfDupAsk.Text = "Ask"
		Me.ToolTip1.SetToolTip(Me.optQBPOSNameIfDupAsk, "Will ask for which to use")
		Me.optQBPOSNameIfDupAsk.UseVisualStyleBackColor = True
		Me.PB.Location = New System.Drawing.Point(9, 660)
		Me.PB.Name = "PB"
		Me.PB.Size = New System.Drawing.Size(873, 10)
		Me.PB.TabIndex = 242
		Me.ToolTip1.SetToolTip(Me.PB, "(For Testing Only)")
		Me.txtSOClosedStatus.Location = New System.Drawing.Point(466, 86)
		Me.txtSOClosedStatus.Name = "txtSOClosedStatus"
		Me.txtSOClosedStatus.Size = New System.Drawing.Size(98, 20)
		Me.txtSOClosedStatus.TabIndex = 472
		Me.txtSOClosedStatus.Tag = "txtSOClosedStatus"
		Me.txtSOClosedStatus.Text = "Closed"
		Me.ToolTip1.SetToolTip(Me.txtSOClosedStatus, "Set to what your closed order status is")
		Me._chks_0.AutoSize = True
		Me._chks_0.BackColor = System.Drawing.SystemColors.Control
		Me._chks_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_0.Location = New System.Drawing.Point(672, 366)
		Me._chks_0.Name = "_chks_0"
		Me._chks_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_0.Size = New System.Drawing.Size(49, 18)
		Me._chks_0.TabIndex = 512
		Me._chks_0.Tag = ""
		Me._chks_0.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_0, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_0.UseVisualStyleBackColor = False
		Me._chks_1.AutoSize = True
		Me._chks_1.BackColor = System.Drawing.SystemColors.Control
		Me._chks_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_1.Location = New System.Drawing.Point(672, 385)
		Me._chks_1.Name = "_chks_1"
		Me._chks_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_1.Size = New System.Drawing.Size(49, 18)
		Me._chks_1.TabIndex = 513
		Me._chks_1.Tag = ""
		Me._chks_1.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_1, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_1.UseVisualStyleBackColor = False
		Me._chks_2.AutoSize = True
		Me._chks_2.BackColor = System.Drawing.SystemColors.Control
		Me._chks_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_2.Location = New System.Drawing.Point(672, 409)
		Me._chks_2.Name = "_chks_2"
		Me._chks_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_2.Size = New System.Drawing.Size(49, 18)
		Me._chks_2.TabIndex = 514
		Me._chks_2.Tag = ""
		Me._chks_2.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_2, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_2.UseVisualStyleBackColor = False
		Me._chks_3.AutoSize = True
		Me._chks_3.BackColor = System.Drawing.SystemColors.Control
		Me._chks_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_3.Location = New System.Drawing.Point(672, 433)
		Me._chks_3.Name = "_chks_3"
		Me._chks_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_3.Size = New System.Drawing.Size(49, 18)
		Me._chks_3.TabIndex = 515
		Me._chks_3.Tag = ""
		Me._chks_3.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_3, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_3.UseVisualStyleBackColor = False
		Me._chks_5.AutoSize = True
		Me._chks_5.BackColor = System.Drawing.SystemColors.Control
		Me._chks_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_5.Location = New System.Drawing.Point(737, 366)
		Me._chks_5.Name = "_chks_5"
		Me._chks_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_5.Size = New System.Drawing.Size(49, 18)
		Me._chks_5.TabIndex = 516
		Me._chks_5.Tag = ""
		Me._chks_5.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_5, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_5.UseVisualStyleBackColor = False
		Me._chks_6.AutoSize = True
		Me._chks_6.BackColor = System.Drawing.SystemColors.Control
		Me._chks_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_6.Location = New System.Drawing.Point(737, 390)
		Me._chks_6.Name = "_chks_6"
		Me._chks_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_6.Size = New System.Drawing.Size(49, 18)
		Me._chks_6.TabIndex = 517
		Me._chks_6.Tag = ""
		Me._chks_6.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_6, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_6.UseVisualStyleBackColor = False
		Me._chks_7.AutoSize = True
		Me._chks_7.BackColor = System.Drawing.SystemColors.Control
		Me._chks_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._chks_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chks_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chks_7.Location = New System.Drawing.Point(737, 414)
		Me._chks_7.Name = "_chks_7"
		Me._chks_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chks_7.Size = New System.Drawing.Size(49, 18)
		Me._chks_7.TabIndex = 518
		Me._chks_7.Tag = ""
		Me._chks_7.Text = "chks"
		Me.ToolTip1.SetToolTip(Me._chks_7, "The Shipping Method will be used as the Item for Shipping.")
		Me._chks_7.UseVisualStyleBackColor = False
		Me.dtpForceTransDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpForceTransDate.Location = New System.Drawing.Point(680, 38)
		Me.dtpForceTransDate.Name = "dtpForceTransDate"
		Me.dtpForceTransDate.Size = New System.Drawing.Size(108, 20)
		Me.dtpForceTransDate.TabIndex = 511
		Me.ToolTip1.SetToolTip(Me.dtpForceTransDate, "The transaction date is usually controlled via the Interfaces order as defined vi" & "a the TrnsDate in the map file.  It can be removed for you can check the Force T" & "rans Date to the left.")
		Me.optItemNameLookupItemWebSKU.AutoSize = True
		Me.optItemNameLookupItemWebSKU.Location = New System.Drawing.Point(84, 48)
		Me.optItemNameLookupItemWebSKU.Name = "optItemNameLookupItemWebSKU"
		Me.optItemNameLookupItemWebSKU.Size = New System.Drawing.Size(71, 18)
		Me.optItemNameLookupItemWebSKU.TabIndex = 88
		Me.optItemNameLookupItemWebSKU.Tag = "optItemNameLookupItemWebSKU"
		Me.optItemNameLookupItemWebSKU.Text = "Web SKU"
		Me.ToolTip1.SetToolTip(Me.optItemNameLookupItemWebSKU, "Web SKU (For Testing Only)")
		Me.optItemNameLookupItemWebSKU.UseVisualStyleBackColor = True
		Me.cboSKUto.FormattingEnabled = True
		Me.cboSKUto.Items.AddRange(New Object(){"", "ALU"})
		Me.cboSKUto.Location = New System.Drawing.Point(311, 44)
		Me.cboSKUto.Name = "cboSKUto"
		Me.cboSKUto.Size = New System.Drawing.Size(69, 22)
		Me.cboSKUto.TabIndex = 173
		Me.cboSKUto.Tag = "cboSKUto"
		Me.ToolTip1.SetToolTip(Me.cboSKUto, "Put Interface's SKU into this QBPOS field")
		Me.cboSKUis.BackColor = System.Drawing.SystemColors.Window
		Me.cboSKUis.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboSKUis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboSKUis.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboSKUis.Items.AddRange(New Object(){"", "ALU", "Name (Desc1)", "Desc (Desc2)", "Number", "UPC"})
		Me.cboSKUis.Location = New System.Drawing.Point(187, 114)
		Me.cboSKUis.Name = "cboSKUis"
		Me.cboSKUis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboSKUis.Size = New System.Drawing.Size(94, 22)
		Me.cboSKUis.TabIndex = 91
		Me.cboSKUis.Tag = "cboSKUis"
		Me.ToolTip1.SetToolTip(Me.cboSKUis, "Which Field contains the item's SKU (defaults to the field to match). This is used" & " for some interfaces to update inventory qty in the interface.")
		Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox5.Controls.Add(Me.Label91)
		Me.GroupBox5.Controls.Add(Me.GroupBox6)
		Me.GroupBox5.Controls.Add(Me._cboQBPOSStoreNo_6)
		Me.GroupBox5.Controls.Add(Me.Label79)
		Me.GroupBox5.Controls.Add(Me.Label80)
		Me.GroupBox5.Controls.Add(Me._txtCurrencyXRate_6)
		Me.GroupBox5.Controls.Add(Me._cboCurrency_6)
		Me.GroupBox5.Controls.Add(Me.Label81)
		Me.GroupBox5.Controls.Add(Me.Label82)
		Me.GroupBox5.Controls.Add(Me.Label83)
		Me.GroupBox5.Controls.Add(Me._txtPromoCode_6)
		Me.GroupBox5.Controls.Add(Me._cboCashier_6)
		Me.GroupBox5.Controls.Add(Me._fraOrderStatus_6)
		Me.GroupBox5.Controls.Add(Me._chkUseShipIfNoBill_6)
		Me.GroupBox5.Controls.Add(Me._chkUseShipAddrIfNoBill_6)
		Me.GroupBox5.Controls.Add(Me._cboRep_6)
		Me.GroupBox5.Controls.Add(Me._chkUseItemCodeInCart4ShipItem_6)
		Me.GroupBox5.Controls.Add(Me._txtStoreName_6)
		Me.GroupBox5.Controls.Add(Me.GroupBox7)
		Me.GroupBox5.Controls.Add(Me._txtCartID_6)
		Me.GroupBox5.Controls.Add(Me._txtPW_6)
		Me.GroupBox5.Controls.Add(Me._txtCartPath_6)
		Me.GroupBox5.Controls.Add(Me._txtAuthCode_6)
		Me.GroupBox5.Controls.Add(Me._txtTrnsNoPrefix_6)
		Me.GroupBox5.Controls.Add(Me._cboCart_6)
		Me.GroupBox5.Controls.Add(Me._txtBaseURL_6)
		Me.GroupBox5.Controls.Add(Me._cboCustNoName_6)
		Me.GroupBox5.Controls.Add(Me._cboClass_6)
		Me.GroupBox5.Controls.Add(Me.Label87)
		Me.GroupBox5.Controls.Add(Me.Label88)
		Me.GroupBox5.Controls.Add(Me.Label89)
		Me.GroupBox5.Controls.Add(Me.Label90)
		Me.GroupBox5.Controls.Add(Me._lblLastOrder_6)
		Me.GroupBox5.Controls.Add(Me._lblPickACart_6)
		Me.GroupBox5.Controls.Add(Me.Label93)
		Me.GroupBox5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox5.Location = New System.Drawing.Point(3, 3)
		Me.GroupBox5.Name = "GroupBox5"
		Me.GroupBox5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox5.Size = New System.Drawing.Size(820, 545)
		Me.GroupBox5.TabIndex = 417
		Me.GroupBox5.TabStop = False
		Me.ToolTip1.SetToolTip(Me.GroupBox5, "Set of this store (Cart)")
		Me.Label91.AutoSize = True
		Me.Label91.BackColor = System.Drawing.SystemColors.Control
		Me.Label91.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label91.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label91.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label91.Location = New System.Drawing.Point(207, 420)
		Me.Label91.Name = "Label91"
		Me.Label91.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label91.Size = New System.Drawing.Size(34, 14)
		Me.Label91.TabIndex = 525
		Me.Label91.Text = "Class"
		Me.Label91.Visible = False
		Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
		Me.GroupBox6.Controls.Add(Me._optCustLastAndFirst_6)
		Me.GroupBox6.Controls.Add(Me._optCustLName_6)
		Me.GroupBox6.Controls.Add(Me.Label86)
		Me.GroupBox6.Controls.Add(Me._chkDontUseNameAsShipAddress1_6)
		Me.GroupBox6.Controls.Add(Me._chkDontUseNameAsBilAddress1_6)
		Me.GroupBox6.Controls.Add(Me._optCustNotSetUp_6)
		Me.GroupBox6.Controls.Add(Me._optCust1Name_6)
		Me.GroupBox6.Controls.Add(Me._optCustNamePhone_6)
		Me.GroupBox6.Controls.Add(Me._optCustNameOnly_6)
		Me.GroupBox6.Controls.Add(Me._optNameEmail_6)
		Me.GroupBox6.Controls.Add(Me._optCustFLNamePhone_6)
		Me.GroupBox6.Controls.Add(Me._optCustLFName_6)
		Me.GroupBox6.Controls.Add(Me._optCustFLName_6)
		Me.GroupBox6.Controls.Add(Me._optCustLFNamePhone_6)
		Me.GroupBox6.Controls.Add(Me._txtNamePhoneDigits_6)
		Me.GroupBox6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.GroupBox6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.GroupBox6.Location = New System.Drawing.Point(401, 146)
		Me.GroupBox6.Name = "GroupBox6"
		Me.GroupBox6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.GroupBox6.Size = New System.Drawing.Size(391, 217)
		Me.GroupBox6.TabIndex = 524
		Me.GroupBox6.TabStop = False
		Me.GroupBox6.Text = "QBPOS POS Customer Name Is:"
		Me.ToolTip1.SetToolTip(Me.GroupBox6, "The name in QBPOS may be different from the Cart. Please select what the QBPOS n" & "ame will be.")
		Me._optCustLastAndFirst_6.AutoSize = True
		Me._optCustLastAndFirst_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLastAndFirst_6.Checked = True
		Me._optCustLastAndFirst_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLastAndFirst_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLastAndFirst_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLastAndFirst_6.Location = New System.Drawing.Point(8, 13)
		Me._optCustLastAndFirst_6.Name = "_optCustLastAndFirst_6"
		Me._optCustLastAndFirst_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLastAndFirst_6.Size = New System.Drawing.Size(92, 18)
		Me._optCustLastAndFirst_6.TabIndex = 502
		Me._optCustLastAndFirst_6.TabStop = True
		Me._optCustLastAndFirst_6.Tag = "optCustLastAndFirst"
		Me._optCustLastAndFirst_6.Text = "Last And First"
		Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_6, "Requires both names from source")
		Me._optCustLastAndFirst_6.UseVisualStyleBackColor = False
		Me._optCustLName_6.AutoSize = True
		Me._optCustLName_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLName_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLName_6.Location = New System.Drawing.Point(147, 10)
		Me._optCustLName_6.Name = "_optCustLName_6"
		Me._optCustLName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLName_6.Size = New System.Drawing.Size(76, 18)
		Me._optCustLName_6.TabIndex = 501
		Me._optCustLName_6.Tag = "optCustLName"
		Me._optCustLName_6.Text = "Last Name"
		Me.ToolTip1.SetToolTip(Me._optCustLName_6, "As from the stores name field")
		Me._optCustLName_6.UseVisualStyleBackColor = False
		Me.Label86.AutoSize = True
		Me.Label86.Location = New System.Drawing.Point(293, 16)
		Me.Label86.Name = "Label86"
		Me.Label86.Size = New System.Drawing.Size(71, 14)
		Me.Label86.TabIndex = 500
		Me.Label86.Text = "Phone# digits"
		Me.ToolTip1.SetToolTip(Me.Label86, "No. of phone # digits from the right")
		Me._chkDontUseNameAsShipAddress1_6.AutoSize = True
		Me._chkDontUseNameAsShipAddress1_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsShipAddress1_6.Checked = True
		Me._chkDontUseNameAsShipAddress1_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsShipAddress1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsShipAddress1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsShipAddress1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsShipAddress1_6.Location = New System.Drawing.Point(20, 178)
		Me._chkDontUseNameAsShipAddress1_6.Name = "_chkDontUseNameAsShipAddress1_6"
		Me._chkDontUseNameAsShipAddress1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsShipAddress1_6.Size = New System.Drawing.Size(194, 18)
		Me._chkDontUseNameAsShipAddress1_6.TabIndex = 499
		Me._chkDontUseNameAsShipAddress1_6.Tag = "chkDontUseNameAsShipAddress1"
		Me._chkDontUseNameAsShipAddress1_6.Text = "Don't Use Name as Ship Address 1"
		Me._chkDontUseNameAsShipAddress1_6.UseVisualStyleBackColor = False
		Me._chkDontUseNameAsBilAddress1_6.AutoSize = True
		Me._chkDontUseNameAsBilAddress1_6.BackColor = System.Drawing.SystemColors.Control
		Me._chkDontUseNameAsBilAddress1_6.Checked = True
		Me._chkDontUseNameAsBilAddress1_6.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkDontUseNameAsBilAddress1_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkDontUseNameAsBilAddress1_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkDontUseNameAsBilAddress1_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._chkDontUseNameAsBilAddress1_6.Location = New System.Drawing.Point(20, 160)
		Me._chkDontUseNameAsBilAddress1_6.Name = "_chkDontUseNameAsBilAddress1_6"
		Me._chkDontUseNameAsBilAddress1_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkDontUseNameAsBilAddress1_6.Size = New System.Drawing.Size(186, 18)
		Me._chkDontUseNameAsBilAddress1_6.TabIndex = 235
		Me._chkDontUseNameAsBilAddress1_6.Tag = "chkDontUseNameAsBilAddress1"
		Me._chkDontUseNameAsBilAddress1_6.Text = "Don't Use Name as Bill Address 1"
		Me._chkDontUseNameAsBilAddress1_6.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_6.AutoSize = True
		Me._optCustNotSetUp_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNotSetUp_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNotSetUp_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNotSetUp_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNotSetUp_6.Location = New System.Drawing.Point(8, 200)
		Me._optCustNotSetUp_6.Name = "_optCustNotSetUp_6"
		Me._optCustNotSetUp_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNotSetUp_6.Size = New System.Drawing.Size(72, 18)
		Me._optCustNotSetUp_6.TabIndex = 59
		Me._optCustNotSetUp_6.Tag = "optCustNotSetUp"
		Me._optCustNotSetUp_6.Text = "Not Setup"
		Me._optCustNotSetUp_6.UseVisualStyleBackColor = False
		Me._optCustNotSetUp_6.Visible = False
		Me._optCust1Name_6.AutoSize = True
		Me._optCust1Name_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCust1Name_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCust1Name_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCust1Name_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCust1Name_6.Location = New System.Drawing.Point(8, 138)
		Me._optCust1Name_6.Name = "_optCust1Name_6"
		Me._optCust1Name_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCust1Name_6.Size = New System.Drawing.Size(117, 18)
		Me._optCust1Name_6.TabIndex = 47
		Me._optCust1Name_6.Tag = "optCust1Name"
		Me._optCust1Name_6.Text = "Use 1 Name Below"
		Me.ToolTip1.SetToolTip(Me._optCust1Name_6, "Force all transactions to use the 1 name below.")
		Me._optCust1Name_6.UseVisualStyleBackColor = False
		Me._optCustNamePhone_6.AutoSize = True
		Me._optCustNamePhone_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNamePhone_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNamePhone_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNamePhone_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNamePhone_6.Location = New System.Drawing.Point(8, 122)
		Me._optCustNamePhone_6.Name = "_optCustNamePhone_6"
		Me._optCustNamePhone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNamePhone_6.Size = New System.Drawing.Size(189, 18)
		Me._optCustNamePhone_6.TabIndex = 45
		Me._optCustNamePhone_6.Tag = "optCustNamePhone"
		Me._optCustNamePhone_6.Text = "Name Phone (only alphanumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustNamePhone_6, "Name field from the cart plus the number of phone digits as specified above")
		Me._optCustNamePhone_6.UseVisualStyleBackColor = False
		Me._optCustNameOnly_6.AutoSize = True
		Me._optCustNameOnly_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustNameOnly_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustNameOnly_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustNameOnly_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustNameOnly_6.Location = New System.Drawing.Point(8, 36)
		Me._optCustNameOnly_6.Name = "_optCustNameOnly_6"
		Me._optCustNameOnly_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustNameOnly_6.Size = New System.Drawing.Size(77, 18)
		Me._optCustNameOnly_6.TabIndex = 43
		Me._optCustNameOnly_6.Tag = "optCustNameOnly"
		Me._optCustNameOnly_6.Text = "Name Field"
		Me.ToolTip1.SetToolTip(Me._optCustNameOnly_6, "As from the stores name field")
		Me._optCustNameOnly_6.UseVisualStyleBackColor = False
		Me._optNameEmail_6.AutoSize = True
		Me._optNameEmail_6.BackColor = System.Drawing.SystemColors.Control
		Me._optNameEmail_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optNameEmail_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optNameEmail_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optNameEmail_6.Location = New System.Drawing.Point(259, 103)
		Me._optNameEmail_6.Name = "_optNameEmail_6"
		Me._optNameEmail_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optNameEmail_6.Size = New System.Drawing.Size(93, 18)
		Me._optNameEmail_6.TabIndex = 41
		Me._optNameEmail_6.Tag = "optNameEmail"
		Me._optNameEmail_6.Text = "Email Address"
		Me._optNameEmail_6.UseVisualStyleBackColor = False
		Me._optCustFLNamePhone_6.AutoSize = True
		Me._optCustFLNamePhone_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustFLNamePhone_6.Cursor = System.Windows.Forms.Cursors.WaitCursor
		Me._optCustFLNamePhone_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustFLNamePhone_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustFLNamePhone_6.Location = New System.Drawing.Point(8, 54)
		Me._optCustFLNamePhone_6.Name = "_optCustFLNamePhone_6"
		Me._optCustFLNamePhone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustFLNamePhone_6.Size = New System.Drawing.Size(201, 18)
		Me._optCustFLNamePhone_6.TabIndex = 33
		Me._optCustFLNamePhone_6.Tag = "optCustFLNamePhone"
		Me._optCustFLNamePhone_6.Text = "First Last Phone (only alphnumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_6, "First space last and phone digits")
		Me._optCustFLNamePhone_6.UseVisualStyleBackColor = False
		Me._optCustFLNamePhone_6.UseWaitCursor = True
		Me._optCustLFName_6.AutoSize = True
		Me._optCustLFName_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLFName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLFName_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLFName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLFName_6.Location = New System.Drawing.Point(259, 78)
		Me._optCustLFName_6.Name = "_optCustLFName_6"
		Me._optCustLFName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLFName_6.Size = New System.Drawing.Size(103, 18)
		Me._optCustLFName_6.TabIndex = 39
		Me._optCustLFName_6.Tag = "optCustLFName"
		Me._optCustLFName_6.Text = "Last, First Name"
		Me.ToolTip1.SetToolTip(Me._optCustLFName_6, "Last comma space first")
		Me._optCustLFName_6.UseVisualStyleBackColor = False
		Me._optCustFLName_6.AutoSize = True
		Me._optCustFLName_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustFLName_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustFLName_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustFLName_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustFLName_6.Location = New System.Drawing.Point(8, 99)
		Me._optCustFLName_6.Name = "_optCustFLName_6"
		Me._optCustFLName_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustFLName_6.Size = New System.Drawing.Size(133, 18)
		Me._optCustFLName_6.TabIndex = 37
		Me._optCustFLName_6.Tag = "optCustFLName"
		Me._optCustFLName_6.Text = "First space Last Name"
		Me._optCustFLName_6.UseVisualStyleBackColor = False
		Me._optCustLFNamePhone_6.AutoSize = True
		Me._optCustLFNamePhone_6.BackColor = System.Drawing.SystemColors.Control
		Me._optCustLFNamePhone_6.Cursor = System.Windows.Forms.Cursors.Default
		Me._optCustLFNamePhone_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optCustLFNamePhone_6.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optCustLFNamePhone_6.Location = New System.Drawing.Point(8, 75)
		Me._optCustLFNamePhone_6.Name = "_optCustLFNamePhone_6"
		Me._optCustLFNamePhone_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optCustLFNamePhone_6.Size = New System.Drawing.Size(204, 18)
		Me._optCustLFNamePhone_6.TabIndex = 35
		Me._optCustLFNamePhone_6.Tag = "optCustLFNamePhone"
		Me._optCustLFNamePhone_6.Text = "Last, First Phone (only alphnumerics)"
		Me.ToolTip1.SetToolTip(Me._optCustLFNamePhone_6, "Last comma space first and phone digits")
		Me._optCustLFNamePhone_6.UseVisualStyleBackColor = False
		Me._txtNamePhoneDigits_6.AcceptsReturn = True
		Me._txtNamePhoneDigits_6.BackColor = System.Drawing.SystemColors.Window
		Me._txtNamePhoneDigits_6.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtNamePhoneDigits_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtNamePhoneDigits_6.ForeColor = System.Drawing.SystemColors.WindowText
		Me._txtNamePhoneDigits_6.Location = New System.Drawing.Point(326, 36)
		Me._txtNamePhoneDigits_6.MaxLength = 0
		Me._txtNamePhoneDigits_6.Name = "_txtNamePhoneDigits_6"
		Me._txtNamePhoneDigits_6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtNamePhoneDigits_6.Size = New System.Drawing.Size(25, 20)
		Me._txtNamePhoneDigits_6.TabIndex = 48
		Me._txtNamePhoneDigits_6.Tag = "txtNamePhoneDigits"
		Me._txtNamePhoneDigits_6.Text = "4"
		Me.ToolTip1.SetToolTip(Me._txtNamePhoneDigits_6, "The number of phone digits from the right")
		Me._cboQBPOSStoreNo_6.FormattingEnabled = True
		Me._cboQBPOSStoreNo_6.Location = New System.Drawing.Point(744, 80)
		Me._cboQBPOSStoreNo_6.Name = "_cboQBPOSStoreNo_6"
		Me._cboQBPOSStoreNo_6.Size = New System.Drawing.Size(66, 22)
		Me._cboQBPOSStoreNo_6.TabIndex = 523
		Me._cboQBPOSStoreNo_6.Tag = "cboQBPOSStoreNo"
		Me.ToolTip1.SetToolTip(Me._cboQBPOSStoreNo_6, "The QBPOS Store Number (Platinum or Better)")
		Me.Label79.AutoSize = True
		Me.Label79.Location = New System.Drawing.Point(620, 87)
		Me.Label79.Name = "Label79"
		Me.Label79.Size = New System.Drawing.Size(118, 14)
		Me.Label79.TabIndex = 522
		Me.Label79.Text = "QBPOS Store Number="
		Me.ToolTip1.SetToolTip(Me.Label79, "The QBPOS Store Number (Platinum or Better)")
		Me.Label79.Visible = False
		Me.Label80.AutoSize = True
		Me.Label80.Location = New System.Drawing.Point(768, 14)
		Me.Label80.Name = "Label80"
		Me.Label80.Size = New System.Drawing.Size(36, 14)
		Me.Label80.TabIndex = 516
		Me.Label80.Text = "XRate"
		Me.ToolTip1.SetToolTip(Me.Label80, "Foreign to Base")
		Me._txtCurrencyXRate_6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
		Me._txtCurrencyXRate_6.Location = New System.Drawing.Point(746, 29)
		Me._txtCurrencyXRate_6.Name = "_txtCurrencyXRate_6"
		Me._txtCurrencyXRate_6.Size = New System.Drawing.Size(64, 20)
		Me._txtCurrencyXRate_6.TabIndex = 515
		Me._txtCurrencyXRate_6.Tag = "txtCurrencyXRate"
		Me.ToolTip1.SetToolTip(Me._txtCurrencyXRate_6, "Exchange Rate (foreign to base)")
		Me._cboCurrency_6.BackColor = System.Drawing.SystemColors.Window
		Me._cboCurrency_6.Cursor = System.Windows.Forms.Cursors.Default
	End Sub
#End Region 
End Class
