Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart5()
        Me._optCartDiscInField_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInField_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInField_0.Enabled = False
        Me._optCartDiscInField_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInField_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInField_0.Location = New System.Drawing.Point(144, 65)
        Me._optCartDiscInField_0.Name = "_optCartDiscInField_0"
        Me._optCartDiscInField_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInField_0.Size = New System.Drawing.Size(113, 16)
        Me._optCartDiscInField_0.TabIndex = 27
        Me._optCartDiscInField_0.TabStop = True
        Me._optCartDiscInField_0.Tag = "optCartDiscInField"
        Me._optCartDiscInField_0.Text = "In Field not an Item"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInField_0, "In the cart has a separate field for Coupons or Certificates and they not not Ite" &
        "ms (for testing only)")
        Me._optCartDiscInField_0.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountPutItemInDesc_0
        '
        Me._chkCartDiscountPutItemInDesc_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountPutItemInDesc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountPutItemInDesc_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountPutItemInDesc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountPutItemInDesc_0.Location = New System.Drawing.Point(264, 48)
        Me._chkCartDiscountPutItemInDesc_0.Name = "_chkCartDiscountPutItemInDesc_0"
        Me._chkCartDiscountPutItemInDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountPutItemInDesc_0.Size = New System.Drawing.Size(113, 17)
        Me._chkCartDiscountPutItemInDesc_0.TabIndex = 31
        Me._chkCartDiscountPutItemInDesc_0.Tag = "chkCartDiscountPutItemInDesc"
        Me._chkCartDiscountPutItemInDesc_0.Text = "Put Item In Desc"
        Me._chkCartDiscountPutItemInDesc_0.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemDesc_0
        '
        Me._optCartDiscInItemDesc_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemDesc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemDesc_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemDesc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemDesc_0.Location = New System.Drawing.Point(144, 47)
        Me._optCartDiscInItemDesc_0.Name = "_optCartDiscInItemDesc_0"
        Me._optCartDiscInItemDesc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemDesc_0.Size = New System.Drawing.Size(113, 17)
        Me._optCartDiscInItemDesc_0.TabIndex = 26
        Me._optCartDiscInItemDesc_0.TabStop = True
        Me._optCartDiscInItemDesc_0.Tag = "optCartDiscInItemDesc"
        Me._optCartDiscInItemDesc_0.Text = "In Item Description"
        Me._optCartDiscInItemDesc_0.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountIDMatchCase_0
        '
        Me._chkCartDiscountIDMatchCase_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDMatchCase_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDMatchCase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDMatchCase_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDMatchCase_0.Location = New System.Drawing.Point(264, 32)
        Me._chkCartDiscountIDMatchCase_0.Name = "_chkCartDiscountIDMatchCase_0"
        Me._chkCartDiscountIDMatchCase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDMatchCase_0.Size = New System.Drawing.Size(113, 17)
        Me._chkCartDiscountIDMatchCase_0.TabIndex = 30
        Me._chkCartDiscountIDMatchCase_0.Tag = "chkCartDiscountIDMatchCase"
        Me._chkCartDiscountIDMatchCase_0.Text = "Match Case"
        Me._chkCartDiscountIDMatchCase_0.UseVisualStyleBackColor = False
        '
        '_chkCartDiscountIDEntire_0
        '
        Me._chkCartDiscountIDEntire_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkCartDiscountIDEntire_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCartDiscountIDEntire_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCartDiscountIDEntire_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCartDiscountIDEntire_0.Location = New System.Drawing.Point(264, 16)
        Me._chkCartDiscountIDEntire_0.Name = "_chkCartDiscountIDEntire_0"
        Me._chkCartDiscountIDEntire_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCartDiscountIDEntire_0.Size = New System.Drawing.Size(105, 17)
        Me._chkCartDiscountIDEntire_0.TabIndex = 29
        Me._chkCartDiscountIDEntire_0.Tag = "chkCartDiscountIDEntire"
        Me._chkCartDiscountIDEntire_0.Text = "Check Entire field"
        Me.ToolTip1.SetToolTip(Me._chkCartDiscountIDEntire_0, "Check this if the entire field must match otherwise is the string is there is it " &
        "a disount.")
        Me._chkCartDiscountIDEntire_0.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemName_0
        '
        Me._optCartDiscInItemName_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemName_0.Location = New System.Drawing.Point(144, 32)
        Me._optCartDiscInItemName_0.Name = "_optCartDiscInItemName_0"
        Me._optCartDiscInItemName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemName_0.Size = New System.Drawing.Size(89, 17)
        Me._optCartDiscInItemName_0.TabIndex = 25
        Me._optCartDiscInItemName_0.TabStop = True
        Me._optCartDiscInItemName_0.Tag = "optCartDiscInItemName"
        Me._optCartDiscInItemName_0.Text = "In Item Name"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemName_0, "In the Item Type (if present)")
        Me._optCartDiscInItemName_0.UseVisualStyleBackColor = False
        '
        '_optCartDiscInItemType_0
        '
        Me._optCartDiscInItemType_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCartDiscInItemType_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCartDiscInItemType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCartDiscInItemType_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCartDiscInItemType_0.Location = New System.Drawing.Point(144, 16)
        Me._optCartDiscInItemType_0.Name = "_optCartDiscInItemType_0"
        Me._optCartDiscInItemType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCartDiscInItemType_0.Size = New System.Drawing.Size(89, 17)
        Me._optCartDiscInItemType_0.TabIndex = 24
        Me._optCartDiscInItemType_0.TabStop = True
        Me._optCartDiscInItemType_0.Tag = "optCartDiscInItemType"
        Me._optCartDiscInItemType_0.Text = "In Item Type"
        Me.ToolTip1.SetToolTip(Me._optCartDiscInItemType_0, "In the Item Type (if present)")
        Me._optCartDiscInItemType_0.UseVisualStyleBackColor = False
        '
        '_txtCartDiscountID_0
        '
        Me._txtCartDiscountID_0.AcceptsReturn = True
        Me._txtCartDiscountID_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartDiscountID_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartDiscountID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartDiscountID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartDiscountID_0.Location = New System.Drawing.Point(8, 48)
        Me._txtCartDiscountID_0.MaxLength = 0
        Me._txtCartDiscountID_0.Name = "_txtCartDiscountID_0"
        Me._txtCartDiscountID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartDiscountID_0.Size = New System.Drawing.Size(105, 20)
        Me._txtCartDiscountID_0.TabIndex = 20
        Me._txtCartDiscountID_0.Tag = "txtCartDiscountID"
        Me._txtCartDiscountID_0.Text = "Coupon"
        '
        '_lbl_6
        '
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_6.Location = New System.Drawing.Point(8, 16)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(129, 25)
        Me._lbl_6.TabIndex = 28
        Me._lbl_6.Text = "Cart Discount (Coupon / Gift Cert)) ID"
        '
        '_txtCartID_0
        '
        Me._txtCartID_0.AcceptsReturn = True
        Me._txtCartID_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartID_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartID_0.Location = New System.Drawing.Point(8, 120)
        Me._txtCartID_0.MaxLength = 0
        Me._txtCartID_0.Name = "_txtCartID_0"
        Me._txtCartID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartID_0.Size = New System.Drawing.Size(193, 20)
        Me._txtCartID_0.TabIndex = 16
        Me._txtCartID_0.Tag = "txtCartID"
        Me.ToolTip1.SetToolTip(Me._txtCartID_0, "For ODBC and carts requiring a user id")
        '
        '_txtPW_0
        '
        Me._txtPW_0.AcceptsReturn = True
        Me._txtPW_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtPW_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtPW_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPW_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPW_0.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._txtPW_0.Location = New System.Drawing.Point(200, 120)
        Me._txtPW_0.MaxLength = 0
        Me._txtPW_0.Name = "_txtPW_0"
        Me._txtPW_0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me._txtPW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPW_0.Size = New System.Drawing.Size(105, 20)
        Me._txtPW_0.TabIndex = 17
        Me._txtPW_0.Tag = "txtPW"
        Me.ToolTip1.SetToolTip(Me._txtPW_0, "For ODBC and some carts that require a user password. This is normally NOT used " &
        "for carts.")
        '
        '_txtCartPath_0
        '
        Me._txtCartPath_0.AcceptsReturn = True
        Me._txtCartPath_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtCartPath_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtCartPath_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCartPath_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtCartPath_0.Location = New System.Drawing.Point(8, 80)
        Me._txtCartPath_0.MaxLength = 0
        Me._txtCartPath_0.Name = "_txtCartPath_0"
        Me._txtCartPath_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtCartPath_0.Size = New System.Drawing.Size(473, 20)
        Me._txtCartPath_0.TabIndex = 15
        Me._txtCartPath_0.Tag = "txtCartPath"
        Me.ToolTip1.SetToolTip(Me._txtCartPath_0, "Additional Path or string required by the cart or script.")
        '
        '_fraOrderStatus_0
        '
        Me._fraOrderStatus_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraOrderStatus_0.Controls.Add(Me._txtOrderStatusCodesIgnore_0)
        Me._fraOrderStatus_0.Controls.Add(Me._txtOrderStatusCodesAccept_0)
        Me._fraOrderStatus_0.Controls.Add(Me._chkStatusIgnoreIfBlank_0)
        Me._fraOrderStatus_0.Controls.Add(Me._txtOrderStatusCodesPending_0)
        Me._fraOrderStatus_0.Controls.Add(Me._lbl_54)
        Me._fraOrderStatus_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraOrderStatus_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraOrderStatus_0.Location = New System.Drawing.Point(8, 144)
        Me._fraOrderStatus_0.Name = "_fraOrderStatus_0"
        Me._fraOrderStatus_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraOrderStatus_0.Size = New System.Drawing.Size(393, 137)
        Me._fraOrderStatus_0.TabIndex = 22
        Me._fraOrderStatus_0.TabStop = False
        Me._fraOrderStatus_0.Text = "Order Status Accept / Ignore codes"
        '
        '_txtOrderStatusCodesIgnore_0
        '
        Me._txtOrderStatusCodesIgnore_0.AcceptsReturn = True
        Me._txtOrderStatusCodesIgnore_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesIgnore_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesIgnore_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesIgnore_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesIgnore_0.Location = New System.Drawing.Point(96, 24)
        Me._txtOrderStatusCodesIgnore_0.MaxLength = 0
        Me._txtOrderStatusCodesIgnore_0.Name = "_txtOrderStatusCodesIgnore_0"
        Me._txtOrderStatusCodesIgnore_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesIgnore_0.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesIgnore_0.TabIndex = 182
        Me._txtOrderStatusCodesIgnore_0.Tag = "txtOrderStatusCodesIgnore"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesIgnore_0, "Separate each value by a comma")
        '
        '_txtOrderStatusCodesAccept_0
        '
        Me._txtOrderStatusCodesAccept_0.AcceptsReturn = True
        Me._txtOrderStatusCodesAccept_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesAccept_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesAccept_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesAccept_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesAccept_0.Location = New System.Drawing.Point(96, 56)
        Me._txtOrderStatusCodesAccept_0.MaxLength = 0
        Me._txtOrderStatusCodesAccept_0.Name = "_txtOrderStatusCodesAccept_0"
        Me._txtOrderStatusCodesAccept_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesAccept_0.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesAccept_0.TabIndex = 181
        Me._txtOrderStatusCodesAccept_0.Tag = "txtOrderStatusCodesAccept"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesAccept_0, "Separate each value by a comma")
        '
        '_chkStatusIgnoreIfBlank_0
        '
        Me._chkStatusIgnoreIfBlank_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkStatusIgnoreIfBlank_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkStatusIgnoreIfBlank_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkStatusIgnoreIfBlank_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkStatusIgnoreIfBlank_0.Location = New System.Drawing.Point(96, 80)
        Me._chkStatusIgnoreIfBlank_0.Name = "_chkStatusIgnoreIfBlank_0"
        Me._chkStatusIgnoreIfBlank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkStatusIgnoreIfBlank_0.Size = New System.Drawing.Size(281, 17)
        Me._chkStatusIgnoreIfBlank_0.TabIndex = 180
        Me._chkStatusIgnoreIfBlank_0.Tag = "chkStatusIgnoreIfBlank"
        Me._chkStatusIgnoreIfBlank_0.Text = "Ignore Transaction if code is blank or Cancelled"
        Me._chkStatusIgnoreIfBlank_0.UseVisualStyleBackColor = False
        '
        '_txtOrderStatusCodesPending_0
        '
        Me._txtOrderStatusCodesPending_0.AcceptsReturn = True
        Me._txtOrderStatusCodesPending_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtOrderStatusCodesPending_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtOrderStatusCodesPending_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtOrderStatusCodesPending_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtOrderStatusCodesPending_0.Location = New System.Drawing.Point(96, 96)
        Me._txtOrderStatusCodesPending_0.MaxLength = 0
        Me._txtOrderStatusCodesPending_0.Name = "_txtOrderStatusCodesPending_0"
        Me._txtOrderStatusCodesPending_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtOrderStatusCodesPending_0.Size = New System.Drawing.Size(281, 20)
        Me._txtOrderStatusCodesPending_0.TabIndex = 19
        Me._txtOrderStatusCodesPending_0.Tag = "txtOrderStatusCodesPending"
        Me.ToolTip1.SetToolTip(Me._txtOrderStatusCodesPending_0, "Separate values by commas if found in the status code will mark the transaction a" &
        "s pending")
        '
        '_lbl_54
        '
        Me._lbl_54.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_54.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_54.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_54.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_54.Location = New System.Drawing.Point(8, 24)
        Me._lbl_54.Name = "_lbl_54"
        Me._lbl_54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_54.Size = New System.Drawing.Size(73, 89)
        Me._lbl_54.TabIndex = 183
        Me._lbl_54.Text = "Ignore Codes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "OR" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Acce" &
    "pt" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Pending"
        Me.ToolTip1.SetToolTip(Me._lbl_54, "This is the status code in the order (i.e. for canceled) that is part of the orde" &
        "r.")
        '
        '_txtAuthCode_0
        '
        Me._txtAuthCode_0.AcceptsReturn = True
        Me._txtAuthCode_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtAuthCode_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtAuthCode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtAuthCode_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtAuthCode_0.Location = New System.Drawing.Point(304, 120)
        Me._txtAuthCode_0.MaxLength = 0
        Me._txtAuthCode_0.Name = "_txtAuthCode_0"
        Me._txtAuthCode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtAuthCode_0.Size = New System.Drawing.Size(89, 20)
        Me._txtAuthCode_0.TabIndex = 18
        Me._txtAuthCode_0.Tag = "txtAuthCode"
        Me.ToolTip1.SetToolTip(Me._txtAuthCode_0, "For carts requiring an authorization code (Pageville)")
        '
        '_txtTrnsNoPrefix_0
        '
        Me._txtTrnsNoPrefix_0.AcceptsReturn = True
        Me._txtTrnsNoPrefix_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtTrnsNoPrefix_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtTrnsNoPrefix_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtTrnsNoPrefix_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtTrnsNoPrefix_0.Location = New System.Drawing.Point(312, 32)
        Me._txtTrnsNoPrefix_0.MaxLength = 0
        Me._txtTrnsNoPrefix_0.Name = "_txtTrnsNoPrefix_0"
        Me._txtTrnsNoPrefix_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtTrnsNoPrefix_0.Size = New System.Drawing.Size(73, 20)
        Me._txtTrnsNoPrefix_0.TabIndex = 12
        Me._txtTrnsNoPrefix_0.Tag = "txtTrnsNoPrefix"
        Me.ToolTip1.SetToolTip(Me._txtTrnsNoPrefix_0, "This will be appended to the beginning of the QBPOS transaction #.")
        '
        '_cboCart_0
        '
        Me._cboCart_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboCart_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCart_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCart_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCart_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCart_0.Location = New System.Drawing.Point(432, 32)
        Me._cboCart_0.Name = "_cboCart_0"
        Me._cboCart_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCart_0.Size = New System.Drawing.Size(257, 22)
        Me._cboCart_0.TabIndex = 13
        Me._cboCart_0.Tag = "cboCart"
        Me.ToolTip1.SetToolTip(Me._cboCart_0, "Select the cart for this store")
        '
        '_txtBaseURL_0
        '
        Me._txtBaseURL_0.AcceptsReturn = True
        Me._txtBaseURL_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtBaseURL_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtBaseURL_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtBaseURL_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtBaseURL_0.Location = New System.Drawing.Point(8, 32)
        Me._txtBaseURL_0.MaxLength = 0
        Me._txtBaseURL_0.Name = "_txtBaseURL_0"
        Me._txtBaseURL_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtBaseURL_0.Size = New System.Drawing.Size(289, 20)
        Me._txtBaseURL_0.TabIndex = 11
        Me._txtBaseURL_0.Tag = "txtBaseURL"
        Me.ToolTip1.SetToolTip(Me._txtBaseURL_0, "Use for Carts that support direct downloading")
        '
        '_Frame2_1
        '
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me._optCustBlankThenEmail_0)
        Me._Frame2_1.Controls.Add(Me._optCustLastAndFirst_0)
        Me._Frame2_1.Controls.Add(Me._optCustLName_0)
        Me._Frame2_1.Controls.Add(Me.Label50)
        Me._Frame2_1.Controls.Add(Me._chkDontUseNameAsShipAddress1_0)
        Me._Frame2_1.Controls.Add(Me._chkDontUseNameAsBilAddress1_0)
        Me._Frame2_1.Controls.Add(Me._optCustNotSetUp_0)
        Me._Frame2_1.Controls.Add(Me._optCust1Name_0)
        Me._Frame2_1.Controls.Add(Me._optCustNamePhone_0)
        Me._Frame2_1.Controls.Add(Me._optCustNameOnly_0)
        Me._Frame2_1.Controls.Add(Me._optNameEmail_0)
        Me._Frame2_1.Controls.Add(Me._optCustFLNamePhone_0)
        Me._Frame2_1.Controls.Add(Me._optCustLFName_0)
        Me._Frame2_1.Controls.Add(Me._optCustFLName_0)
        Me._Frame2_1.Controls.Add(Me._optCustLFNamePhone_0)
        Me._Frame2_1.Controls.Add(Me._txtNamePhoneDigits_0)
        Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame2_1.Location = New System.Drawing.Point(400, 144)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(391, 217)
        Me._Frame2_1.TabIndex = 10
        Me._Frame2_1.TabStop = False
        Me._Frame2_1.Text = "QBPOS POS Customer Name Is:"
        Me.ToolTip1.SetToolTip(Me._Frame2_1, "The name in QBPOS may be different from the Cart. Please select what the QBPOS na" &
        "me will be.")
        '
        '_optCustBlankThenEmail_0
        '
        Me._optCustBlankThenEmail_0.AutoSize = True
        Me._optCustBlankThenEmail_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustBlankThenEmail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustBlankThenEmail_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustBlankThenEmail_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustBlankThenEmail_0.Location = New System.Drawing.Point(259, 134)
        Me._optCustBlankThenEmail_0.Name = "_optCustBlankThenEmail_0"
        Me._optCustBlankThenEmail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustBlankThenEmail_0.Size = New System.Drawing.Size(124, 18)
        Me._optCustBlankThenEmail_0.TabIndex = 503
        Me._optCustBlankThenEmail_0.Tag = "optCustBlankThenEmail"
        Me._optCustBlankThenEmail_0.Text = "Use Email if no name"
        Me._optCustBlankThenEmail_0.UseVisualStyleBackColor = False
        '
        '_optCustLastAndFirst_0
        '
        Me._optCustLastAndFirst_0.AutoSize = True
        Me._optCustLastAndFirst_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLastAndFirst_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLastAndFirst_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLastAndFirst_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLastAndFirst_0.Location = New System.Drawing.Point(8, 13)
        Me._optCustLastAndFirst_0.Name = "_optCustLastAndFirst_0"
        Me._optCustLastAndFirst_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLastAndFirst_0.Size = New System.Drawing.Size(92, 18)
        Me._optCustLastAndFirst_0.TabIndex = 502
        Me._optCustLastAndFirst_0.Tag = "optCustLastAndFirst"
        Me._optCustLastAndFirst_0.Text = "Last And First"
        Me.ToolTip1.SetToolTip(Me._optCustLastAndFirst_0, "Requires both names from source")
        Me._optCustLastAndFirst_0.UseVisualStyleBackColor = False
        '
        '_optCustLName_0
        '
        Me._optCustLName_0.AutoSize = True
        Me._optCustLName_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLName_0.Location = New System.Drawing.Point(147, 10)
        Me._optCustLName_0.Name = "_optCustLName_0"
        Me._optCustLName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLName_0.Size = New System.Drawing.Size(76, 18)
        Me._optCustLName_0.TabIndex = 501
        Me._optCustLName_0.Tag = "optCustLName"
        Me._optCustLName_0.Text = "Last Name"
        Me.ToolTip1.SetToolTip(Me._optCustLName_0, "As from the stores name field")
        Me._optCustLName_0.UseVisualStyleBackColor = False
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(293, 16)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(71, 14)
        Me.Label50.TabIndex = 500
        Me.Label50.Text = "Phone# digits"
        Me.ToolTip1.SetToolTip(Me.Label50, "No. of phone # digits from the right")
        '
        '_chkDontUseNameAsShipAddress1_0
        '
        Me._chkDontUseNameAsShipAddress1_0.AutoSize = True
        Me._chkDontUseNameAsShipAddress1_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDontUseNameAsShipAddress1_0.Checked = True
        Me._chkDontUseNameAsShipAddress1_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDontUseNameAsShipAddress1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDontUseNameAsShipAddress1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDontUseNameAsShipAddress1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDontUseNameAsShipAddress1_0.Location = New System.Drawing.Point(20, 178)
        Me._chkDontUseNameAsShipAddress1_0.Name = "_chkDontUseNameAsShipAddress1_0"
        Me._chkDontUseNameAsShipAddress1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDontUseNameAsShipAddress1_0.Size = New System.Drawing.Size(194, 18)
        Me._chkDontUseNameAsShipAddress1_0.TabIndex = 499
        Me._chkDontUseNameAsShipAddress1_0.Tag = "chkDontUseNameAsShipAddress1"
        Me._chkDontUseNameAsShipAddress1_0.Text = "Don't Use Name as Ship Address 1"
        Me._chkDontUseNameAsShipAddress1_0.UseVisualStyleBackColor = False
        '
        '_chkDontUseNameAsBilAddress1_0
        '
        Me._chkDontUseNameAsBilAddress1_0.AutoSize = True
        Me._chkDontUseNameAsBilAddress1_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDontUseNameAsBilAddress1_0.Checked = True
        Me._chkDontUseNameAsBilAddress1_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDontUseNameAsBilAddress1_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDontUseNameAsBilAddress1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDontUseNameAsBilAddress1_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkDontUseNameAsBilAddress1_0.Location = New System.Drawing.Point(20, 160)
        Me._chkDontUseNameAsBilAddress1_0.Name = "_chkDontUseNameAsBilAddress1_0"
        Me._chkDontUseNameAsBilAddress1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDontUseNameAsBilAddress1_0.Size = New System.Drawing.Size(186, 18)
        Me._chkDontUseNameAsBilAddress1_0.TabIndex = 235
        Me._chkDontUseNameAsBilAddress1_0.Tag = "chkDontUseNameAsBilAddress1"
        Me._chkDontUseNameAsBilAddress1_0.Text = "Don't Use Name as Bill Address 1"
        Me._chkDontUseNameAsBilAddress1_0.UseVisualStyleBackColor = False
        '
        '_optCustNotSetUp_0
        '
        Me._optCustNotSetUp_0.AutoSize = True
        Me._optCustNotSetUp_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNotSetUp_0.Checked = True
        Me._optCustNotSetUp_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNotSetUp_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNotSetUp_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNotSetUp_0.Location = New System.Drawing.Point(8, 200)
        Me._optCustNotSetUp_0.Name = "_optCustNotSetUp_0"
        Me._optCustNotSetUp_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNotSetUp_0.Size = New System.Drawing.Size(72, 18)
        Me._optCustNotSetUp_0.TabIndex = 59
        Me._optCustNotSetUp_0.TabStop = True
        Me._optCustNotSetUp_0.Tag = "optCustNotSetUp"
        Me._optCustNotSetUp_0.Text = "Not Setup"
        Me._optCustNotSetUp_0.UseVisualStyleBackColor = False
        Me._optCustNotSetUp_0.Visible = False
        '
        '_optCust1Name_0
        '
        Me._optCust1Name_0.AutoSize = True
        Me._optCust1Name_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCust1Name_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCust1Name_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCust1Name_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCust1Name_0.Location = New System.Drawing.Point(8, 138)
        Me._optCust1Name_0.Name = "_optCust1Name_0"
        Me._optCust1Name_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCust1Name_0.Size = New System.Drawing.Size(117, 18)
        Me._optCust1Name_0.TabIndex = 47
        Me._optCust1Name_0.Tag = "optCust1Name"
        Me._optCust1Name_0.Text = "Use 1 Name Below"
        Me.ToolTip1.SetToolTip(Me._optCust1Name_0, "Force all transactions to use the 1 name below.")
        Me._optCust1Name_0.UseVisualStyleBackColor = False
        '
        '_optCustNamePhone_0
        '
        Me._optCustNamePhone_0.AutoSize = True
        Me._optCustNamePhone_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNamePhone_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNamePhone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNamePhone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNamePhone_0.Location = New System.Drawing.Point(8, 122)
        Me._optCustNamePhone_0.Name = "_optCustNamePhone_0"
        Me._optCustNamePhone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNamePhone_0.Size = New System.Drawing.Size(189, 18)
        Me._optCustNamePhone_0.TabIndex = 45
        Me._optCustNamePhone_0.Tag = "optCustNamePhone"
        Me._optCustNamePhone_0.Text = "Name Phone (only alphanumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustNamePhone_0, "Name field from the cart plus the number of phone digits as specified above")
        Me._optCustNamePhone_0.UseVisualStyleBackColor = False
        '
        '_optCustNameOnly_0
        '
        Me._optCustNameOnly_0.AutoSize = True
        Me._optCustNameOnly_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustNameOnly_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustNameOnly_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustNameOnly_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustNameOnly_0.Location = New System.Drawing.Point(8, 36)
        Me._optCustNameOnly_0.Name = "_optCustNameOnly_0"
        Me._optCustNameOnly_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustNameOnly_0.Size = New System.Drawing.Size(77, 18)
        Me._optCustNameOnly_0.TabIndex = 43
        Me._optCustNameOnly_0.Tag = "optCustNameOnly"
        Me._optCustNameOnly_0.Text = "Name Field"
        Me.ToolTip1.SetToolTip(Me._optCustNameOnly_0, "As from the stores name field")
        Me._optCustNameOnly_0.UseVisualStyleBackColor = False
        '
        '_optNameEmail_0
        '
        Me._optNameEmail_0.AutoSize = True
        Me._optNameEmail_0.BackColor = System.Drawing.SystemColors.Control
        Me._optNameEmail_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optNameEmail_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNameEmail_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optNameEmail_0.Location = New System.Drawing.Point(259, 103)
        Me._optNameEmail_0.Name = "_optNameEmail_0"
        Me._optNameEmail_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optNameEmail_0.Size = New System.Drawing.Size(93, 18)
        Me._optNameEmail_0.TabIndex = 41
        Me._optNameEmail_0.Tag = "optNameEmail"
        Me._optNameEmail_0.Text = "Email Address"
        Me._optNameEmail_0.UseVisualStyleBackColor = False
        '
        '_optCustFLNamePhone_0
        '
        Me._optCustFLNamePhone_0.AutoSize = True
        Me._optCustFLNamePhone_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLNamePhone_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLNamePhone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLNamePhone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLNamePhone_0.Location = New System.Drawing.Point(8, 54)
        Me._optCustFLNamePhone_0.Name = "_optCustFLNamePhone_0"
        Me._optCustFLNamePhone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLNamePhone_0.Size = New System.Drawing.Size(201, 18)
        Me._optCustFLNamePhone_0.TabIndex = 33
        Me._optCustFLNamePhone_0.Tag = "optCustFLNamePhone"
        Me._optCustFLNamePhone_0.Text = "First Last Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustFLNamePhone_0, "First space last and phone digits")
        Me._optCustFLNamePhone_0.UseVisualStyleBackColor = False
        Me._optCustFLNamePhone_0.UseWaitCursor = False
        '
        '_optCustLFName_0
        '
        Me._optCustLFName_0.AutoSize = True
        Me._optCustLFName_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFName_0.Location = New System.Drawing.Point(259, 78)
        Me._optCustLFName_0.Name = "_optCustLFName_0"
        Me._optCustLFName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFName_0.Size = New System.Drawing.Size(103, 18)
        Me._optCustLFName_0.TabIndex = 39
        Me._optCustLFName_0.Tag = "optCustLFName"
        Me._optCustLFName_0.Text = "Last, First Name"
        Me.ToolTip1.SetToolTip(Me._optCustLFName_0, "Last comma space first")
        Me._optCustLFName_0.UseVisualStyleBackColor = False
        '
        '_optCustFLName_0
        '
        Me._optCustFLName_0.AutoSize = True
        Me._optCustFLName_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustFLName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustFLName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustFLName_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustFLName_0.Location = New System.Drawing.Point(8, 99)
        Me._optCustFLName_0.Name = "_optCustFLName_0"
        Me._optCustFLName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustFLName_0.Size = New System.Drawing.Size(133, 18)
        Me._optCustFLName_0.TabIndex = 37
        Me._optCustFLName_0.Tag = "optCustFLName"
        Me._optCustFLName_0.Text = "First space Last Name"
        Me._optCustFLName_0.UseVisualStyleBackColor = False
        '
        '_optCustLFNamePhone_0
        '
        Me._optCustLFNamePhone_0.AutoSize = True
        Me._optCustLFNamePhone_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCustLFNamePhone_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCustLFNamePhone_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCustLFNamePhone_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optCustLFNamePhone_0.Location = New System.Drawing.Point(8, 75)
        Me._optCustLFNamePhone_0.Name = "_optCustLFNamePhone_0"
        Me._optCustLFNamePhone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCustLFNamePhone_0.Size = New System.Drawing.Size(204, 18)
        Me._optCustLFNamePhone_0.TabIndex = 35
        Me._optCustLFNamePhone_0.Tag = "optCustLFNamePhone"
        Me._optCustLFNamePhone_0.Text = "Last, First Phone (only alphnumerics)"
        Me.ToolTip1.SetToolTip(Me._optCustLFNamePhone_0, "Last comma space first and phone digits")
        Me._optCustLFNamePhone_0.UseVisualStyleBackColor = False
        '
        '_txtNamePhoneDigits_0
        '
        Me._txtNamePhoneDigits_0.AcceptsReturn = True
        Me._txtNamePhoneDigits_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtNamePhoneDigits_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtNamePhoneDigits_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtNamePhoneDigits_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtNamePhoneDigits_0.Location = New System.Drawing.Point(326, 36)
        Me._txtNamePhoneDigits_0.MaxLength = 0
        Me._txtNamePhoneDigits_0.Name = "_txtNamePhoneDigits_0"
        Me._txtNamePhoneDigits_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtNamePhoneDigits_0.Size = New System.Drawing.Size(25, 20)
        Me._txtNamePhoneDigits_0.TabIndex = 48
        Me._txtNamePhoneDigits_0.Tag = "txtNamePhoneDigits"
        Me._txtNamePhoneDigits_0.Text = "4"
        Me.ToolTip1.SetToolTip(Me._txtNamePhoneDigits_0, "The number of phone digits from the right")
        '
        '_cboCustNoName_0
        '
        Me._cboCustNoName_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboCustNoName_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCustNoName_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCustNoName_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCustNoName_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCustNoName_0.Location = New System.Drawing.Point(400, 368)
        Me._cboCustNoName_0.Name = "_cboCustNoName_0"
        Me._cboCustNoName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCustNoName_0.Size = New System.Drawing.Size(265, 22)
        Me._cboCustNoName_0.TabIndex = 49
        Me._cboCustNoName_0.Tag = "cboCustNoName"
        Me.ToolTip1.SetToolTip(Me._cboCustNoName_0, "You can force all transactions to use this one customer name by selecting 'Use 1 " &
        "Name Below'  (above).")
        '
        '_cboClass_0
        '
        Me._cboClass_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboClass_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboClass_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboClass_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboClass_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboClass_0.Location = New System.Drawing.Point(208, 440)
        Me._cboClass_0.Name = "_cboClass_0"
        Me._cboClass_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboClass_0.Size = New System.Drawing.Size(193, 22)
        Me._cboClass_0.TabIndex = 50
        Me._cboClass_0.Tag = "cboClass"
        Me.ToolTip1.SetToolTip(Me._cboClass_0, "This Class will be used on the sales transactions that are created")
        Me._cboClass_0.Visible = False
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_0.Location = New System.Drawing.Point(8, 65)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(289, 16)
        Me._lbl_0.TabIndex = 61
        Me._lbl_0.Text = "Cart Additional Info (Path or SQL String)   Interface Name="
        '
        '_Label19_0
        '
        Me._Label19_0.AutoSize = True
        Me._Label19_0.BackColor = System.Drawing.SystemColors.Control
        Me._Label19_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._Label19_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Label19_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Label19_0.Location = New System.Drawing.Point(8, 104)
        Me._Label19_0.Name = "_Label19_0"
        Me._Label19_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Label19_0.Size = New System.Drawing.Size(389, 14)
        Me._Label19_0.TabIndex = 42
        Me._Label19_0.Text = "Cart ID/User ID                                                    Password  /  Authorization Code"
        '
        '_lbl_16
        '
        Me._lbl_16.AutoSize = True
        Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_16.Location = New System.Drawing.Point(8, 16)
        Me._lbl_16.Name = "_lbl_16"
        Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_16.Size = New System.Drawing.Size(616, 14)
        Me._lbl_16.TabIndex = 40
        Me._lbl_16.Text = "Base URL or Connection String  for the Web Site                      Transaction No Prefix         Shopping Cart or Source   Currency="
        '
        '_lbl_87
        '
        Me._lbl_87.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_87.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_87.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_87.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_87.Location = New System.Drawing.Point(8, 424)
        Me._lbl_87.Name = "_lbl_87"
        Me._lbl_87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_87.Size = New System.Drawing.Size(137, 17)
        Me._lbl_87.TabIndex = 38
        Me._lbl_87.Text = "Last Order Processed"
        '
        '_lblLastOrder_0
        '
        Me._lblLastOrder_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrder_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrder_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrder_0.Location = New System.Drawing.Point(8, 440)
        Me._lblLastOrder_0.Name = "_lblLastOrder_0"
        Me._lblLastOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrder_0.Size = New System.Drawing.Size(193, 17)
        Me._lblLastOrder_0.TabIndex = 36
        Me._lblLastOrder_0.Tag = "lblLastOrder"
        '
        '_lblPickACart_0
        '
        Me._lblPickACart_0.AutoSize = True
        Me._lblPickACart_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblPickACart_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblPickACart_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPickACart_0.ForeColor = System.Drawing.Color.Red
        Me._lblPickACart_0.Location = New System.Drawing.Point(488, 56)
        Me._lblPickACart_0.Name = "_lblPickACart_0"
        Me._lblPickACart_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblPickACart_0.Size = New System.Drawing.Size(242, 19)
        Me._lblPickACart_0.TabIndex = 34
        Me._lblPickACart_0.Text = "Please Pick an Interface Above"
        Me._lblPickACart_0.Visible = False
        '
        '_lblLastOrderDate_0
        '
        Me._lblLastOrderDate_0.BackColor = System.Drawing.SystemColors.Control
        Me._lblLastOrderDate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLastOrderDate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblLastOrderDate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLastOrderDate_0.Location = New System.Drawing.Point(248, 376)
        Me._lblLastOrderDate_0.Name = "_lblLastOrderDate_0"
        Me._lblLastOrderDate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLastOrderDate_0.Size = New System.Drawing.Size(121, 17)
        Me._lblLastOrderDate_0.TabIndex = 32
        '
        '_cboCashier_1
        '
        Me._cboCashier_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboCashier_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCashier_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCashier_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCashier_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCashier_1.Location = New System.Drawing.Point(703, 424)
        Me._cboCashier_1.Name = "_cboCashier_1"
        Me._cboCashier_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCashier_1.Size = New System.Drawing.Size(89, 22)
        Me._cboCashier_1.TabIndex = 192
        Me._cboCashier_1.Tag = "cboCashier"
        Me.ToolTip1.SetToolTip(Me._cboCashier_1, "Cashier (Silver Edition or Better)")
        '
        '_txtPromoCode_1
        '
        Me._txtPromoCode_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtPromoCode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtPromoCode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPromoCode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPromoCode_1.Location = New System.Drawing.Point(703, 448)
        Me._txtPromoCode_1.Name = "_txtPromoCode_1"
        Me._txtPromoCode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPromoCode_1.Size = New System.Drawing.Size(89, 20)
        Me._txtPromoCode_1.TabIndex = 192
        Me._txtPromoCode_1.Tag = "txtPromoCode"
        Me.ToolTip1.SetToolTip(Me._txtPromoCode_1, "PromoCode (Silver Edition or Better)")
        '
        '_cboCashier_2
        '
        Me._cboCashier_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboCashier_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCashier_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCashier_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCashier_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCashier_2.Location = New System.Drawing.Point(708, 421)
        Me._cboCashier_2.Name = "_cboCashier_2"
        Me._cboCashier_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCashier_2.Size = New System.Drawing.Size(89, 22)
        Me._cboCashier_2.TabIndex = 192
        Me._cboCashier_2.Tag = "cboCashier"
        Me.ToolTip1.SetToolTip(Me._cboCashier_2, "Cashier (Silver Edition or Better)")
        '
        '_txtPromoCode_2
        '
        Me._txtPromoCode_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtPromoCode_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtPromoCode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPromoCode_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPromoCode_2.Location = New System.Drawing.Point(706, 448)
        Me._txtPromoCode_2.Name = "_txtPromoCode_2"
        Me._txtPromoCode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPromoCode_2.Size = New System.Drawing.Size(89, 20)
        Me._txtPromoCode_2.TabIndex = 192
        Me._txtPromoCode_2.Tag = "txtPromoCode"
        Me.ToolTip1.SetToolTip(Me._txtPromoCode_2, "PromoCode (Silver Edition or Better)")
        '
        '_cboCashier_3
        '
        Me._cboCashier_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCashier_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCashier_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCashier_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCashier_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCashier_3.Location = New System.Drawing.Point(708, 421)
        Me._cboCashier_3.Name = "_cboCashier_3"
        Me._cboCashier_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCashier_3.Size = New System.Drawing.Size(89, 22)
        Me._cboCashier_3.TabIndex = 192
        Me._cboCashier_3.Tag = "cboCashier"
        Me.ToolTip1.SetToolTip(Me._cboCashier_3, "Cashier (Silver Edition or Better)")
        '
        '_txtPromoCode_3
        '
        Me._txtPromoCode_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtPromoCode_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtPromoCode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPromoCode_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPromoCode_3.Location = New System.Drawing.Point(708, 446)
        Me._txtPromoCode_3.Name = "_txtPromoCode_3"
        Me._txtPromoCode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPromoCode_3.Size = New System.Drawing.Size(89, 20)
        Me._txtPromoCode_3.TabIndex = 192
        Me._txtPromoCode_3.Tag = "txtPromoCode"
        Me.ToolTip1.SetToolTip(Me._txtPromoCode_3, "PromoCode (Silver Edition or Better)")
        '
        '_cboCashier_4
        '
        Me._cboCashier_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboCashier_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCashier_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me._cboCashier_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCashier_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCashier_4.Location = New System.Drawing.Point(703, 423)
        Me._cboCashier_4.Name = "_cboCashier_4"
        Me._cboCashier_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCashier_4.Size = New System.Drawing.Size(89, 22)
        Me._cboCashier_4.TabIndex = 192
        Me._cboCashier_4.Tag = "cboCashier"
        Me.ToolTip1.SetToolTip(Me._cboCashier_4, "Cashier (Silver Edition or Better)")
        '
        '_txtPromoCode_4
        '
        Me._txtPromoCode_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtPromoCode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtPromoCode_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPromoCode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPromoCode_4.Location = New System.Drawing.Point(703, 451)
        Me._txtPromoCode_4.Name = "_txtPromoCode_4"
        Me._txtPromoCode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPromoCode_4.Size = New System.Drawing.Size(89, 20)
        Me._txtPromoCode_4.TabIndex = 192
        Me._txtPromoCode_4.Tag = "txtPromoCode"
        Me.ToolTip1.SetToolTip(Me._txtPromoCode_4, "PromoCode (Silver Edition or Better)")
        '
        '_cboCashier_5
        '
        Me._cboCashier_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboCashier_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCashier_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCashier_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCashier_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCashier_5.Location = New System.Drawing.Point(703, 424)
        Me._cboCashier_5.Name = "_cboCashier_5"
        Me._cboCashier_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCashier_5.Size = New System.Drawing.Size(89, 22)
        Me._cboCashier_5.TabIndex = 192
        Me._cboCashier_5.Tag = "cboCashier"
        Me.ToolTip1.SetToolTip(Me._cboCashier_5, "Cashier (Silver Edition or Better)")
        '
        '_txtPromoCode_5
        '
        Me._txtPromoCode_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtPromoCode_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._txtPromoCode_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPromoCode_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtPromoCode_5.Location = New System.Drawing.Point(703, 449)
        Me._txtPromoCode_5.Name = "_txtPromoCode_5"
        Me._txtPromoCode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtPromoCode_5.Size = New System.Drawing.Size(89, 20)
        Me._txtPromoCode_5.TabIndex = 192
        Me._txtPromoCode_5.Tag = "txtPromoCode"
        Me.ToolTip1.SetToolTip(Me._txtPromoCode_5, "PromoCode (Silver Edition or Better)")
        '
        '_fraBase_5
        '
        Me._fraBase_5.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_5.Controls.Add(Me._cboQBPOSStoreNo_1)
        Me._fraBase_5.Controls.Add(Me._lblQBPOSStoreNo_1)
        Me._fraBase_5.Controls.Add(Me.Label73)
        Me._fraBase_5.Controls.Add(Me.Label67)
        Me._fraBase_5.Controls.Add(Me._txtCurrencyXRate_1)
        Me._fraBase_5.Controls.Add(Me.Label65)
        Me._fraBase_5.Controls.Add(Me._cboCurrency_1)
        Me._fraBase_5.Controls.Add(Me.Label57)
        Me._fraBase_5.Controls.Add(Me._cboCustomerType_1)
        Me._fraBase_5.Controls.Add(Me._cboCustomerTerms_1)
        Me._fraBase_5.Controls.Add(Me._txtPromoCode_1)
        Me._fraBase_5.Controls.Add(Me.Label31)
        Me._fraBase_5.Controls.Add(Me._cboCashier_1)
        Me._fraBase_5.Controls.Add(Me.Label32)
        Me._fraBase_5.Controls.Add(Me.Label33)
    End Sub
#End Region
End Class
