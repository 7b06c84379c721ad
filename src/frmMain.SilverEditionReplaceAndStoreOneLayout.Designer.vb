Partial Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart4()
        chkOrderNoRemoveChar.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkOrderNoRemoveChar.ForeColor = SystemColors.ControlText
        chkOrderNoRemoveChar.Location = New Point(128, 32)
        chkOrderNoRemoveChar.Name = "chkOrderNoRemoveChar"
        chkOrderNoRemoveChar.RightToLeft = RightToLeft.No
        chkOrderNoRemoveChar.Size = New Size(153, 17)
        chkOrderNoRemoveChar.TabIndex = 169
        chkOrderNoRemoveChar.Tag = "chkOrderNoRemoveChar"
        chkOrderNoRemoveChar.Text = "Remove Spec Chars"
        ToolTip1.SetToolTip(chkOrderNoRemoveChar, "Remove Special Characters ie Dashes(Silver Edition or Better)")
        chkOrderNoRemoveChar.UseVisualStyleBackColor = False
        chkOrderNoInCheckNo.BackColor = SystemColors.Control
        chkOrderNoInCheckNo.Cursor = Cursors.Default
        chkOrderNoInCheckNo.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkOrderNoInCheckNo.ForeColor = SystemColors.ControlText
        chkOrderNoInCheckNo.Location = New Point(128, 16)
        chkOrderNoInCheckNo.Name = "chkOrderNoInCheckNo"
        chkOrderNoInCheckNo.RightToLeft = RightToLeft.No
        chkOrderNoInCheckNo.Size = New Size(153, 19)
        chkOrderNoInCheckNo.TabIndex = 168
        chkOrderNoInCheckNo.Tag = "chkOrderNoInCheckNo"
        chkOrderNoInCheckNo.Text = "Put Order No In Check No"
        ToolTip1.SetToolTip(chkOrderNoInCheckNo, "Put the order no in the SALES RECEIPT Check No field (Silver Edition or Better)")
        chkOrderNoInCheckNo.UseVisualStyleBackColor = False
        optOrderNoSplitUse.BackColor = SystemColors.Control
        optOrderNoSplitUse.Cursor = Cursors.Default
        optOrderNoSplitUse.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoSplitUse.ForeColor = SystemColors.ControlText
        optOrderNoSplitUse.Location = New Point(8, 64)
        optOrderNoSplitUse.Name = "optOrderNoSplitUse"
        optOrderNoSplitUse.RightToLeft = RightToLeft.No
        optOrderNoSplitUse.Size = New Size(137, 19)
        optOrderNoSplitUse.TabIndex = 167
        optOrderNoSplitUse.TabStop = True
        optOrderNoSplitUse.Tag = "optOrderNoSplitUse"
        optOrderNoSplitUse.Text = "Split using First Field # ="
        ToolTip1.SetToolTip(optOrderNoSplitUse, "Split using split character (Silver Edition or Better). Use the field number ")
        optOrderNoSplitUse.UseVisualStyleBackColor = False
        optOrderNoSplitLast.BackColor = SystemColors.Control
        optOrderNoSplitLast.Cursor = Cursors.Default
        optOrderNoSplitLast.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoSplitLast.ForeColor = SystemColors.ControlText
        optOrderNoSplitLast.Location = New Point(8, 96)
        optOrderNoSplitLast.Name = "optOrderNoSplitLast"
        optOrderNoSplitLast.RightToLeft = RightToLeft.No
        optOrderNoSplitLast.Size = New Size(129, 19)
        optOrderNoSplitLast.TabIndex = 166
        optOrderNoSplitLast.TabStop = True
        optOrderNoSplitLast.Tag = "optOrderNoSplitLast"
        optOrderNoSplitLast.Text = "Split using Last Field"
        ToolTip1.SetToolTip(optOrderNoSplitLast, "Split using split character (Silver Edition or Better)")
        optOrderNoSplitLast.UseVisualStyleBackColor = False
        optOrderNoSplitFirst.BackColor = SystemColors.Control
        optOrderNoSplitFirst.Cursor = Cursors.Default
        optOrderNoSplitFirst.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoSplitFirst.ForeColor = SystemColors.ControlText
        optOrderNoSplitFirst.Location = New Point(8, 80)
        optOrderNoSplitFirst.Name = "optOrderNoSplitFirst"
        optOrderNoSplitFirst.RightToLeft = RightToLeft.No
        optOrderNoSplitFirst.Size = New Size(137, 19)
        optOrderNoSplitFirst.TabIndex = 165
        optOrderNoSplitFirst.TabStop = True
        optOrderNoSplitFirst.Tag = "optOrderNoSplitFirst"
        optOrderNoSplitFirst.Text = "Split using First Field"
        ToolTip1.SetToolTip(optOrderNoSplitFirst, "Split using split character (Silver Edition or Better)")
        optOrderNoSplitFirst.UseVisualStyleBackColor = False
        txtOrderNoSepChar.AcceptsReturn = True
        txtOrderNoSepChar.BackColor = SystemColors.Window
        txtOrderNoSepChar.Cursor = Cursors.IBeam
        txtOrderNoSepChar.Font = New Font("Arial", 14.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        txtOrderNoSepChar.ForeColor = SystemColors.WindowText
        txtOrderNoSepChar.Location = New Point(151, 56)
        txtOrderNoSepChar.MaxLength = 0
        txtOrderNoSepChar.Name = "txtOrderNoSepChar"
        txtOrderNoSepChar.RightToLeft = RightToLeft.No
        txtOrderNoSepChar.Size = New Size(33, 29)
        txtOrderNoSepChar.TabIndex = 164
        txtOrderNoSepChar.Tag = "txtOrderNoSepChar"
        txtOrderNoSepChar.Text = "-"
        ToolTip1.SetToolTip(txtOrderNoSepChar, "Separate order No by Character (Silver Edition or Better)")
        optOrderNoTruncateRight.BackColor = SystemColors.Control
        optOrderNoTruncateRight.Cursor = Cursors.Default
        optOrderNoTruncateRight.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoTruncateRight.ForeColor = SystemColors.ControlText
        optOrderNoTruncateRight.Location = New Point(8, 48)
        optOrderNoTruncateRight.Name = "optOrderNoTruncateRight"
        optOrderNoTruncateRight.RightToLeft = RightToLeft.No
        optOrderNoTruncateRight.Size = New Size(113, 19)
        optOrderNoTruncateRight.TabIndex = 163
        optOrderNoTruncateRight.TabStop = True
        optOrderNoTruncateRight.Tag = "optOrderNoTruncateRight"
        optOrderNoTruncateRight.Text = "Truncate Right"
        ToolTip1.SetToolTip(optOrderNoTruncateRight, "Truncate to the Right (Silver Edition or Better)")
        optOrderNoTruncateRight.UseVisualStyleBackColor = False
        optOrderNoTruncateLeft.BackColor = SystemColors.Control
        optOrderNoTruncateLeft.Cursor = Cursors.Default
        optOrderNoTruncateLeft.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoTruncateLeft.ForeColor = SystemColors.ControlText
        optOrderNoTruncateLeft.Location = New Point(8, 32)
        optOrderNoTruncateLeft.Name = "optOrderNoTruncateLeft"
        optOrderNoTruncateLeft.RightToLeft = RightToLeft.No
        optOrderNoTruncateLeft.Size = New Size(113, 19)
        optOrderNoTruncateLeft.TabIndex = 162
        optOrderNoTruncateLeft.TabStop = True
        optOrderNoTruncateLeft.Tag = "optOrderNoTruncateLeft"
        optOrderNoTruncateLeft.Text = "Truncate Left"
        ToolTip1.SetToolTip(optOrderNoTruncateLeft, "Truncate to the left (Silver Edition or Better)")
        optOrderNoTruncateLeft.UseVisualStyleBackColor = False
        optOrderNoUseAsIs.BackColor = SystemColors.Control
        optOrderNoUseAsIs.Checked = True
        optOrderNoUseAsIs.Cursor = Cursors.Default
        optOrderNoUseAsIs.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optOrderNoUseAsIs.ForeColor = SystemColors.ControlText
        optOrderNoUseAsIs.Location = New Point(8, 16)
        optOrderNoUseAsIs.Name = "optOrderNoUseAsIs"
        optOrderNoUseAsIs.RightToLeft = RightToLeft.No
        optOrderNoUseAsIs.Size = New Size(81, 19)
        optOrderNoUseAsIs.TabIndex = 161
        optOrderNoUseAsIs.TabStop = True
        optOrderNoUseAsIs.Tag = "optOrderNoUseAsIs"
        optOrderNoUseAsIs.Text = "Use As Is"
        ToolTip1.SetToolTip(optOrderNoUseAsIs, "Use the Order No. in QBPOS just as is (dependant upon map)")
        optOrderNoUseAsIs.UseVisualStyleBackColor = False
        chkUseCartsOrderNo.AutoSize = True
        chkUseCartsOrderNo.BackColor = SystemColors.Control
        chkUseCartsOrderNo.Checked = True
        chkUseCartsOrderNo.CheckState = CheckState.Checked
        chkUseCartsOrderNo.Cursor = Cursors.Default
        chkUseCartsOrderNo.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkUseCartsOrderNo.ForeColor = SystemColors.ControlText
        chkUseCartsOrderNo.Location = New Point(8, 121)
        chkUseCartsOrderNo.Name = "chkUseCartsOrderNo"
        chkUseCartsOrderNo.RightToLeft = RightToLeft.No
        chkUseCartsOrderNo.Size = New Size(230, 32)
        chkUseCartsOrderNo.TabIndex = 160
        chkUseCartsOrderNo.Tag = "chkUseCartsOrderNo"
        chkUseCartsOrderNo.Text = "Use Cart's Order No for Sales Order No. - " & vbCrLf & "QBPOS will not allow dups"
        chkUseCartsOrderNo.ThreeState = True
        ToolTip1.SetToolTip(chkUseCartsOrderNo, "If unchecked or a duplicate numberthen QBPOS will assign the tranaction number")
        chkUseCartsOrderNo.UseVisualStyleBackColor = False
        _Frame6_0.BackColor = SystemColors.Control
        _Frame6_0.Controls.Add(ChkDupOrdIgnoreIfSame)
        _Frame6_0.Controls.Add(optDupOrdInfo)
        _Frame6_0.Controls.Add(optDupOrdWarn)
        _Frame6_0.Controls.Add(optDupOrdErr)
        _Frame6_0.Controls.Add(optDupOrdNone)
        _Frame6_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _Frame6_0.ForeColor = SystemColors.ControlText
        _Frame6_0.Location = New Point(6, 185)
        _Frame6_0.Name = "_Frame6_0"
        _Frame6_0.RightToLeft = RightToLeft.No
        _Frame6_0.Size = New Size(225, 113)
        _Frame6_0.TabIndex = 154
        _Frame6_0.TabStop = False
        _Frame6_0.Text = "Duplicate Order Numbers Checking"
        ToolTip1.SetToolTip(_Frame6_0, "The incoming order # can be check against QBPOS and an error or warning can be set.")
        _Frame6_0.Visible = False
        ChkDupOrdIgnoreIfSame.BackColor = SystemColors.Control
        ChkDupOrdIgnoreIfSame.Cursor = Cursors.Default
        ChkDupOrdIgnoreIfSame.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        ChkDupOrdIgnoreIfSame.ForeColor = SystemColors.ControlText
        ChkDupOrdIgnoreIfSame.Location = New Point(8, 88)
        ChkDupOrdIgnoreIfSame.Name = "ChkDupOrdIgnoreIfSame"
        ChkDupOrdIgnoreIfSame.RightToLeft = RightToLeft.No
        ChkDupOrdIgnoreIfSame.Size = New Size(201, 19)
        ChkDupOrdIgnoreIfSame.TabIndex = 461
        ChkDupOrdIgnoreIfSame.Tag = "ChkDupOrdIgnoreIfSame"
        ChkDupOrdIgnoreIfSame.Text = "Ignore if same customer and date"
        ToolTip1.SetToolTip(ChkDupOrdIgnoreIfSame, "Ignore if same date, customer")
        ChkDupOrdIgnoreIfSame.UseVisualStyleBackColor = False
        optDupOrdInfo.BackColor = SystemColors.Control
        optDupOrdInfo.Cursor = Cursors.Default
        optDupOrdInfo.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optDupOrdInfo.ForeColor = SystemColors.ControlText
        optDupOrdInfo.Location = New Point(8, 64)
        optDupOrdInfo.Name = "optDupOrdInfo"
        optDupOrdInfo.RightToLeft = RightToLeft.No
        optDupOrdInfo.Size = New Size(65, 17)
        optDupOrdInfo.TabIndex = 158
        optDupOrdInfo.TabStop = True
        optDupOrdInfo.Tag = "optDupOrdInfo"
        optDupOrdInfo.Text = "Info"
        ToolTip1.SetToolTip(optDupOrdInfo, "Info Message - Order WILL BE IMPOTERED (Silver Edition or Better)")
        optDupOrdInfo.UseVisualStyleBackColor = False
        optDupOrdWarn.BackColor = SystemColors.Control
        optDupOrdWarn.Cursor = Cursors.Default
        optDupOrdWarn.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optDupOrdWarn.ForeColor = SystemColors.ControlText
        optDupOrdWarn.Location = New Point(8, 48)
        optDupOrdWarn.Name = "optDupOrdWarn"
        optDupOrdWarn.RightToLeft = RightToLeft.No
        optDupOrdWarn.Size = New Size(73, 17)
        optDupOrdWarn.TabIndex = 157
        optDupOrdWarn.TabStop = True
        optDupOrdWarn.Tag = "optDupOrdWarn"
        optDupOrdWarn.Text = "Warning"
        ToolTip1.SetToolTip(optDupOrdWarn, "Warning Messages - Order WILL BE IMPOTERED (Silver Edition or Better)")
        optDupOrdWarn.UseVisualStyleBackColor = False
        optDupOrdErr.BackColor = SystemColors.Control
        optDupOrdErr.Cursor = Cursors.Default
        optDupOrdErr.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optDupOrdErr.ForeColor = SystemColors.ControlText
        optDupOrdErr.Location = New Point(8, 32)
        optDupOrdErr.Name = "optDupOrdErr"
        optDupOrdErr.RightToLeft = RightToLeft.No
        optDupOrdErr.Size = New Size(65, 17)
        optDupOrdErr.TabIndex = 156
        optDupOrdErr.TabStop = True
        optDupOrdErr.Tag = "optDupOrdErr"
        optDupOrdErr.Text = "Error"
        ToolTip1.SetToolTip(optDupOrdErr, "Error Message - Order will not NOT imported  (Silver Edition or Better)")
        optDupOrdErr.UseVisualStyleBackColor = False
        optDupOrdNone.BackColor = SystemColors.Control
        optDupOrdNone.Checked = True
        optDupOrdNone.Cursor = Cursors.Default
        optDupOrdNone.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        optDupOrdNone.ForeColor = SystemColors.ControlText
        optDupOrdNone.Location = New Point(8, 16)
        optDupOrdNone.Name = "optDupOrdNone"
        optDupOrdNone.RightToLeft = RightToLeft.No
        optDupOrdNone.Size = New Size(65, 17)
        optDupOrdNone.TabIndex = 155
        optDupOrdNone.TabStop = True
        optDupOrdNone.Tag = "optDupOrdNone"
        optDupOrdNone.Text = "None"
        ToolTip1.SetToolTip(optDupOrdNone, "Do not check for duplicate numbers")
        optDupOrdNone.UseVisualStyleBackColor = False
        chkNameConform.AutoSize = True
        chkNameConform.BackColor = SystemColors.Control
        chkNameConform.Cursor = Cursors.Default
        chkNameConform.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkNameConform.ForeColor = SystemColors.ControlText
        chkNameConform.Location = New Point(8, 32)
        chkNameConform.Name = "chkNameConform"
        chkNameConform.RightToLeft = RightToLeft.No
        chkNameConform.Size = New Size(108, 18)
        chkNameConform.TabIndex = 153
        chkNameConform.Tag = "chkNameConform"
        chkNameConform.Text = "Name Conformity"
        ToolTip1.SetToolTip(chkNameConform, "Fix name so each word has a Capital letter then small (Pro Version)")
        chkNameConform.UseVisualStyleBackColor = False
        chkNameConform.Visible = False
        chkMatchSubItemsToItems.AutoSize = True
        chkMatchSubItemsToItems.BackColor = SystemColors.Control
        chkMatchSubItemsToItems.Cursor = Cursors.Default
        chkMatchSubItemsToItems.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkMatchSubItemsToItems.ForeColor = SystemColors.ControlText
        chkMatchSubItemsToItems.Location = New Point(8, 16)
        chkMatchSubItemsToItems.Name = "chkMatchSubItemsToItems"
        chkMatchSubItemsToItems.RightToLeft = RightToLeft.No
        chkMatchSubItemsToItems.Size = New Size(142, 18)
        chkMatchSubItemsToItems.TabIndex = 152
        chkMatchSubItemsToItems.Tag = "chkMatchSubItemsToItems"
        chkMatchSubItemsToItems.Text = "Match SubItems to Items"
        ToolTip1.SetToolTip(chkMatchSubItemsToItems, "Match cart's Items to QBPOS Sub-Items  (Silver Edition or Better)")
        chkMatchSubItemsToItems.UseVisualStyleBackColor = False
        chkMatchSubItemsToItems.Visible = False
        Label77.AutoSize = True
        Label77.Font = New Font("Arial Narrow", 8.25!, FontStyle.Bold, GraphicsUnit.Point, CType(0, Byte))
        Label77.Location = New Point(6, 373)
        Label77.Name = "Label77"
        Label77.Size = New Size(368, 45)
        Label77.TabIndex = 192
        Label77.Text = "Each List above is controlled via a rep file that is the type.rep " & vbCrLf & "i.e. item.rep or Interface.rep.  Col A=from Interface, Col B=how it should be in " & vbCrLf & "QBPOS See documentation."
        ToolTip1.SetToolTip(Label77, "You can have 1 rep file per system or per Interface.  i.e. item.rep or [InterfaceName].rep")
        cmdSeeAllRepFiles.Location = New Point(198, 16)
        cmdSeeAllRepFiles.Name = "cmdSeeAllRepFiles"
        cmdSeeAllRepFiles.Size = New Size(140, 40)
        cmdSeeAllRepFiles.TabIndex = 191
        cmdSeeAllRepFiles.Text = "Open All Rep Files that are checked"
        ToolTip1.SetToolTip(cmdSeeAllRepFiles, "Open all the checked")
        cmdSeeAllRepFiles.UseVisualStyleBackColor = True
        cmdSeeAllRepFiles.Visible = False
        chkReplaceCashier.AutoSize = True
        chkReplaceCashier.BackColor = SystemColors.Control
        chkReplaceCashier.Cursor = Cursors.Default
        chkReplaceCashier.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceCashier.ForeColor = SystemColors.ControlText
        chkReplaceCashier.Location = New Point(8, 38)
        chkReplaceCashier.Name = "chkReplaceCashier"
        chkReplaceCashier.RightToLeft = RightToLeft.No
        chkReplaceCashier.Size = New Size(63, 18)
        chkReplaceCashier.TabIndex = 190
        chkReplaceCashier.Tag = "chkReplaceCashier"
        chkReplaceCashier.Text = "Cashier"
        ToolTip1.SetToolTip(chkReplaceCashier, "Replace cart's Cashier with QBPOS 's ")
        chkReplaceCashier.UseVisualStyleBackColor = False
        chkReplaceTransType.AutoSize = True
        chkReplaceTransType.BackColor = SystemColors.Control
        chkReplaceTransType.Cursor = Cursors.Default
        chkReplaceTransType.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceTransType.ForeColor = SystemColors.ControlText
        chkReplaceTransType.Location = New Point(8, 304)
        chkReplaceTransType.Name = "chkReplaceTransType"
        chkReplaceTransType.RightToLeft = RightToLeft.No
        chkReplaceTransType.Size = New Size(80, 18)
        chkReplaceTransType.TabIndex = 189
        chkReplaceTransType.Tag = "chkReplaceTransType"
        chkReplaceTransType.Text = "Trans Type"
        ToolTip1.SetToolTip(chkReplaceTransType, "Replace carts store no with ...")
        chkReplaceTransType.UseVisualStyleBackColor = False
        chkReplaceStoreNo.AutoSize = True
        chkReplaceStoreNo.BackColor = SystemColors.Control
        chkReplaceStoreNo.Cursor = Cursors.Default
        chkReplaceStoreNo.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceStoreNo.ForeColor = SystemColors.ControlText
        chkReplaceStoreNo.Location = New Point(8, 247)
        chkReplaceStoreNo.Name = "chkReplaceStoreNo"
        chkReplaceStoreNo.RightToLeft = RightToLeft.No
        chkReplaceStoreNo.Size = New Size(68, 18)
        chkReplaceStoreNo.TabIndex = 188
        chkReplaceStoreNo.Tag = "chkReplaceStoreNo"
        chkReplaceStoreNo.Text = "Store No"
        ToolTip1.SetToolTip(chkReplaceStoreNo, "Replace carts QBPOS store no with ...")
        chkReplaceStoreNo.UseVisualStyleBackColor = False
        chkReplaceAttribute.AutoSize = True
        chkReplaceAttribute.BackColor = SystemColors.Control
        chkReplaceAttribute.Cursor = Cursors.Default
        chkReplaceAttribute.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceAttribute.ForeColor = SystemColors.ControlText
        chkReplaceAttribute.Location = New Point(8, 19)
        chkReplaceAttribute.Name = "chkReplaceAttribute"
        chkReplaceAttribute.RightToLeft = RightToLeft.No
        chkReplaceAttribute.Size = New Size(73, 18)
        chkReplaceAttribute.TabIndex = 187
        chkReplaceAttribute.Tag = "chkReplaceAttribute"
        chkReplaceAttribute.Text = "Attributes"
        ToolTip1.SetToolTip(chkReplaceAttribute, "Replace carts Attribute with QBPOS 's ")
        chkReplaceAttribute.UseVisualStyleBackColor = False
        chkReplaceSize.AutoSize = True
        chkReplaceSize.BackColor = SystemColors.Control
        chkReplaceSize.Cursor = Cursors.Default
        chkReplaceSize.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceSize.ForeColor = SystemColors.ControlText
        chkReplaceSize.Location = New Point(8, 228)
        chkReplaceSize.Name = "chkReplaceSize"
        chkReplaceSize.RightToLeft = RightToLeft.No
        chkReplaceSize.Size = New Size(47, 18)
        chkReplaceSize.TabIndex = 186
        chkReplaceSize.Tag = "chkReplaceSize"
        chkReplaceSize.Text = "Size"
        ToolTip1.SetToolTip(chkReplaceSize, "Replace carts Size with QBPOS 's ")
        chkReplaceSize.UseVisualStyleBackColor = False
        chkReplaceItemOptions.AutoSize = True
        chkReplaceItemOptions.BackColor = SystemColors.Control
        chkReplaceItemOptions.Cursor = Cursors.Default
        chkReplaceItemOptions.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceItemOptions.ForeColor = SystemColors.ControlText
        chkReplaceItemOptions.Location = New Point(8, 133)
        chkReplaceItemOptions.Name = "chkReplaceItemOptions"
        chkReplaceItemOptions.RightToLeft = RightToLeft.No
        chkReplaceItemOptions.Size = New Size(85, 18)
        chkReplaceItemOptions.TabIndex = 185
        chkReplaceItemOptions.Tag = "chkReplaceItemOptions"
        chkReplaceItemOptions.Text = "Item Options"
        ToolTip1.SetToolTip(chkReplaceItemOptions, "Replace carts Item Options with QBPOS 's ")
        chkReplaceItemOptions.UseVisualStyleBackColor = False
        chkReplaceClass.AutoSize = True
        chkReplaceClass.BackColor = SystemColors.Control
        chkReplaceClass.Cursor = Cursors.Default
        chkReplaceClass.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceClass.ForeColor = SystemColors.ControlText
        chkReplaceClass.Location = New Point(8, 57)
        chkReplaceClass.Name = "chkReplaceClass"
        chkReplaceClass.RightToLeft = RightToLeft.No
        chkReplaceClass.Size = New Size(53, 18)
        chkReplaceClass.TabIndex = 184
        chkReplaceClass.Tag = "chkReplaceClass"
        chkReplaceClass.Text = "Class"
        ToolTip1.SetToolTip(chkReplaceClass, "Replace carts Class Type with QBPOS 's ")
        chkReplaceClass.UseVisualStyleBackColor = False
        chkReplaceCustType.AutoSize = True
        chkReplaceCustType.BackColor = SystemColors.Control
        chkReplaceCustType.Cursor = Cursors.Default
        chkReplaceCustType.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceCustType.ForeColor = SystemColors.ControlText
        chkReplaceCustType.Location = New Point(8, 95)
        chkReplaceCustType.Name = "chkReplaceCustType"
        chkReplaceCustType.RightToLeft = RightToLeft.No
        chkReplaceCustType.Size = New Size(98, 18)
        chkReplaceCustType.TabIndex = 177
        chkReplaceCustType.Tag = "chkReplaceCustType"
        chkReplaceCustType.Text = "Customer Type"
        ToolTip1.SetToolTip(chkReplaceCustType, "Replace carts Customer Type with QBPOS 's  ")
        chkReplaceCustType.UseVisualStyleBackColor = False
        chkReplaceTerms.AutoSize = True
        chkReplaceTerms.BackColor = SystemColors.Control
        chkReplaceTerms.Cursor = Cursors.Default
        chkReplaceTerms.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceTerms.ForeColor = SystemColors.ControlText
        chkReplaceTerms.Location = New Point(8, 285)
        chkReplaceTerms.Name = "chkReplaceTerms"
        chkReplaceTerms.RightToLeft = RightToLeft.No
        chkReplaceTerms.Size = New Size(55, 18)
        chkReplaceTerms.TabIndex = 150
        chkReplaceTerms.Tag = "chkReplaceTerms"
        chkReplaceTerms.Text = "Terms"
        ToolTip1.SetToolTip(chkReplaceTerms, "Replace carts Sales Reps with QBPOS  ")
        chkReplaceTerms.UseVisualStyleBackColor = False
        chkReplaceTerms.Visible = False
        chkReplaceOrderStatus.AutoSize = True
        chkReplaceOrderStatus.BackColor = SystemColors.Control
        chkReplaceOrderStatus.Cursor = Cursors.Default
        chkReplaceOrderStatus.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceOrderStatus.ForeColor = SystemColors.ControlText
        chkReplaceOrderStatus.Location = New Point(8, 152)
        chkReplaceOrderStatus.Name = "chkReplaceOrderStatus"
        chkReplaceOrderStatus.RightToLeft = RightToLeft.No
        chkReplaceOrderStatus.Size = New Size(122, 18)
        chkReplaceOrderStatus.TabIndex = 149
        chkReplaceOrderStatus.Tag = "chkReplaceOrderStatus"
        chkReplaceOrderStatus.Text = "Order Status Codes"
        ToolTip1.SetToolTip(chkReplaceOrderStatus, "Replace the Cart's Order Status Code")
        chkReplaceOrderStatus.UseVisualStyleBackColor = False
        chkReplaceCountries.AutoSize = True
        chkReplaceCountries.BackColor = SystemColors.Control
        chkReplaceCountries.Cursor = Cursors.Default
        chkReplaceCountries.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceCountries.ForeColor = SystemColors.ControlText
        chkReplaceCountries.Location = New Point(8, 76)
        chkReplaceCountries.Name = "chkReplaceCountries"
        chkReplaceCountries.RightToLeft = RightToLeft.No
        chkReplaceCountries.Size = New Size(72, 18)
        chkReplaceCountries.TabIndex = 148
        chkReplaceCountries.Tag = "chkReplaceCountries"
        chkReplaceCountries.Text = "Countries"
        ToolTip1.SetToolTip(chkReplaceCountries, "Replace the Carts Country with QBPOS's")
        chkReplaceCountries.UseVisualStyleBackColor = False
        chkReplaceShipMethod.AutoSize = True
        chkReplaceShipMethod.BackColor = SystemColors.Control
        chkReplaceShipMethod.Cursor = Cursors.Default
        chkReplaceShipMethod.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceShipMethod.ForeColor = SystemColors.ControlText
        chkReplaceShipMethod.Location = New Point(8, 209)
        chkReplaceShipMethod.Name = "chkReplaceShipMethod"
        chkReplaceShipMethod.RightToLeft = RightToLeft.No
        chkReplaceShipMethod.Size = New Size(108, 18)
        chkReplaceShipMethod.TabIndex = 147
        chkReplaceShipMethod.Tag = "chkReplaceShipMethod"
        chkReplaceShipMethod.Text = "Shipping Method "
        ToolTip1.SetToolTip(chkReplaceShipMethod, "Use a Replacement table for the Shipping Method")
        chkReplaceShipMethod.UseVisualStyleBackColor = False
        chkReplaceAssociate.AutoSize = True
        chkReplaceAssociate.BackColor = SystemColors.Control
        chkReplaceAssociate.Cursor = Cursors.Default
        chkReplaceAssociate.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceAssociate.ForeColor = SystemColors.ControlText
        chkReplaceAssociate.Location = New Point(8, 190)
        chkReplaceAssociate.Name = "chkReplaceAssociate"
        chkReplaceAssociate.RightToLeft = RightToLeft.No
        chkReplaceAssociate.Size = New Size(75, 18)
        chkReplaceAssociate.TabIndex = 146
        chkReplaceAssociate.Tag = "chkReplaceAssociate"
        chkReplaceAssociate.Text = "Associate"
        ToolTip1.SetToolTip(chkReplaceAssociate, "Replace carts Associate with QBPOS 's")
        chkReplaceAssociate.UseVisualStyleBackColor = False
        chkReplaceItems.AutoSize = True
        chkReplaceItems.BackColor = SystemColors.Control
        chkReplaceItems.Cursor = Cursors.Default
        chkReplaceItems.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceItems.ForeColor = SystemColors.ControlText
        chkReplaceItems.Location = New Point(8, 114)
        chkReplaceItems.Name = "chkReplaceItems"
        chkReplaceItems.RightToLeft = RightToLeft.No
        chkReplaceItems.Size = New Size(51, 18)
        chkReplaceItems.TabIndex = 145
        chkReplaceItems.Tag = "chkReplaceItems"
        chkReplaceItems.Text = "Items"
        ToolTip1.SetToolTip(chkReplaceItems, "Allows for replacement of Cart identifiers with QuickBooks Names")
        chkReplaceItems.UseVisualStyleBackColor = False
        chkReplaceTax.AutoSize = True
        chkReplaceTax.BackColor = SystemColors.Control
        chkReplaceTax.Cursor = Cursors.Default
        chkReplaceTax.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplaceTax.ForeColor = SystemColors.ControlText
        chkReplaceTax.Location = New Point(8, 266)
        chkReplaceTax.Name = "chkReplaceTax"
        chkReplaceTax.RightToLeft = RightToLeft.No
        chkReplaceTax.Size = New Size(65, 18)
        chkReplaceTax.TabIndex = 144
        chkReplaceTax.Tag = "chkReplaceTax"
        chkReplaceTax.Text = "Tax Item"
        ToolTip1.SetToolTip(chkReplaceTax, "Replace carts Tax Item with QBPOS")
        chkReplaceTax.UseVisualStyleBackColor = False
        chkReplaceTax.Visible = False
        chkReplacePayMethod.AutoSize = True
        chkReplacePayMethod.BackColor = SystemColors.Control
        chkReplacePayMethod.Cursor = Cursors.Default
        chkReplacePayMethod.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        chkReplacePayMethod.ForeColor = SystemColors.ControlText
        chkReplacePayMethod.Location = New Point(8, 171)
        chkReplacePayMethod.Name = "chkReplacePayMethod"
        chkReplacePayMethod.RightToLeft = RightToLeft.No
        chkReplacePayMethod.Size = New Size(105, 18)
        chkReplacePayMethod.TabIndex = 143
        chkReplacePayMethod.Tag = "chkReplacePayMethod"
        chkReplacePayMethod.Text = "Payment Method"
        ToolTip1.SetToolTip(chkReplacePayMethod, "Replace the Carts Payment Method with QBPOS  Method")
        chkReplacePayMethod.UseVisualStyleBackColor = False
        _fraBase_4.BackColor = SystemColors.Control
        _fraBase_4.Controls.Add(_cboQBPOSStoreNo_0)
        _fraBase_4.Controls.Add(_lblQBPOSStoreNo_0)
        _fraBase_4.Controls.Add(Label72)
        _fraBase_4.Controls.Add(Label66)
        _fraBase_4.Controls.Add(_txtCurrencyXRate_0)
        _fraBase_4.Controls.Add(_cboCurrency_0)
        _fraBase_4.Controls.Add(Label1)
        _fraBase_4.Controls.Add(_cboCustomerType_0)
        _fraBase_4.Controls.Add(_cboCustomerTerms_0)
        _fraBase_4.Controls.Add(Label30)
        _fraBase_4.Controls.Add(Label29)
        _fraBase_4.Controls.Add(Label27)
        _fraBase_4.Controls.Add(Label15)
        _fraBase_4.Controls.Add(_chkUseShipIfNoBill_0)
        _fraBase_4.Controls.Add(_chkUseShipAddrIfNoBill_0)
        _fraBase_4.Controls.Add(_cboRep_0)
        _fraBase_4.Controls.Add(_cboCashier_0)
        _fraBase_4.Controls.Add(_txtPromoCode_0)
        _fraBase_4.Controls.Add(_chkUseItemCodeInCart4ShipItem_0)
        _fraBase_4.Controls.Add(_txtStoreName_0)
        _fraBase_4.Controls.Add(_Frame8_1)
        _fraBase_4.Controls.Add(_txtCartID_0)
        _fraBase_4.Controls.Add(_txtPW_0)
        _fraBase_4.Controls.Add(_txtCartPath_0)
        _fraBase_4.Controls.Add(_fraOrderStatus_0)
        _fraBase_4.Controls.Add(_txtAuthCode_0)
        _fraBase_4.Controls.Add(_txtTrnsNoPrefix_0)
        _fraBase_4.Controls.Add(_cboCart_0)
        _fraBase_4.Controls.Add(_txtBaseURL_0)
        _fraBase_4.Controls.Add(_Frame2_1)
        _fraBase_4.Controls.Add(_cboCustNoName_0)
        _fraBase_4.Controls.Add(_cboClass_0)
        _fraBase_4.Controls.Add(_lbl_0)
        _fraBase_4.Controls.Add(_Label19_0)
        _fraBase_4.Controls.Add(_lbl_16)
        _fraBase_4.Controls.Add(_lbl_87)
        _fraBase_4.Controls.Add(_lblLastOrder_0)
        _fraBase_4.Controls.Add(_lblPickACart_0)
        _fraBase_4.Controls.Add(_lblLastOrderDate_0)
        _fraBase_4.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _fraBase_4.ForeColor = SystemColors.ControlText
        _fraBase_4.Location = New Point(6, 6)
        _fraBase_4.Name = "_fraBase_4"
        _fraBase_4.RightToLeft = RightToLeft.No
        _fraBase_4.Size = New Size(833, 527)
        _fraBase_4.TabIndex = 9
        _fraBase_4.TabStop = False
        ToolTip1.SetToolTip(_fraBase_4, "Set of this store (Cart)")
        _cboQBPOSStoreNo_0.FormattingEnabled = True
        _cboQBPOSStoreNo_0.Location = New Point(745, 80)
        _cboQBPOSStoreNo_0.Name = "_cboQBPOSStoreNo_0"
        _cboQBPOSStoreNo_0.Size = New Size(66, 22)
        _cboQBPOSStoreNo_0.TabIndex = 516
        _cboQBPOSStoreNo_0.Tag = "cboQBPOSStoreNo"
        ToolTip1.SetToolTip(_cboQBPOSStoreNo_0, "The QBPOS Store Number (Platinum or Better)")
        _lblQBPOSStoreNo_0.AutoSize = True
        _lblQBPOSStoreNo_0.Location = New Point(621, 87)
        _lblQBPOSStoreNo_0.Name = "_lblQBPOSStoreNo_0"
        _lblQBPOSStoreNo_0.Size = New Size(118, 14)
        _lblQBPOSStoreNo_0.TabIndex = 515
        _lblQBPOSStoreNo_0.Text = "QBPOS Store Number="
        ToolTip1.SetToolTip(_lblQBPOSStoreNo_0, "The QBPOS Store Number (Platinum or Better)")
        _lblQBPOSStoreNo_0.Visible = False
        Label72.AutoSize = True
        Label72.Location = New Point(686, 371)
        Label72.Name = "Label72"
        Label72.Size = New Size(105, 14)
        Label72.TabIndex = 503
        Label72.Text = "Default / 1 Customer"
        Label66.AutoSize = True
        Label66.Location = New Point(765, 14)
        Label66.Name = "Label66"
        Label66.Size = New Size(36, 14)
        Label66.TabIndex = 514
        Label66.Text = "XRate"
        ToolTip1.SetToolTip(Label66, "Foreign to Base")
        _txtCurrencyXRate_0.BackColor = Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        _txtCurrencyXRate_0.Location = New Point(750, 32)
        _txtCurrencyXRate_0.Name = "_txtCurrencyXRate_0"
        _txtCurrencyXRate_0.Size = New Size(64, 20)
        _txtCurrencyXRate_0.TabIndex = 513
        _txtCurrencyXRate_0.Tag = "txtCurrencyXRate"
        ToolTip1.SetToolTip(_txtCurrencyXRate_0, "Exchange Rate (foreign to base)")
        _cboCurrency_0.BackColor = SystemColors.Window
        _cboCurrency_0.Cursor = Cursors.Default
        _cboCurrency_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _cboCurrency_0.ForeColor = SystemColors.WindowText
        _cboCurrency_0.Location = New Point(624, 11)
        _cboCurrency_0.Name = "_cboCurrency_0"
        _cboCurrency_0.RightToLeft = RightToLeft.No
        _cboCurrency_0.Size = New Size(128, 22)
        _cboCurrency_0.TabIndex = 512
        _cboCurrency_0.Tag = "cboCurrency"
        ToolTip1.SetToolTip(_cboCurrency_0, "Force the currency for all transactions and customers from this store (Gold Edition or Better)")
        Label1.BackColor = SystemColors.Control
        Label1.Cursor = Cursors.Default
        Label1.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = SystemColors.ControlText
        Label1.Location = New Point(352, 398)
        Label1.Name = "Label1"
        Label1.RightToLeft = RightToLeft.No
        Label1.Size = New Size(305, 17)
        Label1.TabIndex = 511
        Label1.Text = "New Customers        Type        "
        _cboCustomerType_0.BackColor = SystemColors.Window
        _cboCustomerType_0.Cursor = Cursors.Default
        _cboCustomerType_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _cboCustomerType_0.ForeColor = SystemColors.WindowText
        _cboCustomerType_0.Location = New Point(420, 412)
        _cboCustomerType_0.Name = "_cboCustomerType_0"
        _cboCustomerType_0.RightToLeft = RightToLeft.No
        _cboCustomerType_0.Size = New Size(121, 22)
        _cboCustomerType_0.TabIndex = 509
        _cboCustomerType_0.Tag = "cboCustomerType"
        _cboCustomerTerms_0.BackColor = SystemColors.Window
        _cboCustomerTerms_0.Cursor = Cursors.Default
        _cboCustomerTerms_0.DropDownStyle = ComboBoxStyle.DropDownList
        _cboCustomerTerms_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _cboCustomerTerms_0.ForeColor = SystemColors.WindowText
        _cboCustomerTerms_0.Location = New Point(547, 412)
        _cboCustomerTerms_0.Name = "_cboCustomerTerms_0"
        _cboCustomerTerms_0.RightToLeft = RightToLeft.No
        _cboCustomerTerms_0.Size = New Size(92, 22)
        _cboCustomerTerms_0.TabIndex = 510
        _cboCustomerTerms_0.Tag = "cboCustomerTerms"
        _cboCustomerTerms_0.Visible = False
        Label30.AutoSize = True
        Label30.Location = New Point(663, 450)
        Label30.Name = "Label30"
        Label30.Size = New Size(37, 14)
        Label30.TabIndex = 238
        Label30.Text = "Promo"
        Label29.AutoSize = True
        Label29.Location = New Point(656, 424)
        Label29.Name = "Label29"
        Label29.Size = New Size(44, 14)
        Label29.TabIndex = 237
        Label29.Text = "Cashier"
        Label27.AutoSize = True
        Label27.Location = New Point(663, 401)
        Label27.Name = "Label27"
        Label27.Size = New Size(39, 14)
        Label27.TabIndex = 236
        Label27.Text = "Assoc"
        Label15.AutoSize = True
        Label15.BackColor = SystemColors.Control
        Label15.Cursor = Cursors.Default
        Label15.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Label15.ForeColor = SystemColors.ControlText
        Label15.Location = New Point(205, 421)
        Label15.Name = "Label15"
        Label15.RightToLeft = RightToLeft.No
        Label15.Size = New Size(34, 14)
        Label15.TabIndex = 235
        Label15.Text = "Class"
        Label15.Visible = False
        _chkUseShipIfNoBill_0.BackColor = SystemColors.Control
        _chkUseShipIfNoBill_0.Checked = True
        _chkUseShipIfNoBill_0.CheckState = CheckState.Checked
        _chkUseShipIfNoBill_0.Cursor = Cursors.Default
        _chkUseShipIfNoBill_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _chkUseShipIfNoBill_0.ForeColor = SystemColors.ControlText
        _chkUseShipIfNoBill_0.Location = New Point(416, 440)
        _chkUseShipIfNoBill_0.Name = "_chkUseShipIfNoBill_0"
        _chkUseShipIfNoBill_0.RightToLeft = RightToLeft.No
        _chkUseShipIfNoBill_0.Size = New Size(177, 22)
        _chkUseShipIfNoBill_0.TabIndex = 234
        _chkUseShipIfNoBill_0.Tag = "chkUseShipIfNoBill"
        _chkUseShipIfNoBill_0.Text = "Use Shipping Name if no Billing "
        ToolTip1.SetToolTip(_chkUseShipIfNoBill_0, "Uses all parts of Adreess (Silver Edition or Better)")
        _chkUseShipIfNoBill_0.UseVisualStyleBackColor = False
        _chkUseShipAddrIfNoBill_0.BackColor = SystemColors.Control
        _chkUseShipAddrIfNoBill_0.Checked = True
        _chkUseShipAddrIfNoBill_0.CheckState = CheckState.Checked
        _chkUseShipAddrIfNoBill_0.Cursor = Cursors.Default
        _chkUseShipAddrIfNoBill_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _chkUseShipAddrIfNoBill_0.ForeColor = SystemColors.ControlText
        _chkUseShipAddrIfNoBill_0.Location = New Point(416, 464)
        _chkUseShipAddrIfNoBill_0.Name = "_chkUseShipAddrIfNoBill_0"
        _chkUseShipAddrIfNoBill_0.RightToLeft = RightToLeft.No
        _chkUseShipAddrIfNoBill_0.Size = New Size(208, 24)
        _chkUseShipAddrIfNoBill_0.TabIndex = 233
        _chkUseShipAddrIfNoBill_0.Tag = "chkUseShipAddrIfNoBill"
        _chkUseShipAddrIfNoBill_0.Text = "Use Shipping Address if no Billing"
        ToolTip1.SetToolTip(_chkUseShipAddrIfNoBill_0, "Uses Shipping Adddress if no billing (Gold Edition or Better)")
        _chkUseShipAddrIfNoBill_0.UseVisualStyleBackColor = False
        _cboRep_0.BackColor = SystemColors.Window
        _cboRep_0.Cursor = Cursors.Default
        _cboRep_0.DropDownStyle = ComboBoxStyle.Simple
        _cboRep_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _cboRep_0.ForeColor = SystemColors.WindowText
        _cboRep_0.Location = New Point(702, 398)
        _cboRep_0.Name = "_cboRep_0"
        _cboRep_0.RightToLeft = RightToLeft.No
        _cboRep_0.Size = New Size(89, 22)
        _cboRep_0.TabIndex = 192
        _cboRep_0.Tag = "cboRep"
        ToolTip1.SetToolTip(_cboRep_0, "This rep will be used as a default if not from Store (Silver Edition or Better)")
        _cboCashier_0.BackColor = SystemColors.Window
        _cboCashier_0.Cursor = Cursors.Default
        _cboCashier_0.DropDownStyle = ComboBoxStyle.Simple
        _cboCashier_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _cboCashier_0.ForeColor = SystemColors.WindowText
        _cboCashier_0.Location = New Point(702, 424)
        _cboCashier_0.Name = "_cboCashier_0"
        _cboCashier_0.RightToLeft = RightToLeft.No
        _cboCashier_0.Size = New Size(89, 22)
        _cboCashier_0.TabIndex = 192
        _cboCashier_0.Tag = "cboCashier"
        ToolTip1.SetToolTip(_cboCashier_0, "Cashier (Silver Edition or Better)")
        _txtPromoCode_0.BackColor = SystemColors.Window
        _txtPromoCode_0.Cursor = Cursors.Default
        _txtPromoCode_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _txtPromoCode_0.ForeColor = SystemColors.WindowText
        _txtPromoCode_0.Location = New Point(702, 447)
        _txtPromoCode_0.Name = "_txtPromoCode_0"
        _txtPromoCode_0.RightToLeft = RightToLeft.No
        _txtPromoCode_0.Size = New Size(89, 20)
        _txtPromoCode_0.TabIndex = 192
        _txtPromoCode_0.Tag = "txtPromoCode"
        ToolTip1.SetToolTip(_txtPromoCode_0, "PromoCode (Silver Edition or Better)")
        _chkUseItemCodeInCart4ShipItem_0.BackColor = SystemColors.Control
        _chkUseItemCodeInCart4ShipItem_0.Cursor = Cursors.Default
        _chkUseItemCodeInCart4ShipItem_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _chkUseItemCodeInCart4ShipItem_0.ForeColor = SystemColors.ControlText
        _chkUseItemCodeInCart4ShipItem_0.Location = New Point(8, 400)
        _chkUseItemCodeInCart4ShipItem_0.Name = "_chkUseItemCodeInCart4ShipItem_0"
        _chkUseItemCodeInCart4ShipItem_0.RightToLeft = RightToLeft.No
        _chkUseItemCodeInCart4ShipItem_0.Size = New Size(233, 18)
        _chkUseItemCodeInCart4ShipItem_0.TabIndex = 178
        _chkUseItemCodeInCart4ShipItem_0.Tag = "chkUseItemCodeInCart4ShipItem"
        _chkUseItemCodeInCart4ShipItem_0.Text = "Use Item code in Cart for Shipping Item"
        ToolTip1.SetToolTip(_chkUseItemCodeInCart4ShipItem_0, "The Full Item Name is in the cart for the coupon/discount")
        _chkUseItemCodeInCart4ShipItem_0.UseVisualStyleBackColor = False
        _txtStoreName_0.AcceptsReturn = True
        _txtStoreName_0.BackColor = SystemColors.Window
        _txtStoreName_0.Cursor = Cursors.IBeam
        _txtStoreName_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _txtStoreName_0.ForeColor = SystemColors.WindowText
        _txtStoreName_0.Location = New Point(303, 56)
        _txtStoreName_0.MaxLength = 0
        _txtStoreName_0.Name = "_txtStoreName_0"
        _txtStoreName_0.RightToLeft = RightToLeft.No
        _txtStoreName_0.Size = New Size(178, 20)
        _txtStoreName_0.TabIndex = 14
        _txtStoreName_0.Tag = "txtStoreName"
        _Frame8_1.BackColor = SystemColors.Control
        _Frame8_1.Controls.Add(_chkUseItemCodeInCart_0)
        _Frame8_1.Controls.Add(_optCartDiscInField_0)
        _Frame8_1.Controls.Add(_chkCartDiscountPutItemInDesc_0)
        _Frame8_1.Controls.Add(_optCartDiscInItemDesc_0)
        _Frame8_1.Controls.Add(_chkCartDiscountIDMatchCase_0)
        _Frame8_1.Controls.Add(_chkCartDiscountIDEntire_0)
        _Frame8_1.Controls.Add(_optCartDiscInItemName_0)
        _Frame8_1.Controls.Add(_optCartDiscInItemType_0)
        _Frame8_1.Controls.Add(_txtCartDiscountID_0)
        _Frame8_1.Controls.Add(_lbl_6)
        _Frame8_1.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _Frame8_1.ForeColor = SystemColors.ControlText
        _Frame8_1.Location = New Point(8, 280)
        _Frame8_1.Name = "_Frame8_1"
        _Frame8_1.RightToLeft = RightToLeft.No
        _Frame8_1.Size = New Size(393, 113)
        _Frame8_1.TabIndex = 23
        _Frame8_1.TabStop = False
        _Frame8_1.Text = "Discount / Coupon / Gift Certificates Identifiers"
        _Frame8_1.Visible = False
        _chkUseItemCodeInCart_0.BackColor = SystemColors.Control
        _chkUseItemCodeInCart_0.Cursor = Cursors.Default
        _chkUseItemCodeInCart_0.Font = New Font("Arial", 8.0!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        _chkUseItemCodeInCart_0.ForeColor = SystemColors.ControlText
        _chkUseItemCodeInCart_0.Location = New Point(8, 88)
        _chkUseItemCodeInCart_0.Name = "_chkUseItemCodeInCart_0"
        _chkUseItemCodeInCart_0.RightToLeft = RightToLeft.No
        _chkUseItemCodeInCart_0.Size = New Size(169, 17)
        _chkUseItemCodeInCart_0.TabIndex = 21
        _chkUseItemCodeInCart_0.Tag = "chkUseItemCodeInCart"
        _chkUseItemCodeInCart_0.Text = "Use Item Code In Cart"
        ToolTip1.SetToolTip(_chkUseItemCodeInCart_0, "The Full Item Name is in the cart for the coupon/discount")
        _chkUseItemCodeInCart_0.UseVisualStyleBackColor = False
    End Sub
#End Region
End Class
