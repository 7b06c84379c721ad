Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart16()
        Me._fraBase_2.Controls.Add(Me.fraMoreSettings)
        Me._fraBase_2.Controls.Add(Me.cboTemplate)
        Me._fraBase_2.Controls.Add(Me._lbl_34)
        Me._fraBase_2.Controls.Add(Me._lbl_58)
        Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_2.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_2.Name = "_fraBase_2"
        Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_2.Size = New System.Drawing.Size(820, 545)
        Me._fraBase_2.TabIndex = 108
        Me._fraBase_2.TabStop = False
        '
        'txtSalesTaxRate
        '
        Me.txtSalesTaxRate.Location = New System.Drawing.Point(745, 73)
        Me.txtSalesTaxRate.Name = "txtSalesTaxRate"
        Me.txtSalesTaxRate.Size = New System.Drawing.Size(43, 20)
        Me.txtSalesTaxRate.TabIndex = 510
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(665, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 14)
        Me.Label2.TabIndex = 509
        Me.Label2.Text = "Sales Tax Rate="
        '
        'lstOptsAddtlSettings
        '
        Me.lstOptsAddtlSettings.BackColor = System.Drawing.SystemColors.Window
        Me.lstOptsAddtlSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstOptsAddtlSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstOptsAddtlSettings.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstOptsAddtlSettings.Items.AddRange(New Object() {"Force Trans Date", "Do NOT flag orders based on Accept/Ignore Status Codes", "Do NOT use CheckNum to indicate a tender type of check", "All Item Options are Items", "Ignore Truncation Messages", "Check UPC Length"})
        Me.lstOptsAddtlSettings.Location = New System.Drawing.Point(288, 40)
        Me.lstOptsAddtlSettings.Name = "lstOptsAddtlSettings"
        Me.lstOptsAddtlSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstOptsAddtlSettings.Size = New System.Drawing.Size(347, 79)
        Me.lstOptsAddtlSettings.TabIndex = 507
        Me.lstOptsAddtlSettings.Tag = "lstOptsAddtlSettings"
        '
        'fraMoreSettings
        '
        Me.fraMoreSettings.BackColor = System.Drawing.SystemColors.Control
        Me.fraMoreSettings.Controls.Add(Me.grpAutoNotInBalCorrect)
        Me.fraMoreSettings.Controls.Add(Me.txtSOClosedStatus)
        Me.fraMoreSettings.Controls.Add(Me.chkRedoIfRowsAffectedIf0)
        Me.fraMoreSettings.Controls.Add(Me.chkSOClosedIfPaid)
        Me.fraMoreSettings.Controls.Add(Me.Label62)
        Me.fraMoreSettings.Controls.Add(Me.cboSOStatus)
        Me.fraMoreSettings.Controls.Add(Me.chkCheckOrderTotalAfter)
        Me.fraMoreSettings.Controls.Add(Me.chkAddTerms)
        Me.fraMoreSettings.Controls.Add(Me.chkItemTruncationIsErr)
        Me.fraMoreSettings.Controls.Add(Me.cboItemOptionAppend)
        Me.fraMoreSettings.Controls.Add(Me.chkSetToPrint)
        Me.fraMoreSettings.Controls.Add(Me.chkMarkPending)
        Me.fraMoreSettings.Controls.Add(Me.chkBlankQtyIsOne)
        Me.fraMoreSettings.Controls.Add(Me.chkUsePaymentInfo)
        Me.fraMoreSettings.Controls.Add(Me.chkCheckOrderTotal)
        Me.fraMoreSettings.Controls.Add(Me._chks_8)
        Me.fraMoreSettings.Controls.Add(Me.txtReplaceColonWith)
        Me.fraMoreSettings.Controls.Add(Me.chkUseTrnsRefAsPayRef)
        Me.fraMoreSettings.Controls.Add(Me.chkRowsAffected)
        Me.fraMoreSettings.Controls.Add(Me.chkSetToBeEmailed)
        Me.fraMoreSettings.Controls.Add(Me.chkAddMethods)
        Me.fraMoreSettings.Controls.Add(Me.Label9)
        Me.fraMoreSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMoreSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMoreSettings.Location = New System.Drawing.Point(8, 184)
        Me.fraMoreSettings.Name = "fraMoreSettings"
        Me.fraMoreSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMoreSettings.Size = New System.Drawing.Size(812, 361)
        Me.fraMoreSettings.TabIndex = 119
        Me.fraMoreSettings.TabStop = False
        Me.fraMoreSettings.Text = "More Setting"
        '
        'chkSOClosedIfPaid
        '
        Me.chkSOClosedIfPaid.AutoSize = True
        Me.chkSOClosedIfPaid.BackColor = System.Drawing.SystemColors.Control
        Me.chkSOClosedIfPaid.Checked = True
        Me.chkSOClosedIfPaid.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSOClosedIfPaid.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSOClosedIfPaid.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSOClosedIfPaid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSOClosedIfPaid.Location = New System.Drawing.Point(272, 87)
        Me.chkSOClosedIfPaid.Name = "chkSOClosedIfPaid"
        Me.chkSOClosedIfPaid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSOClosedIfPaid.Size = New System.Drawing.Size(192, 18)
        Me.chkSOClosedIfPaid.TabIndex = 466
        Me.chkSOClosedIfPaid.Tag = "chkSOClosedIfPaid"
        Me.chkSOClosedIfPaid.Text = "Sales Order Close if Paid.  Status="
        Me.chkSOClosedIfPaid.UseVisualStyleBackColor = False
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(269, 43)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(143, 14)
        Me.Label62.TabIndex = 465
        Me.Label62.Text = "Sales Order Status (default)"
        '
        'chkSetToPrint
        '
        Me.chkSetToPrint.AutoSize = True
        Me.chkSetToPrint.BackColor = System.Drawing.SystemColors.Control
        Me.chkSetToPrint.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSetToPrint.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSetToPrint.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSetToPrint.Location = New System.Drawing.Point(623, 66)
        Me.chkSetToPrint.Name = "chkSetToPrint"
        Me.chkSetToPrint.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSetToPrint.Size = New System.Drawing.Size(74, 18)
        Me.chkSetToPrint.TabIndex = 131
        Me.chkSetToPrint.Tag = "chkSetToPrint"
        Me.chkSetToPrint.Text = "SetToPrint"
        Me.chkSetToPrint.UseVisualStyleBackColor = False
        Me.chkSetToPrint.Visible = False
        '
        'txtReplaceColonWith
        '
        Me.txtReplaceColonWith.AcceptsReturn = True
        Me.txtReplaceColonWith.BackColor = System.Drawing.SystemColors.Window
        Me.txtReplaceColonWith.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtReplaceColonWith.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtReplaceColonWith.Location = New System.Drawing.Point(224, 80)
        Me.txtReplaceColonWith.MaxLength = 0
        Me.txtReplaceColonWith.Name = "txtReplaceColonWith"
        Me.txtReplaceColonWith.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtReplaceColonWith.Size = New System.Drawing.Size(25, 20)
        Me.txtReplaceColonWith.TabIndex = 125
        Me.txtReplaceColonWith.Tag = "txtReplaceColonWith"
        Me.txtReplaceColonWith.Text = "-"
        Me.txtReplaceColonWith.Visible = False
        '
        '_lbl_34
        '
        Me._lbl_34.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_34.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_34.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_34.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_34.Location = New System.Drawing.Point(288, 17)
        Me._lbl_34.Name = "_lbl_34"
        Me._lbl_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_34.Size = New System.Drawing.Size(500, 21)
        Me._lbl_34.TabIndex = 508
        Me._lbl_34.Text = "Options                                                                        " &
    "                                                    Trans  Date"
        '
        '_lbl_58
        '
        Me._lbl_58.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_58.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_58.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_58.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_58.Location = New System.Drawing.Point(272, 148)
        Me._lbl_58.Name = "_lbl_58"
        Me._lbl_58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_58.Size = New System.Drawing.Size(57, 17)
        Me._lbl_58.TabIndex = 139
        Me._lbl_58.Text = "Template"
        Me._lbl_58.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_58.Visible = False
        '
        '_SSTab1_TabPageAdvanced
        '
        Me._SSTab1_TabPageAdvanced.BackColor = System.Drawing.Color.Transparent
        Me._SSTab1_TabPageAdvanced.Controls.Add(Me._fraBase_3)
        Me._SSTab1_TabPageAdvanced.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPageAdvanced.Name = "_SSTab1_TabPageAdvanced"
        Me._SSTab1_TabPageAdvanced.Size = New System.Drawing.Size(859, 599)
        Me._SSTab1_TabPageAdvanced.TabIndex = 3
        Me._SSTab1_TabPageAdvanced.Text = "Advanced Settings"
        Me._SSTab1_TabPageAdvanced.UseVisualStyleBackColor = True
        '
        '_fraBase_3
        '
        Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_3.Controls.Add(Me.fraReplace)
        Me._fraBase_3.Controls.Add(Me.fraPro)
        Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_3.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_3.Name = "_fraBase_3"
        Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_3.Size = New System.Drawing.Size(820, 545)
        Me._fraBase_3.TabIndex = 140
        Me._fraBase_3.TabStop = False
        '
        'fraPro
        '
        Me.fraPro.BackColor = System.Drawing.SystemColors.Control
        Me.fraPro.Controls.Add(Me.chkUseItemDescInQB)
        Me.fraPro.Controls.Add(Me.chkUseItemDescInInput)
        Me.fraPro.Controls.Add(Me.Label78)
        Me.fraPro.Controls.Add(Me.cboSKUto)
        Me.fraPro.Controls.Add(Me._Frame6_1)
        Me.fraPro.Controls.Add(Me.chkUpdateItemsDesc)
        Me.fraPro.Controls.Add(Me.fraOrderNumber)
        Me.fraPro.Controls.Add(Me._Frame6_0)
        Me.fraPro.Controls.Add(Me.chkNameConform)
        Me.fraPro.Controls.Add(Me.chkMatchSubItemsToItems)
        Me.fraPro.Controls.Add(Me.chkItemUseNameIfDescBlank)
        Me.fraPro.Controls.Add(Me.chkPutItemInFrontOfDesc)
        Me.fraPro.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPro.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraPro.Location = New System.Drawing.Point(0, 11)
        Me.fraPro.Name = "fraPro"
        Me.fraPro.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraPro.Size = New System.Drawing.Size(416, 516)
        Me.fraPro.TabIndex = 151
        Me.fraPro.TabStop = False
        Me.fraPro.Text = "Silver Edition Settings"
        '
        'chkUseItemDescInQB
        '
        Me.chkUseItemDescInQB.AutoSize = True
        Me.chkUseItemDescInQB.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseItemDescInQB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseItemDescInQB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseItemDescInQB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseItemDescInQB.Location = New System.Drawing.Point(8, 105)
        Me.chkUseItemDescInQB.Name = "chkUseItemDescInQB"
        Me.chkUseItemDescInQB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseItemDescInQB.Size = New System.Drawing.Size(124, 18)
        Me.chkUseItemDescInQB.TabIndex = 463
        Me.chkUseItemDescInQB.Tag = "chkUseItemDescInQB"
        Me.chkUseItemDescInQB.Text = "Use Item Desc In QB"
        Me.chkUseItemDescInQB.UseVisualStyleBackColor = False
        '
        'chkUseItemDescInInput
        '
        Me.chkUseItemDescInInput.AutoSize = True
        Me.chkUseItemDescInInput.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseItemDescInInput.Checked = True
        Me.chkUseItemDescInInput.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseItemDescInInput.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseItemDescInInput.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseItemDescInInput.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseItemDescInInput.Location = New System.Drawing.Point(8, 87)
        Me.chkUseItemDescInInput.Name = "chkUseItemDescInInput"
        Me.chkUseItemDescInInput.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseItemDescInInput.Size = New System.Drawing.Size(132, 18)
        Me.chkUseItemDescInInput.TabIndex = 464
        Me.chkUseItemDescInInput.Tag = "chkUseItemDescInInput"
        Me.chkUseItemDescInInput.Text = "Use Item Desc In Input"
        Me.chkUseItemDescInInput.UseVisualStyleBackColor = False
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(308, 16)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(103, 28)
        Me.Label78.TabIndex = 174
        Me.Label78.Text = "Put Interface's SKU " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "into this Field"
        '
        'fraOrderNumber
        '
        Me.fraOrderNumber.BackColor = System.Drawing.SystemColors.Control
        Me.fraOrderNumber.Controls.Add(Me.txtOrderNoField)
        Me.fraOrderNumber.Controls.Add(Me.chkOrderNoRemoveChar)
        Me.fraOrderNumber.Controls.Add(Me.chkOrderNoInCheckNo)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoSplitUse)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoSplitLast)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoSplitFirst)
        Me.fraOrderNumber.Controls.Add(Me.txtOrderNoSepChar)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoTruncateRight)
        Me.fraOrderNumber.Controls.Add(Me.chkUseCartsOrderNo)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoTruncateLeft)
        Me.fraOrderNumber.Controls.Add(Me.optOrderNoUseAsIs)
        Me.fraOrderNumber.Controls.Add(Me.Label44)
        Me.fraOrderNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOrderNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOrderNumber.Location = New System.Drawing.Point(8, 304)
        Me.fraOrderNumber.Name = "fraOrderNumber"
        Me.fraOrderNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOrderNumber.Size = New System.Drawing.Size(353, 159)
        Me.fraOrderNumber.TabIndex = 159
        Me.fraOrderNumber.TabStop = False
        Me.fraOrderNumber.Text = "Order Number to Transaction Number Usage"
        Me.fraOrderNumber.Visible = False
        '
        'txtOrderNoField
        '
        Me.txtOrderNoField.AcceptsReturn = True
        Me.txtOrderNoField.BackColor = System.Drawing.SystemColors.Window
        Me.txtOrderNoField.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtOrderNoField.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrderNoField.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtOrderNoField.Location = New System.Drawing.Point(264, 56)
        Me.txtOrderNoField.MaxLength = 0
        Me.txtOrderNoField.Name = "txtOrderNoField"
        Me.txtOrderNoField.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtOrderNoField.Size = New System.Drawing.Size(17, 20)
        Me.txtOrderNoField.TabIndex = 185
        Me.txtOrderNoField.Tag = "txtOrderNoField"
        Me.txtOrderNoField.Text = "1"
        Me.txtOrderNoField.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label44.Location = New System.Drawing.Point(208, 56)
        Me.Label44.Name = "Label44"
        Me.Label44.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label44.Size = New System.Drawing.Size(73, 17)
        Me.Label44.TabIndex = 170
        Me.Label44.Text = "Use Field #"
        '
        'chkItemUseNameIfDescBlank
        '
        Me.chkItemUseNameIfDescBlank.BackColor = System.Drawing.SystemColors.Control
        Me.chkItemUseNameIfDescBlank.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItemUseNameIfDescBlank.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemUseNameIfDescBlank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItemUseNameIfDescBlank.Location = New System.Drawing.Point(8, 129)
        Me.chkItemUseNameIfDescBlank.Name = "chkItemUseNameIfDescBlank"
        Me.chkItemUseNameIfDescBlank.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkItemUseNameIfDescBlank.Size = New System.Drawing.Size(257, 38)
        Me.chkItemUseNameIfDescBlank.TabIndex = 462
        Me.chkItemUseNameIfDescBlank.Tag = "chkItemUseNameIfDescBlank \ (For Testing Only)"
        Me.chkItemUseNameIfDescBlank.Text = "Use Item Name for NEW Item Description if the Desc is blank or not to be used fro" &
    "m the input (For Testing Only)"
        Me.chkItemUseNameIfDescBlank.UseVisualStyleBackColor = False
        '
        'chkPutItemInFrontOfDesc
        '
        Me.chkPutItemInFrontOfDesc.AutoSize = True
        Me.chkPutItemInFrontOfDesc.BackColor = System.Drawing.SystemColors.Control
        Me.chkPutItemInFrontOfDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPutItemInFrontOfDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPutItemInFrontOfDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPutItemInFrontOfDesc.Location = New System.Drawing.Point(157, 87)
        Me.chkPutItemInFrontOfDesc.Name = "chkPutItemInFrontOfDesc"
        Me.chkPutItemInFrontOfDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPutItemInFrontOfDesc.Size = New System.Drawing.Size(171, 18)
        Me.chkPutItemInFrontOfDesc.TabIndex = 193
        Me.chkPutItemInFrontOfDesc.Tag = "chkPutItemInFrontOfDesc"
        Me.chkPutItemInFrontOfDesc.Text = "Put Item Name in front of Desc"
        Me.chkPutItemInFrontOfDesc.UseVisualStyleBackColor = False
        '
        'TabStore1
        '
        Me.TabStore1.BackColor = System.Drawing.SystemColors.Control
        Me.TabStore1.Controls.Add(Me.TabControl1)
        Me.TabStore1.Location = New System.Drawing.Point(4, 22)
        Me.TabStore1.Name = "TabStore1"
        Me.TabStore1.Size = New System.Drawing.Size(859, 599)
        Me.TabStore1.TabIndex = 4
        Me.TabStore1.Text = "Interface 1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(842, 589)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me._fraBase_4)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(834, 562)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Base"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me._grpFTPSettings_0)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(834, 563)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Other"
        '
        '_grpFTPSettings_0
        '
        Me._grpFTPSettings_0.Controls.Add(Me._lstFTPOptions_0)
        Me._grpFTPSettings_0.Controls.Add(Me._txtFTPPW_0)
        Me._grpFTPSettings_0.Controls.Add(Me.Label112)
        Me._grpFTPSettings_0.Controls.Add(Me._txtFTPUser_0)
        Me._grpFTPSettings_0.Controls.Add(Me._txtFTPURL_0)
        Me._grpFTPSettings_0.Controls.Add(Me.Label113)
        Me._grpFTPSettings_0.Controls.Add(Me.Label114)
        Me._grpFTPSettings_0.Location = New System.Drawing.Point(6, 15)
        Me._grpFTPSettings_0.Name = "_grpFTPSettings_0"
        Me._grpFTPSettings_0.Size = New System.Drawing.Size(589, 253)
        Me._grpFTPSettings_0.TabIndex = 371
        Me._grpFTPSettings_0.TabStop = False
        Me._grpFTPSettings_0.Text = "FTP Settings"
        '
        '_lstFTPOptions_0
        '
        Me._lstFTPOptions_0.CheckOnClick = True
        Me._lstFTPOptions_0.FormattingEnabled = True
        Me._lstFTPOptions_0.Items.AddRange(New Object() {"Disabled", "Upload Disabled", "Disable Check if Image Exists"})
        Me._lstFTPOptions_0.Location = New System.Drawing.Point(326, 32)
        Me._lstFTPOptions_0.Name = "_lstFTPOptions_0"
        Me._lstFTPOptions_0.Size = New System.Drawing.Size(203, 49)
        Me._lstFTPOptions_0.TabIndex = 19
        Me._lstFTPOptions_0.Tag = "lstFTPOptions"
        '
        '_txtFTPPW_0
        '
        Me._txtFTPPW_0.Location = New System.Drawing.Point(22, 141)
        Me._txtFTPPW_0.Name = "_txtFTPPW_0"
        Me._txtFTPPW_0.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me._txtFTPPW_0.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPPW_0.TabIndex = 18
        Me._txtFTPPW_0.Tag = "txtFTPPW"
        Me._txtFTPPW_0.Text = "FTP_PASSWORD_PLACEHOLDER"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(19, 125)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(57, 14)
        Me.Label112.TabIndex = 17
        Me.Label112.Text = "Password"
        '
        '_txtFTPUser_0
        '
        Me._txtFTPUser_0.Location = New System.Drawing.Point(22, 89)
        Me._txtFTPUser_0.Name = "_txtFTPUser_0"
        Me._txtFTPUser_0.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPUser_0.TabIndex = 16
        Me._txtFTPUser_0.Tag = "txtFTPUser"
        Me._txtFTPUser_0.Text = "imageupload"
        '
        '_txtFTPURL_0
        '
        Me._txtFTPURL_0.Location = New System.Drawing.Point(22, 39)
        Me._txtFTPURL_0.Name = "_txtFTPURL_0"
        Me._txtFTPURL_0.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPURL_0.TabIndex = 15
        Me._txtFTPURL_0.Tag = "txtFTPURL"
        Me._txtFTPURL_0.Text = "ftp:\\images.example"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(19, 73)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(30, 14)
        Me.Label113.TabIndex = 14
        Me.Label113.Text = "User"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(19, 23)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(48, 14)
        Me.Label114.TabIndex = 13
        Me.Label114.Text = "FTP URL"
        '
        'TabStore2
        '
        Me.TabStore2.BackColor = System.Drawing.SystemColors.Control
        Me.TabStore2.Controls.Add(Me.TabControl2)
        Me.TabStore2.Location = New System.Drawing.Point(4, 22)
        Me.TabStore2.Name = "TabStore2"
        Me.TabStore2.Size = New System.Drawing.Size(859, 599)
        Me.TabStore2.TabIndex = 5
        Me.TabStore2.Text = "Interface 2"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(9, 7)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(848, 584)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me._fraBase_5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 23)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(840, 557)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Base"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me._grpFTPSettings_1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(840, 558)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Other"
        '
        '_grpFTPSettings_1
        '
        Me._grpFTPSettings_1.Controls.Add(Me._lstFTPOptions_1)
        Me._grpFTPSettings_1.Controls.Add(Me._txtFTPPW_1)
        Me._grpFTPSettings_1.Controls.Add(Me.Label116)
        Me._grpFTPSettings_1.Controls.Add(Me._txtFTPUser_1)
        Me._grpFTPSettings_1.Controls.Add(Me._txtFTPURL_1)
        Me._grpFTPSettings_1.Controls.Add(Me.Label117)
        Me._grpFTPSettings_1.Controls.Add(Me.Label118)
        Me._grpFTPSettings_1.Location = New System.Drawing.Point(6, 6)
        Me._grpFTPSettings_1.Name = "_grpFTPSettings_1"
        Me._grpFTPSettings_1.Size = New System.Drawing.Size(589, 253)
        Me._grpFTPSettings_1.TabIndex = 372
        Me._grpFTPSettings_1.TabStop = False
        Me._grpFTPSettings_1.Text = "FTP Settings"
        '
        '_lstFTPOptions_1
        '
        Me._lstFTPOptions_1.CheckOnClick = True
        Me._lstFTPOptions_1.FormattingEnabled = True
        Me._lstFTPOptions_1.Items.AddRange(New Object() {"Disabled", "Upload Disabled"})
        Me._lstFTPOptions_1.Location = New System.Drawing.Point(326, 32)
        Me._lstFTPOptions_1.Name = "_lstFTPOptions_1"
        Me._lstFTPOptions_1.Size = New System.Drawing.Size(203, 49)
        Me._lstFTPOptions_1.TabIndex = 19
        Me._lstFTPOptions_1.Tag = "lstFTPOptions"
        '
        '_txtFTPPW_1
        '
        Me._txtFTPPW_1.Location = New System.Drawing.Point(22, 141)
        Me._txtFTPPW_1.Name = "_txtFTPPW_1"
        Me._txtFTPPW_1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me._txtFTPPW_1.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPPW_1.TabIndex = 18
        Me._txtFTPPW_1.Tag = "txtFTPPW"
        Me._txtFTPPW_1.Text = "FTP_PASSWORD_PLACEHOLDER"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(19, 125)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(57, 14)
        Me.Label116.TabIndex = 17
        Me.Label116.Text = "Password"
        '
        '_txtFTPUser_1
        '
        Me._txtFTPUser_1.Location = New System.Drawing.Point(22, 89)
        Me._txtFTPUser_1.Name = "_txtFTPUser_1"
        Me._txtFTPUser_1.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPUser_1.TabIndex = 16
        Me._txtFTPUser_1.Tag = "txtFTPUser"
        Me._txtFTPUser_1.Text = "imageupload"
        '
        '_txtFTPURL_1
        '
        Me._txtFTPURL_1.Location = New System.Drawing.Point(22, 39)
        Me._txtFTPURL_1.Name = "_txtFTPURL_1"
        Me._txtFTPURL_1.Size = New System.Drawing.Size(255, 20)
        Me._txtFTPURL_1.TabIndex = 15
        Me._txtFTPURL_1.Tag = "txtFTPURL"
        Me._txtFTPURL_1.Text = "ftp:\\images.example"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(19, 73)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(30, 14)
        Me.Label117.TabIndex = 14
        Me.Label117.Text = "User"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(19, 23)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(48, 14)
        Me.Label118.TabIndex = 13
        Me.Label118.Text = "FTP URL"
        '
        'TabStore3
        '
        Me.TabStore3.BackColor = System.Drawing.Color.Transparent
        Me.TabStore3.Controls.Add(Me._fraBase_6)
        Me.TabStore3.Location = New System.Drawing.Point(4, 22)
        Me.TabStore3.Name = "TabStore3"
        Me.TabStore3.Size = New System.Drawing.Size(859, 599)
        Me.TabStore3.TabIndex = 6
        Me.TabStore3.Text = "Interface 3"
        Me.TabStore3.UseVisualStyleBackColor = True
        '
        'TabStore4
        '
        Me.TabStore4.BackColor = System.Drawing.Color.Transparent
        Me.TabStore4.Controls.Add(Me._fraBase_7)
        Me.TabStore4.Location = New System.Drawing.Point(4, 22)
        Me.TabStore4.Name = "TabStore4"
        Me.TabStore4.Size = New System.Drawing.Size(859, 599)
        Me.TabStore4.TabIndex = 7
        Me.TabStore4.Text = "Interface 4"
        Me.TabStore4.UseVisualStyleBackColor = True
        '
        'TabStore5
        '
        Me.TabStore5.BackColor = System.Drawing.Color.Transparent
        Me.TabStore5.Controls.Add(Me._fraBase_8)
        Me.TabStore5.Location = New System.Drawing.Point(4, 22)
        Me.TabStore5.Name = "TabStore5"
        Me.TabStore5.Size = New System.Drawing.Size(859, 599)
        Me.TabStore5.TabIndex = 8
        Me.TabStore5.Text = "Interface 5"
        Me.TabStore5.UseVisualStyleBackColor = True
        '
        'TabStore6
        '
        Me.TabStore6.BackColor = System.Drawing.Color.Transparent
        Me.TabStore6.Controls.Add(Me._fraBase_9)
        Me.TabStore6.Location = New System.Drawing.Point(4, 22)
        Me.TabStore6.Name = "TabStore6"
        Me.TabStore6.Size = New System.Drawing.Size(859, 599)
        Me.TabStore6.TabIndex = 9
        Me.TabStore6.Text = "Interface 6"
        Me.TabStore6.UseVisualStyleBackColor = True
        '
        'TabStore7
        '
        Me.TabStore7.BackColor = System.Drawing.Color.Transparent
        Me.TabStore7.Controls.Add(Me.GroupBox5)
        Me.TabStore7.Location = New System.Drawing.Point(4, 22)
        Me.TabStore7.Name = "TabStore7"
        Me.TabStore7.Size = New System.Drawing.Size(859, 599)
        Me.TabStore7.TabIndex = 10
        Me.TabStore7.Text = "Interface 7"
        Me.TabStore7.UseVisualStyleBackColor = True
        '
        'TabStore8
        '
        Me.TabStore8.BackColor = System.Drawing.Color.Transparent
        Me.TabStore8.Controls.Add(Me.GroupBox8)
        Me.TabStore8.Location = New System.Drawing.Point(4, 22)
        Me.TabStore8.Name = "TabStore8"
        Me.TabStore8.Size = New System.Drawing.Size(859, 599)
        Me.TabStore8.TabIndex = 13
        Me.TabStore8.Text = "Interface 8"
        Me.TabStore8.UseVisualStyleBackColor = True
        '
        'TabStore9
        '
        Me.TabStore9.BackColor = System.Drawing.Color.Transparent
        Me.TabStore9.Location = New System.Drawing.Point(4, 22)
        Me.TabStore9.Name = "TabStore9"
        Me.TabStore9.Size = New System.Drawing.Size(859, 599)
        Me.TabStore9.TabIndex = 14
        Me.TabStore9.Text = "Interface 9"
        Me.TabStore9.UseVisualStyleBackColor = True
        '
        'TabStore10
        '
        Me.TabStore10.BackColor = System.Drawing.Color.Transparent
        Me.TabStore10.Location = New System.Drawing.Point(4, 22)
        Me.TabStore10.Name = "TabStore10"
        Me.TabStore10.Size = New System.Drawing.Size(859, 599)
        Me.TabStore10.TabIndex = 15
        Me.TabStore10.Text = "Interface 10"
        Me.TabStore10.UseVisualStyleBackColor = True
        '
        'TabStore11
        '
        Me.TabStore11.BackColor = System.Drawing.Color.Transparent
        Me.TabStore11.Location = New System.Drawing.Point(4, 22)
        Me.TabStore11.Name = "TabStore11"
        Me.TabStore11.Size = New System.Drawing.Size(859, 599)
        Me.TabStore11.TabIndex = 16
        Me.TabStore11.Text = "Interface 11"
        Me.TabStore11.UseVisualStyleBackColor = True
        '
        'TabStore12
        '
        Me.TabStore12.BackColor = System.Drawing.Color.Transparent
        Me.TabStore12.Location = New System.Drawing.Point(4, 22)
        Me.TabStore12.Name = "TabStore12"
        Me.TabStore12.Size = New System.Drawing.Size(859, 599)
        Me.TabStore12.TabIndex = 17
        Me.TabStore12.Text = "Interface 12"
        Me.TabStore12.UseVisualStyleBackColor = True
        '
        'TabStore13
        '
        Me.TabStore13.BackColor = System.Drawing.Color.Transparent
        Me.TabStore13.Location = New System.Drawing.Point(4, 22)
        Me.TabStore13.Name = "TabStore13"
        Me.TabStore13.Size = New System.Drawing.Size(859, 599)
        Me.TabStore13.TabIndex = 18
        Me.TabStore13.Text = "Interface 13"
        Me.TabStore13.UseVisualStyleBackColor = True
        '
        'TabStore14
        '
        Me.TabStore14.BackColor = System.Drawing.Color.Transparent
        Me.TabStore14.Location = New System.Drawing.Point(4, 22)
        Me.TabStore14.Name = "TabStore14"
        Me.TabStore14.Size = New System.Drawing.Size(859, 599)
        Me.TabStore14.TabIndex = 19
        Me.TabStore14.Text = "Interface 14"
        Me.TabStore14.UseVisualStyleBackColor = True
        '
        'TabStore15
        '
        Me.TabStore15.BackColor = System.Drawing.Color.Transparent
        Me.TabStore15.Location = New System.Drawing.Point(4, 22)
        Me.TabStore15.Name = "TabStore15"
        Me.TabStore15.Size = New System.Drawing.Size(859, 599)
        Me.TabStore15.TabIndex = 20
        Me.TabStore15.Text = "Interface 15"
        Me.TabStore15.UseVisualStyleBackColor = True
        '
        'TabStore16
        '
        Me.TabStore16.BackColor = System.Drawing.Color.Transparent
        Me.TabStore16.Location = New System.Drawing.Point(4, 22)
        Me.TabStore16.Name = "TabStore16"
        Me.TabStore16.Size = New System.Drawing.Size(859, 599)
        Me.TabStore16.TabIndex = 21
        Me.TabStore16.Text = "Interface 16"
        Me.TabStore16.UseVisualStyleBackColor = True
        '
        'TabStore17
        '
        Me.TabStore17.BackColor = System.Drawing.Color.Transparent
        Me.TabStore17.Location = New System.Drawing.Point(4, 22)
        Me.TabStore17.Name = "TabStore17"
        Me.TabStore17.Size = New System.Drawing.Size(859, 599)
        Me.TabStore17.TabIndex = 22
        Me.TabStore17.Text = "Interface 17"
        Me.TabStore17.UseVisualStyleBackColor = True
        '
        'TabStore18
        '
        Me.TabStore18.BackColor = System.Drawing.Color.Transparent
        Me.TabStore18.Location = New System.Drawing.Point(4, 22)
        Me.TabStore18.Name = "TabStore18"
        Me.TabStore18.Size = New System.Drawing.Size(859, 599)
        Me.TabStore18.TabIndex = 23
        Me.TabStore18.Text = "Interface 18"
        Me.TabStore18.UseVisualStyleBackColor = True
        '
        'TabStore19
        '
        Me.TabStore19.BackColor = System.Drawing.Color.Transparent
        Me.TabStore19.Location = New System.Drawing.Point(4, 22)
        Me.TabStore19.Name = "TabStore19"
        Me.TabStore19.Size = New System.Drawing.Size(859, 599)
        Me.TabStore19.TabIndex = 24
        Me.TabStore19.Text = "Interface 19"
        Me.TabStore19.UseVisualStyleBackColor = True
        '
        'TabStore20
        '
        Me.TabStore20.BackColor = System.Drawing.Color.Transparent
        Me.TabStore20.Location = New System.Drawing.Point(4, 22)
        Me.TabStore20.Name = "TabStore20"
        Me.TabStore20.Size = New System.Drawing.Size(859, 599)
        Me.TabStore20.TabIndex = 25
        Me.TabStore20.Text = "Interface 20"
        Me.TabStore20.UseVisualStyleBackColor = True
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Size = New System.Drawing.Size(859, 599)
        Me.TabPage14.TabIndex = 26
        Me.TabPage14.Text = "TabPage14"
        '
        'TabControl
        '
        Me.TabControl.BackColor = System.Drawing.Color.Transparent
        Me.TabControl.Controls.Add(Me._fraBase_11)
        Me.TabControl.Location = New System.Drawing.Point(4, 22)
        Me.TabControl.Name = "TabControl"
        Me.TabControl.Size = New System.Drawing.Size(859, 599)
        Me.TabControl.TabIndex = 11
        Me.TabControl.Text = "Control"
        Me.TabControl.UseVisualStyleBackColor = True
        '
        '_fraBase_11
        '
        Me._fraBase_11.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_11.Controls.Add(Me.grpPOSNameLookups)
        Me._fraBase_11.Controls.Add(Me.chkArchiveOrders)
        Me._fraBase_11.Controls.Add(Me.txtArchiveFN)
        Me._fraBase_11.Controls.Add(Me.chkIniInUserAppData)
        Me._fraBase_11.Controls.Add(Me.chkSystemService)
        Me._fraBase_11.Controls.Add(Me.chkLogInInputFolder)
        Me._fraBase_11.Controls.Add(Me.chkLogTransactions)
        Me._fraBase_11.Controls.Add(Me.chkLogChanges)
        Me._fraBase_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_11.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_11.Name = "_fraBase_11"
        Me._fraBase_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_11.Size = New System.Drawing.Size(820, 545)
        Me._fraBase_11.TabIndex = 57
        Me._fraBase_11.TabStop = False
        Me._fraBase_11.Text = "Miscellenous Control Functions -  Performance functions moved to Xtra Settings"
        '
        'grpPOSNameLookups
        '
        Me.grpPOSNameLookups.Controls.Add(Me.GroupBox4)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupNameOnly)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhoneAny)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhoneNone)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhone4)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhone3)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhone2)
        Me.grpPOSNameLookups.Controls.Add(Me.optQBPOSNamePhone1)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupBillAddr)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupCompany)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupPostCode)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupEmail)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupFirstName)
        Me.grpPOSNameLookups.Controls.Add(Me.chkQBNameLookupLastName)
        Me.grpPOSNameLookups.Location = New System.Drawing.Point(570, 2)
        Me.grpPOSNameLookups.Name = "grpPOSNameLookups"
        Me.grpPOSNameLookups.Size = New System.Drawing.Size(211, 273)
        Me.grpPOSNameLookups.TabIndex = 233
        Me.grpPOSNameLookups.TabStop = False
        Me.grpPOSNameLookups.Text = "QBPOS Name Lookup Options"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.optQBPOSNameIfDupAsk)
        Me.GroupBox4.Controls.Add(Me.optQBPOSNameIfDupUseLast)
        Me.GroupBox4.Controls.Add(Me.optQBPOSNameIfDupUse1st)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 184)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(199, 78)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "If Duplicate Customer Found"
        '
        'optQBPOSNameIfDupUseLast
        '
        Me.optQBPOSNameIfDupUseLast.AutoSize = True
        Me.optQBPOSNameIfDupUseLast.Location = New System.Drawing.Point(6, 43)
        Me.optQBPOSNameIfDupUseLast.Name = "optQBPOSNameIfDupUseLast"
        Me.optQBPOSNameIfDupUseLast.Size = New System.Drawing.Size(68, 18)
        Me.optQBPOSNameIfDupUseLast.TabIndex = 15
        Me.optQBPOSNameIfDupUseLast.Tag = "optQBPOSNameIfDupUseLast"
        Me.optQBPOSNameIfDupUseLast.Text = "Use Last"
        Me.optQBPOSNameIfDupUseLast.UseVisualStyleBackColor = True
        '
        'optQBPOSNameIfDupUse1st
        '
        Me.optQBPOSNameIfDupUse1st.AutoSize = True
        Me.optQBPOSNameIfDupUse1st.Checked = True
        Me.optQBPOSNameIfDupUse1st.Location = New System.Drawing.Point(6, 19)
        Me.optQBPOSNameIfDupUse1st.Name = "optQBPOSNameIfDupUse1st"
        Me.optQBPOSNameIfDupUse1st.Size = New System.Drawing.Size(68, 18)
        Me.optQBPOSNameIfDupUse1st.TabIndex = 14
        Me.optQBPOSNameIfDupUse1st.TabStop = True
        Me.optQBPOSNameIfDupUse1st.Tag = "optQBPOSNameIfDupUse1st"
        Me.optQBPOSNameIfDupUse1st.Text = "Use First"
        Me.optQBPOSNameIfDupUse1st.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupNameOnly
        '
        Me.chkQBNameLookupNameOnly.AutoSize = True
        Me.chkQBNameLookupNameOnly.Checked = True
        Me.chkQBNameLookupNameOnly.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupNameOnly.Location = New System.Drawing.Point(10, 88)
        Me.chkQBNameLookupNameOnly.Name = "chkQBNameLookupNameOnly"
        Me.chkQBNameLookupNameOnly.Size = New System.Drawing.Size(78, 18)
        Me.chkQBNameLookupNameOnly.TabIndex = 17
        Me.chkQBNameLookupNameOnly.Tag = "chkQBNameLookupNameOnly"
        Me.chkQBNameLookupNameOnly.Text = "Name Only"
        Me.chkQBNameLookupNameOnly.UseVisualStyleBackColor = True
        '
        'optQBPOSNamePhoneNone
        '
        Me.optQBPOSNamePhoneNone.AutoSize = True
        Me.optQBPOSNamePhoneNone.Location = New System.Drawing.Point(100, 121)
        Me.optQBPOSNamePhoneNone.Name = "optQBPOSNamePhoneNone"
        Me.optQBPOSNamePhoneNone.Size = New System.Drawing.Size(77, 18)
        Me.optQBPOSNamePhoneNone.TabIndex = 15
        Me.optQBPOSNamePhoneNone.Tag = "optQBPOSNamePhoneNone"
        Me.optQBPOSNamePhoneNone.Text = "No Phones"
        Me.optQBPOSNamePhoneNone.UseVisualStyleBackColor = True
        '
        'optQBPOSNamePhone4
        '
        Me.optQBPOSNamePhone4.AutoSize = True
        Me.optQBPOSNamePhone4.Location = New System.Drawing.Point(100, 157)
        Me.optQBPOSNamePhone4.Name = "optQBPOSNamePhone4"
        Me.optQBPOSNamePhone4.Size = New System.Drawing.Size(61, 18)
        Me.optQBPOSNamePhone4.TabIndex = 14
        Me.optQBPOSNamePhone4.Tag = "optQBPOSNamePhone4"
        Me.optQBPOSNamePhone4.Text = "Phone4"
        Me.optQBPOSNamePhone4.UseVisualStyleBackColor = True
        '
        'optQBPOSNamePhone3
        '
        Me.optQBPOSNamePhone3.AutoSize = True
        Me.optQBPOSNamePhone3.Location = New System.Drawing.Point(10, 157)
        Me.optQBPOSNamePhone3.Name = "optQBPOSNamePhone3"
        Me.optQBPOSNamePhone3.Size = New System.Drawing.Size(61, 18)
        Me.optQBPOSNamePhone3.TabIndex = 13
        Me.optQBPOSNamePhone3.Tag = "optQBPOSNamePhon3"
        Me.optQBPOSNamePhone3.Text = "Phone3"
        Me.optQBPOSNamePhone3.UseVisualStyleBackColor = True
        '
        'optQBPOSNamePhone2
        '
        Me.optQBPOSNamePhone2.AutoSize = True
        Me.optQBPOSNamePhone2.Location = New System.Drawing.Point(100, 139)
        Me.optQBPOSNamePhone2.Name = "optQBPOSNamePhone2"
        Me.optQBPOSNamePhone2.Size = New System.Drawing.Size(61, 18)
        Me.optQBPOSNamePhone2.TabIndex = 12
        Me.optQBPOSNamePhone2.Tag = "optQBPOSNamePhone2"
        Me.optQBPOSNamePhone2.Text = "Phone2"
        Me.optQBPOSNamePhone2.UseVisualStyleBackColor = True
        '
        'optQBPOSNamePhone1
        '
        Me.optQBPOSNamePhone1.AutoSize = True
        Me.optQBPOSNamePhone1.Location = New System.Drawing.Point(10, 139)
        Me.optQBPOSNamePhone1.Name = "optQBPOSNamePhone1"
        Me.optQBPOSNamePhone1.Size = New System.Drawing.Size(61, 18)
        Me.optQBPOSNamePhone1.TabIndex = 11
        Me.optQBPOSNamePhone1.Tag = "optQBPOSNamePhone1"
        Me.optQBPOSNamePhone1.Text = "Phone1"
        Me.optQBPOSNamePhone1.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupBillAddr
        '
        Me.chkQBNameLookupBillAddr.AutoSize = True
        Me.chkQBNameLookupBillAddr.Checked = True
        Me.chkQBNameLookupBillAddr.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupBillAddr.Location = New System.Drawing.Point(89, 65)
        Me.chkQBNameLookupBillAddr.Name = "chkQBNameLookupBillAddr"
        Me.chkQBNameLookupBillAddr.Size = New System.Drawing.Size(97, 18)
        Me.chkQBNameLookupBillAddr.TabIndex = 10
        Me.chkQBNameLookupBillAddr.Tag = "chkQBNameLookupBillAddr"
        Me.chkQBNameLookupBillAddr.Text = "Billing Address"
        Me.chkQBNameLookupBillAddr.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupCompany
        '
        Me.chkQBNameLookupCompany.AutoSize = True
        Me.chkQBNameLookupCompany.Checked = True
        Me.chkQBNameLookupCompany.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupCompany.Location = New System.Drawing.Point(89, 41)
        Me.chkQBNameLookupCompany.Name = "chkQBNameLookupCompany"
        Me.chkQBNameLookupCompany.Size = New System.Drawing.Size(71, 18)
        Me.chkQBNameLookupCompany.TabIndex = 9
        Me.chkQBNameLookupCompany.Tag = "chkQBNameLookupCompany"
        Me.chkQBNameLookupCompany.Text = "Company"
        Me.chkQBNameLookupCompany.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupPostCode
        '
        Me.chkQBNameLookupPostCode.AutoSize = True
        Me.chkQBNameLookupPostCode.Checked = True
        Me.chkQBNameLookupPostCode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupPostCode.Location = New System.Drawing.Point(10, 65)
        Me.chkQBNameLookupPostCode.Name = "chkQBNameLookupPostCode"
        Me.chkQBNameLookupPostCode.Size = New System.Drawing.Size(75, 18)
        Me.chkQBNameLookupPostCode.TabIndex = 8
        Me.chkQBNameLookupPostCode.Tag = "chkQBNameLookupPostCode"
        Me.chkQBNameLookupPostCode.Text = "Post Code"
        Me.chkQBNameLookupPostCode.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupEmail
        '
        Me.chkQBNameLookupEmail.AutoSize = True
        Me.chkQBNameLookupEmail.Checked = True
        Me.chkQBNameLookupEmail.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupEmail.Location = New System.Drawing.Point(8, 41)
        Me.chkQBNameLookupEmail.Name = "chkQBNameLookupEmail"
        Me.chkQBNameLookupEmail.Size = New System.Drawing.Size(50, 18)
        Me.chkQBNameLookupEmail.TabIndex = 7
        Me.chkQBNameLookupEmail.Tag = "chkQBNameLookupEmail"
        Me.chkQBNameLookupEmail.Text = "Email"
        Me.chkQBNameLookupEmail.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupFirstName
        '
        Me.chkQBNameLookupFirstName.AutoSize = True
        Me.chkQBNameLookupFirstName.Checked = True
        Me.chkQBNameLookupFirstName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupFirstName.Location = New System.Drawing.Point(89, 17)
        Me.chkQBNameLookupFirstName.Name = "chkQBNameLookupFirstName"
        Me.chkQBNameLookupFirstName.Size = New System.Drawing.Size(77, 18)
        Me.chkQBNameLookupFirstName.TabIndex = 6
        Me.chkQBNameLookupFirstName.Tag = "chkQBNameLookupFirstName"
        Me.chkQBNameLookupFirstName.Text = "First Name"
        Me.chkQBNameLookupFirstName.UseVisualStyleBackColor = True
        '
        'chkQBNameLookupLastName
        '
        Me.chkQBNameLookupLastName.AutoSize = True
        Me.chkQBNameLookupLastName.Checked = True
        Me.chkQBNameLookupLastName.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkQBNameLookupLastName.Location = New System.Drawing.Point(8, 17)
        Me.chkQBNameLookupLastName.Name = "chkQBNameLookupLastName"
        Me.chkQBNameLookupLastName.Size = New System.Drawing.Size(77, 18)
        Me.chkQBNameLookupLastName.TabIndex = 5
        Me.chkQBNameLookupLastName.Tag = "chkQBNameLookupLastName"
        Me.chkQBNameLookupLastName.Text = "Last Name"
        Me.chkQBNameLookupLastName.UseVisualStyleBackColor = True
        '
        'TabInternal
        '
        Me.TabInternal.BackColor = System.Drawing.Color.Transparent
        Me.TabInternal.Controls.Add(Me._fraBase_12)
        Me.TabInternal.Location = New System.Drawing.Point(4, 22)
        Me.TabInternal.Name = "TabInternal"
        Me.TabInternal.Size = New System.Drawing.Size(859, 599)
        Me.TabInternal.TabIndex = 12
        Me.TabInternal.Text = "Internal"
        Me.TabInternal.UseVisualStyleBackColor = True
        '
        '_fraBase_12
        '
        Me._fraBase_12.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_12.Controls.Add(Me._chks_7)
        Me._fraBase_12.Controls.Add(Me._chks_6)
        Me._fraBase_12.Controls.Add(Me._chks_5)
        Me._fraBase_12.Controls.Add(Me._chks_3)
        Me._fraBase_12.Controls.Add(Me._chks_2)
        Me._fraBase_12.Controls.Add(Me._chks_1)
        Me._fraBase_12.Controls.Add(Me._chks_0)
        Me._fraBase_12.Controls.Add(Me.cboTempSOStatus)
        Me._fraBase_12.Controls.Add(Me.chkTempSalesOrderDeposit)
        Me._fraBase_12.Controls.Add(Me.GroupBox3)
        Me._fraBase_12.Controls.Add(Me.GroupBox2)
        Me._fraBase_12.Controls.Add(Me.GroupBox1)
        Me._fraBase_12.Controls.Add(Me.cboAccntExpense)
        Me._fraBase_12.Controls.Add(Me.cboAccntAsset)
        Me._fraBase_12.Controls.Add(Me.cboAccntCOGS)
        Me._fraBase_12.Controls.Add(Me.cboAccntIncome)
        Me._fraBase_12.Controls.Add(Me._lbl_50)
        Me._fraBase_12.Controls.Add(Me.fraNextNumber)
        Me._fraBase_12.Controls.Add(Me._lbl_49)
        Me._fraBase_12.Controls.Add(Me._lbl_48)
        Me._fraBase_12.Controls.Add(Me.chkOnlineEdition)
        Me._fraBase_12.Controls.Add(Me._lbl_85)
        Me._fraBase_12.Controls.Add(Me._lbl_47)
        Me._fraBase_12.Controls.Add(Me.Frame11)
        Me._fraBase_12.Controls.Add(Me.chkShowDemoWelcome)
        Me._fraBase_12.Controls.Add(Me.cboQBCountry)
        Me._fraBase_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraBase_12.Location = New System.Drawing.Point(3, 3)
        Me._fraBase_12.Name = "_fraBase_12"
        Me._fraBase_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_12.Size = New System.Drawing.Size(820, 545)
        Me._fraBase_12.TabIndex = 44
        Me._fraBase_12.TabStop = False
        '
        'cboTempSOStatus
        '
        Me.cboTempSOStatus.FormattingEnabled = True
        Me.cboTempSOStatus.Location = New System.Drawing.Point(366, 157)
        Me.cboTempSOStatus.Name = "cboTempSOStatus"
        Me.cboTempSOStatus.Size = New System.Drawing.Size(130, 22)
        Me.cboTempSOStatus.TabIndex = 511
        '
        'chkTempSalesOrderDeposit
        '
        Me.chkTempSalesOrderDeposit.AutoSize = True
        Me.chkTempSalesOrderDeposit.Location = New System.Drawing.Point(392, 190)
        Me.chkTempSalesOrderDeposit.Name = "chkTempSalesOrderDeposit"
        Me.chkTempSalesOrderDeposit.Size = New System.Drawing.Size(159, 18)
        Me.chkTempSalesOrderDeposit.TabIndex = 510
        Me.chkTempSalesOrderDeposit.Text = "chkTempSalesOrderDeposit"
        Me.chkTempSalesOrderDeposit.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optTempTenderAccnt)
        Me.GroupBox1.Controls.Add(Me.optTempTenderCash)
        Me.GroupBox1.Controls.Add(Me.optTempTenderCheck)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.optTempTenderCreditCard)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 228)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(201, 138)
        Me.GroupBox1.TabIndex = 99
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "GroupBox1"
        '
        'optTempTenderAccnt
        '
        Me.optTempTenderAccnt.AutoSize = True
        Me.optTempTenderAccnt.Location = New System.Drawing.Point(5, 89)
        Me.optTempTenderAccnt.Name = "optTempTenderAccnt"
        Me.optTempTenderAccnt.Size = New System.Drawing.Size(66, 18)
        Me.optTempTenderAccnt.TabIndex = 103
        Me.optTempTenderAccnt.Tag = ""
        Me.optTempTenderAccnt.Text = "Account"
        Me.optTempTenderAccnt.UseVisualStyleBackColor = True
        '
        'optTempTenderCash
        '
        Me.optTempTenderCash.AutoSize = True
        Me.optTempTenderCash.Location = New System.Drawing.Point(5, 71)
        Me.optTempTenderCash.Name = "optTempTenderCash"
        Me.optTempTenderCash.Size = New System.Drawing.Size(50, 18)
        Me.optTempTenderCash.TabIndex = 102
        Me.optTempTenderCash.Tag = ""
        Me.optTempTenderCash.Text = "Cash"
        Me.optTempTenderCash.UseVisualStyleBackColor = True
        '
        'optTempTenderCheck
        '
        Me.optTempTenderCheck.AutoSize = True
        Me.optTempTenderCheck.Location = New System.Drawing.Point(5, 52)
        Me.optTempTenderCheck.Name = "optTempTenderCheck"
        Me.optTempTenderCheck.Size = New System.Drawing.Size(55, 18)
        Me.optTempTenderCheck.TabIndex = 101
        Me.optTempTenderCheck.Tag = ""
        Me.optTempTenderCheck.Text = "Check"
        Me.optTempTenderCheck.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(103, 31)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(93, 20)
        Me.TextBox1.TabIndex = 100
        Me.TextBox1.Tag = "txtTenderCreditCardType"
        Me.TextBox1.Text = "VISA"
        '
        'optTempTenderCreditCard
        '
        Me.optTempTenderCreditCard.AutoSize = True
        Me.optTempTenderCreditCard.Checked = True
        Me.optTempTenderCreditCard.Location = New System.Drawing.Point(4, 32)
        Me.optTempTenderCreditCard.Name = "optTempTenderCreditCard"
        Me.optTempTenderCreditCard.Size = New System.Drawing.Size(79, 18)
        Me.optTempTenderCreditCard.TabIndex = 99
        Me.optTempTenderCreditCard.TabStop = True
        Me.optTempTenderCreditCard.Tag = ""
        Me.optTempTenderCreditCard.Text = "Credit Card"
        Me.optTempTenderCreditCard.UseVisualStyleBackColor = True
        '
        'cboAccntExpense
        '
        Me.cboAccntExpense.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntExpense.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntExpense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntExpense.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntExpense.Location = New System.Drawing.Point(31, 180)
        Me.cboAccntExpense.Name = "cboAccntExpense"
        Me.cboAccntExpense.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntExpense.Size = New System.Drawing.Size(297, 22)
        Me.cboAccntExpense.TabIndex = 85
        Me.cboAccntExpense.Tag = "cboAccntExpense"
        Me.cboAccntExpense.Visible = False
        '
        'cboAccntAsset
        '
        Me.cboAccntAsset.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntAsset.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntAsset.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntAsset.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntAsset.Location = New System.Drawing.Point(31, 132)
        Me.cboAccntAsset.Name = "cboAccntAsset"
        Me.cboAccntAsset.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntAsset.Size = New System.Drawing.Size(297, 22)
        Me.cboAccntAsset.TabIndex = 84
        Me.cboAccntAsset.Tag = "cboAccntAsset"
        Me.cboAccntAsset.Visible = False
        '
        'cboAccntCOGS
        '
        Me.cboAccntCOGS.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntCOGS.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntCOGS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntCOGS.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntCOGS.Location = New System.Drawing.Point(31, 84)
        Me.cboAccntCOGS.Name = "cboAccntCOGS"
        Me.cboAccntCOGS.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntCOGS.Size = New System.Drawing.Size(297, 22)
    End Sub
#End Region
End Class
