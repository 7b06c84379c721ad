Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart2()
		CType(Me.chkReplaceLeftMost, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkReplaceMatchCase, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkSpecialProcNoOfTrans, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraPayDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraPayDiv, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraPayPlan, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraQBOE, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPickFldOrder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPickFtype, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcDividePriceAmt, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcDivideQty, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcessNoOfTransBasedOn1st, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcessingIncrDateDay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcessingIncrDateMo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcessingIncrDateWk, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optSpecialProcessingIncrNone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGiftReplaceFnd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtItemIgnore, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtODBCDataBlankString, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtODBCFldsToMask, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPayPlanTrnsNoPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPickFldEndPos, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPickFldOrder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReplaceFnd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReplaceWithBlank, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSalesTaxState, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSpecNextInstall1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSpecNextInstall2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSpecialProcessingIncr, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSpecialValue, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtWords, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RadioButtonArray1, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'_Frame5_1
		'
		Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_1.Controls.Add(Me.cboTaxCodeNon)
		Me._Frame5_1.Controls.Add(Me.Label9)
		Me._Frame5_1.Controls.Add(Me.cboTaxCodeTaxed)
		Me._Frame5_1.Controls.Add(Me.chkTaxForceThis)
		Me._Frame5_1.Controls.Add(Me.chkTaxNone)
		Me._Frame5_1.Controls.Add(Me.chkTaxIsItem)
		Me._Frame5_1.Controls.Add(Me.cboNonTaxItem)
		Me._Frame5_1.Controls.Add(Me.cboTaxCategory)
		Me._Frame5_1.Controls.Add(Me._lbl_33)
		Me._Frame5_1.Controls.Add(Me._lbl_32)
		Me._Frame5_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(Me._Frame5_1, CType(1, Short))
		Me._Frame5_1.Location = New System.Drawing.Point(304, 16)
		Me._Frame5_1.Name = "_Frame5_1"
		Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_1.Size = New System.Drawing.Size(499, 155)
		Me._Frame5_1.TabIndex = 200
		Me._Frame5_1.TabStop = False
		Me._Frame5_1.Text = "Taxes"
		Me.ToolTip1.SetToolTip(Me._Frame5_1, "In order to have the sales tax be exact to be penny 2 tax items are required. The " &
				"one to use and a 0% tax.")
		'
		'chkTaxForceThis
		'
		Me.chkTaxForceThis.AutoSize = True
		Me.chkTaxForceThis.BackColor = System.Drawing.SystemColors.Control
		Me.chkTaxForceThis.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTaxForceThis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTaxForceThis.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTaxForceThis.Location = New System.Drawing.Point(359, 111)
		Me.chkTaxForceThis.Name = "chkTaxForceThis"
		Me.chkTaxForceThis.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTaxForceThis.Size = New System.Drawing.Size(132, 18)
		Me.chkTaxForceThis.TabIndex = 209
		Me.chkTaxForceThis.Tag = "chkTaxForceThis"
		Me.chkTaxForceThis.Text = "Force this tax location"
		Me.ToolTip1.SetToolTip(Me.chkTaxForceThis, "Force this tax location (Gold Edition or Better)")
		Me.chkTaxForceThis.UseVisualStyleBackColor = False
		'
		'chkTaxNone
		'
		Me.chkTaxNone.AutoSize = True
		Me.chkTaxNone.BackColor = System.Drawing.SystemColors.Control
		Me.chkTaxNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTaxNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTaxNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTaxNone.Location = New System.Drawing.Point(359, 15)
		Me.chkTaxNone.Name = "chkTaxNone"
		Me.chkTaxNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTaxNone.Size = New System.Drawing.Size(116, 18)
		Me.chkTaxNone.TabIndex = 208
		Me.chkTaxNone.Tag = "chkTaxNone"
		Me.chkTaxNone.Text = "Tax NOT collected."
		Me.ToolTip1.SetToolTip(Me.chkTaxNone, "Check if using a Tax Item not a Category/location.  Must in same type as other it" &
				"ems (i.e. Number, ALU, Item Name, etc.)")
		Me.chkTaxNone.UseVisualStyleBackColor = False
		'
		'chkTaxIsItem
		'
		Me.chkTaxIsItem.AutoSize = True
		Me.chkTaxIsItem.BackColor = System.Drawing.SystemColors.Control
		Me.chkTaxIsItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTaxIsItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTaxIsItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTaxIsItem.Location = New System.Drawing.Point(159, 16)
		Me.chkTaxIsItem.Name = "chkTaxIsItem"
		Me.chkTaxIsItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTaxIsItem.Size = New System.Drawing.Size(198, 18)
		Me.chkTaxIsItem.TabIndex = 207
		Me.chkTaxIsItem.Tag = "chkTaxIsItem"
		Me.chkTaxIsItem.Text = "Below is an Item not a tax category."
		Me.ToolTip1.SetToolTip(Me.chkTaxIsItem, "Check if using a Tax Item not a Category/location.  Must in same type as other it" &
				"ems (i.e. Number, ALU, Item Name, etc.)")
		Me.chkTaxIsItem.UseVisualStyleBackColor = False
		'
		'cboNonTaxItem
		'
		Me.cboNonTaxItem.BackColor = System.Drawing.SystemColors.Window
		Me.cboNonTaxItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboNonTaxItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.cboNonTaxItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboNonTaxItem.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboNonTaxItem.Location = New System.Drawing.Point(8, 111)
		Me.cboNonTaxItem.Name = "cboNonTaxItem"
		Me.cboNonTaxItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboNonTaxItem.Size = New System.Drawing.Size(230, 22)
		Me.cboNonTaxItem.TabIndex = 203
		Me.cboNonTaxItem.Tag = "cboNonTaxItem"
		'
		'cboTaxCategory
		'
		Me.cboTaxCategory.BackColor = System.Drawing.SystemColors.Window
		Me.cboTaxCategory.Cursor = System.Windows.Forms.Cursors.Default
		Me.cboTaxCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me.cboTaxCategory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cboTaxCategory.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCategory.Location = New System.Drawing.Point(7, 46)
		Me.cboTaxCategory.Name = "cboTaxCategory"
		Me.cboTaxCategory.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cboTaxCategory.Size = New System.Drawing.Size(226, 22)
		Me.cboTaxCategory.TabIndex = 202
		Me.cboTaxCategory.Tag = "cboTaxCategory"
		'
		'_lbl_33
		'
		Me._lbl_33.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_33.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_33.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_33.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_33, CType(33, Short))
		Me._lbl_33.Location = New System.Drawing.Point(8, 95)
		Me._lbl_33.Name = "_lbl_33"
		Me._lbl_33.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_33.Size = New System.Drawing.Size(73, 17)
		Me._lbl_33.TabIndex = 206
		Me._lbl_33.Text = "Zero tax "
		'
		'_lbl_32
		'
		Me._lbl_32.AutoSize = True
		Me._lbl_32.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_32.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_32.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_32.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_32, CType(32, Short))
		Me._lbl_32.Location = New System.Drawing.Point(8, 16)
		Me._lbl_32.Name = "_lbl_32"
		Me._lbl_32.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_32.Size = New System.Drawing.Size(145, 14)
		Me._lbl_32.TabIndex = 205
		Me._lbl_32.Text = "Sales Tax Category/Location"
		'
		'optTaxLetQBCalculateCheckChange
		'
		Me.optTaxLetQBCalculateCheckChange.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxLetQBCalculateCheckChange.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxLetQBCalculateCheckChange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxLetQBCalculateCheckChange.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxLetQBCalculateCheckChange.Location = New System.Drawing.Point(8, 144)
		Me.optTaxLetQBCalculateCheckChange.Name = "optTaxLetQBCalculateCheckChange"
		Me.optTaxLetQBCalculateCheckChange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxLetQBCalculateCheckChange.Size = New System.Drawing.Size(283, 32)
		Me.optTaxLetQBCalculateCheckChange.TabIndex = 142
		Me.optTaxLetQBCalculateCheckChange.TabStop = True
		Me.optTaxLetQBCalculateCheckChange.Tag = "optTaxLetQBCalculateCheckChange"
		Me.optTaxLetQBCalculateCheckChange.Text = "Let QB do calc but check tax amount, if different change the QB Transaction"
		Me.ToolTip1.SetToolTip(Me.optTaxLetQBCalculateCheckChange, "(Diamond Edition or Better)")
		Me.optTaxLetQBCalculateCheckChange.UseVisualStyleBackColor = False
		Me.optTaxLetQBCalculateCheckChange.Visible = False
		'
		'optTaxLetQBCalculateCheckWarning
		'
		Me.optTaxLetQBCalculateCheckWarning.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxLetQBCalculateCheckWarning.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxLetQBCalculateCheckWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxLetQBCalculateCheckWarning.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxLetQBCalculateCheckWarning.Location = New System.Drawing.Point(8, 95)
		Me.optTaxLetQBCalculateCheckWarning.Name = "optTaxLetQBCalculateCheckWarning"
		Me.optTaxLetQBCalculateCheckWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxLetQBCalculateCheckWarning.Size = New System.Drawing.Size(265, 43)
		Me.optTaxLetQBCalculateCheckWarning.TabIndex = 141
		Me.optTaxLetQBCalculateCheckWarning.TabStop = True
		Me.optTaxLetQBCalculateCheckWarning.Tag = "optTaxLetQBCalculateCheckWarning"
		Me.optTaxLetQBCalculateCheckWarning.Text = "Let QB do calc but check tax amount, if different issue a warning message"
		Me.ToolTip1.SetToolTip(Me.optTaxLetQBCalculateCheckWarning, "(Gold Edition or Better)")
		Me.optTaxLetQBCalculateCheckWarning.UseVisualStyleBackColor = False
		'
		'optTaxAmtAndCodeDecide
		'
		Me.optTaxAmtAndCodeDecide.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxAmtAndCodeDecide.Checked = True
		Me.optTaxAmtAndCodeDecide.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxAmtAndCodeDecide.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxAmtAndCodeDecide.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxAmtAndCodeDecide.Location = New System.Drawing.Point(8, 80)
		Me.optTaxAmtAndCodeDecide.Name = "optTaxAmtAndCodeDecide"
		Me.optTaxAmtAndCodeDecide.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxAmtAndCodeDecide.Size = New System.Drawing.Size(265, 22)
		Me.optTaxAmtAndCodeDecide.TabIndex = 140
		Me.optTaxAmtAndCodeDecide.TabStop = True
		Me.optTaxAmtAndCodeDecide.Tag = "opttTaxAmtAndCodeDecide"
		Me.optTaxAmtAndCodeDecide.Text = "Use Tax amounts and Item Tax code decide taxes"
		Me.ToolTip1.SetToolTip(Me.optTaxAmtAndCodeDecide, "Let program decide (Gold Edition or Better)")
		Me.optTaxAmtAndCodeDecide.UseVisualStyleBackColor = False
		'
		'optTaxLetQBCalculate
		'
		Me.optTaxLetQBCalculate.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxLetQBCalculate.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxLetQBCalculate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxLetQBCalculate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxLetQBCalculate.Location = New System.Drawing.Point(8, 56)
		Me.optTaxLetQBCalculate.Name = "optTaxLetQBCalculate"
		Me.optTaxLetQBCalculate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxLetQBCalculate.Size = New System.Drawing.Size(177, 25)
		Me.optTaxLetQBCalculate.TabIndex = 139
		Me.optTaxLetQBCalculate.TabStop = True
		Me.optTaxLetQBCalculate.Tag = "optTaxLetQBCalculate"
		Me.optTaxLetQBCalculate.Text = "Ignore Cart's taxes - let QB do it"
		Me.ToolTip1.SetToolTip(Me.optTaxLetQBCalculate, "This may result in differences in the tax and total amount. (Gold Edition or Bette" &
				"r)")
		Me.optTaxLetQBCalculate.UseVisualStyleBackColor = False
		'
		'fraTaxMapping
		'
		Me.fraTaxMapping.BackColor = System.Drawing.SystemColors.Control
		Me.fraTaxMapping.Controls.Add(Me.optTaxUseCountyExternalFile)
		Me.fraTaxMapping.Controls.Add(Me.optTaxUseGenericExternalFile)
		Me.fraTaxMapping.Controls.Add(Me.Label3)
		Me.fraTaxMapping.Controls.Add(Me.txtTaxUsePostalCodeFFn)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_5)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_4)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_3)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_2)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_1)
		Me.fraTaxMapping.Controls.Add(Me.optTaxUseNone)
		Me.fraTaxMapping.Controls.Add(Me.optTaxUseDropDown)
		Me.fraTaxMapping.Controls.Add(Me.optTaxUsePostalCodeExternalFile)
		Me.fraTaxMapping.Controls.Add(Me.optTaxUseStateCodeExternalFile)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_0)
		Me.fraTaxMapping.Controls.Add(Me._cboItemTax_0)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_0)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_1)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_1)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_2)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_2)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_3)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_3)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_4)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_4)
		Me.fraTaxMapping.Controls.Add(Me._cboTaxCode_5)
		Me.fraTaxMapping.Controls.Add(Me._txtSalesTaxState_5)
		Me.fraTaxMapping.Controls.Add(Me._lbl_0)
		Me.fraTaxMapping.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraTaxMapping.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTaxMapping.Location = New System.Drawing.Point(315, 177)
		Me.fraTaxMapping.Name = "fraTaxMapping"
		Me.fraTaxMapping.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraTaxMapping.Size = New System.Drawing.Size(416, 292)
		Me.fraTaxMapping.TabIndex = 9
		Me.fraTaxMapping.TabStop = False
		Me.fraTaxMapping.Text = "State Codes Tax mapping to Items and Codes"
		Me.ToolTip1.SetToolTip(Me.fraTaxMapping, "Map State Code to Tax Item and Code (Gold Edition or Better)")
		'
		'optTaxUseCountyExternalFile
		'
		Me.optTaxUseCountyExternalFile.AutoSize = True
		Me.optTaxUseCountyExternalFile.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUseCountyExternalFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUseCountyExternalFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUseCountyExternalFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUseCountyExternalFile.Location = New System.Drawing.Point(228, 231)
		Me.optTaxUseCountyExternalFile.Name = "optTaxUseCountyExternalFile"
		Me.optTaxUseCountyExternalFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUseCountyExternalFile.Size = New System.Drawing.Size(142, 18)
		Me.optTaxUseCountyExternalFile.TabIndex = 277
		Me.optTaxUseCountyExternalFile.Tag = "optTaxUseCountyExternalFile"
		Me.optTaxUseCountyExternalFile.Text = "Use County External File"
		Me.ToolTip1.SetToolTip(Me.optTaxUseCountyExternalFile, "File Name TaxMapPostalCodes.txt (Gold Edition or Better) (For Testing Only)")
		Me.optTaxUseCountyExternalFile.UseVisualStyleBackColor = False
		'
		'optTaxUseGenericExternalFile
		'
		Me.optTaxUseGenericExternalFile.AutoSize = True
		Me.optTaxUseGenericExternalFile.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUseGenericExternalFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUseGenericExternalFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUseGenericExternalFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUseGenericExternalFile.Location = New System.Drawing.Point(228, 209)
		Me.optTaxUseGenericExternalFile.Name = "optTaxUseGenericExternalFile"
		Me.optTaxUseGenericExternalFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUseGenericExternalFile.Size = New System.Drawing.Size(146, 18)
		Me.optTaxUseGenericExternalFile.TabIndex = 215
		Me.optTaxUseGenericExternalFile.TabStop = True
		Me.optTaxUseGenericExternalFile.Tag = "optTaxUseGenericExternalFile"
		Me.optTaxUseGenericExternalFile.Text = "Use Generic External File"
		Me.ToolTip1.SetToolTip(Me.optTaxUseGenericExternalFile, "File Name TaxMapPostalCodes.txt (Gold Edition or Better) ")
		Me.optTaxUseGenericExternalFile.UseVisualStyleBackColor = False
		'
		'Label3
		'
		Me.Label3.AutoSize = True
		Me.Label3.Location = New System.Drawing.Point(6, 232)
		Me.Label3.Name = "Label3"
		Me.Label3.Size = New System.Drawing.Size(118, 14)
		Me.Label3.TabIndex = 214
		Me.Label3.Text = "Tax External File Name "
		Me.ToolTip1.SetToolTip(Me.Label3, "(full path if not in the working folder)")
		'
		'txtTaxUsePostalCodeFFn
		'
		Me.txtTaxUsePostalCodeFFn.Location = New System.Drawing.Point(4, 249)
		Me.txtTaxUsePostalCodeFFn.Name = "txtTaxUsePostalCodeFFn"
		Me.txtTaxUsePostalCodeFFn.Size = New System.Drawing.Size(340, 20)
		Me.txtTaxUsePostalCodeFFn.TabIndex = 213
		Me.txtTaxUsePostalCodeFFn.Tag = "txtTaxUsePostalCodeFFn"
		'
		'_cboItemTax_5
		'
		Me._cboItemTax_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_5, CType(5, Short))
		Me._cboItemTax_5.Location = New System.Drawing.Point(56, 152)
		Me._cboItemTax_5.Name = "_cboItemTax_5"
		Me._cboItemTax_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_5.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_5.TabIndex = 212
		Me._cboItemTax_5.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_5, " (Diamond Edition Or Better)")
		'
		'_cboItemTax_4
		'
		Me._cboItemTax_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_4, CType(4, Short))
		Me._cboItemTax_4.Location = New System.Drawing.Point(56, 128)
		Me._cboItemTax_4.Name = "_cboItemTax_4"
		Me._cboItemTax_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_4.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_4.TabIndex = 211
		Me._cboItemTax_4.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_4, " (Diamond Edition Or Better)")
		'
		'_cboItemTax_3
		'
		Me._cboItemTax_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_3, CType(3, Short))
		Me._cboItemTax_3.Location = New System.Drawing.Point(56, 104)
		Me._cboItemTax_3.Name = "_cboItemTax_3"
		Me._cboItemTax_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_3.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_3.TabIndex = 210
		Me._cboItemTax_3.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_3, " (Diamond Edition Or Better)")
		'
		'_cboItemTax_2
		'
		Me._cboItemTax_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_2, CType(2, Short))
		Me._cboItemTax_2.Location = New System.Drawing.Point(56, 80)
		Me._cboItemTax_2.Name = "_cboItemTax_2"
		Me._cboItemTax_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_2.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_2.TabIndex = 209
		Me._cboItemTax_2.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_2, " (Diamond Edition Or Better)")
		'
		'_cboItemTax_1
		'
		Me._cboItemTax_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_1, CType(1, Short))
		Me._cboItemTax_1.Location = New System.Drawing.Point(56, 56)
		Me._cboItemTax_1.Name = "_cboItemTax_1"
		Me._cboItemTax_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_1.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_1.TabIndex = 208
		Me._cboItemTax_1.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_1, " (Gold Edition Or Better)")
		'
		'optTaxUseNone
		'
		Me.optTaxUseNone.AutoSize = True
		Me.optTaxUseNone.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUseNone.Checked = True
		Me.optTaxUseNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUseNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUseNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUseNone.Location = New System.Drawing.Point(97, 176)
		Me.optTaxUseNone.Name = "optTaxUseNone"
		Me.optTaxUseNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUseNone.Size = New System.Drawing.Size(120, 18)
		Me.optTaxUseNone.TabIndex = 185
		Me.optTaxUseNone.TabStop = True
		Me.optTaxUseNone.Tag = "optTaxUseNone"
		Me.optTaxUseNone.Text = "Don' use a tax table"
		Me.optTaxUseNone.UseVisualStyleBackColor = False
		'
		'optTaxUseDropDown
		'
		Me.optTaxUseDropDown.AutoSize = True
		Me.optTaxUseDropDown.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUseDropDown.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUseDropDown.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUseDropDown.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUseDropDown.Location = New System.Drawing.Point(8, 176)
		Me.optTaxUseDropDown.Name = "optTaxUseDropDown"
		Me.optTaxUseDropDown.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUseDropDown.Size = New System.Drawing.Size(77, 18)
		Me.optTaxUseDropDown.TabIndex = 29
		Me.optTaxUseDropDown.TabStop = True
		Me.optTaxUseDropDown.Tag = "optTaxUseDropDown"
		Me.optTaxUseDropDown.Text = "Use above"
		Me.optTaxUseDropDown.UseVisualStyleBackColor = False
		'
		'optTaxUsePostalCodeExternalFile
		'
		Me.optTaxUsePostalCodeExternalFile.AutoSize = True
		Me.optTaxUsePostalCodeExternalFile.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUsePostalCodeExternalFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUsePostalCodeExternalFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUsePostalCodeExternalFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUsePostalCodeExternalFile.Location = New System.Drawing.Point(9, 206)
		Me.optTaxUsePostalCodeExternalFile.Name = "optTaxUsePostalCodeExternalFile"
		Me.optTaxUsePostalCodeExternalFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUsePostalCodeExternalFile.Size = New System.Drawing.Size(165, 18)
		Me.optTaxUsePostalCodeExternalFile.TabIndex = 28
		Me.optTaxUsePostalCodeExternalFile.TabStop = True
		Me.optTaxUsePostalCodeExternalFile.Tag = "optTaxUsePostalCodeExternalFile"
		Me.optTaxUsePostalCodeExternalFile.Text = "Use Postal Code External File"
		Me.ToolTip1.SetToolTip(Me.optTaxUsePostalCodeExternalFile, "File Name TaxMapPostalCodes.txt  (Gold Edition or Better) ")
		Me.optTaxUsePostalCodeExternalFile.UseVisualStyleBackColor = False
		'
		'optTaxUseStateCodeExternalFile
		'
		Me.optTaxUseStateCodeExternalFile.AutoSize = True
		Me.optTaxUseStateCodeExternalFile.BackColor = System.Drawing.SystemColors.Control
		Me.optTaxUseStateCodeExternalFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optTaxUseStateCodeExternalFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optTaxUseStateCodeExternalFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optTaxUseStateCodeExternalFile.Location = New System.Drawing.Point(228, 180)
		Me.optTaxUseStateCodeExternalFile.Name = "optTaxUseStateCodeExternalFile"
		Me.optTaxUseStateCodeExternalFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optTaxUseStateCodeExternalFile.Size = New System.Drawing.Size(161, 18)
		Me.optTaxUseStateCodeExternalFile.TabIndex = 27
		Me.optTaxUseStateCodeExternalFile.TabStop = True
		Me.optTaxUseStateCodeExternalFile.Tag = "optTaxUseStateCodeExternalFile"
		Me.optTaxUseStateCodeExternalFile.Text = "Use State Code External File"
		Me.ToolTip1.SetToolTip(Me.optTaxUseStateCodeExternalFile, "File Name TaxMapState.txt  (Gold Edition or Better) ")
		Me.optTaxUseStateCodeExternalFile.UseVisualStyleBackColor = False
		'
		'_txtSalesTaxState_0
		'
		Me._txtSalesTaxState_0.AcceptsReturn = True
		Me._txtSalesTaxState_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_0, CType(0, Short))
		Me._txtSalesTaxState_0.Location = New System.Drawing.Point(8, 32)
		Me._txtSalesTaxState_0.MaxLength = 0
		Me._txtSalesTaxState_0.Name = "_txtSalesTaxState_0"
		Me._txtSalesTaxState_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_0.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_0.TabIndex = 22
		Me._txtSalesTaxState_0.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_0, "State / Province Code (Gold Edition Or Better)")
		'
		'_cboItemTax_0
		'
		Me._cboItemTax_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboItemTax_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboItemTax_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboItemTax_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboItemTax_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboItemTax.SetIndex(Me._cboItemTax_0, CType(0, Short))
		Me._cboItemTax_0.Location = New System.Drawing.Point(56, 32)
		Me._cboItemTax_0.Name = "_cboItemTax_0"
		Me._cboItemTax_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboItemTax_0.Size = New System.Drawing.Size(185, 22)
		Me._cboItemTax_0.TabIndex = 21
		Me._cboItemTax_0.Tag = "cboItemTax"
		Me.ToolTip1.SetToolTip(Me._cboItemTax_0, " (Gold Edition Or Better)")
		'
		'_cboTaxCode_0
		'
		Me._cboTaxCode_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_0, CType(0, Short))
		Me._cboTaxCode_0.Location = New System.Drawing.Point(248, 32)
		Me._cboTaxCode_0.Name = "_cboTaxCode_0"
		Me._cboTaxCode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_0.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_0.TabIndex = 20
		Me._cboTaxCode_0.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_0, " (Gold Edition Or Better)")
		'
		'_cboTaxCode_1
		'
		Me._cboTaxCode_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_1, CType(1, Short))
		Me._cboTaxCode_1.Location = New System.Drawing.Point(248, 56)
		Me._cboTaxCode_1.Name = "_cboTaxCode_1"
		Me._cboTaxCode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_1.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_1.TabIndex = 19
		Me._cboTaxCode_1.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_1, " (Gold Edition Or Better)")
		'
		'_txtSalesTaxState_1
		'
		Me._txtSalesTaxState_1.AcceptsReturn = True
		Me._txtSalesTaxState_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_1, CType(1, Short))
		Me._txtSalesTaxState_1.Location = New System.Drawing.Point(8, 56)
		Me._txtSalesTaxState_1.MaxLength = 0
		Me._txtSalesTaxState_1.Name = "_txtSalesTaxState_1"
		Me._txtSalesTaxState_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_1.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_1.TabIndex = 18
		Me._txtSalesTaxState_1.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_1, "State / Province Code (Gold Edition Or Better)")
		'
		'_cboTaxCode_2
		'
		Me._cboTaxCode_2.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_2, CType(2, Short))
		Me._cboTaxCode_2.Location = New System.Drawing.Point(248, 80)
		Me._cboTaxCode_2.Name = "_cboTaxCode_2"
		Me._cboTaxCode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_2.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_2.TabIndex = 17
		Me._cboTaxCode_2.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_2, "(Diamond Edition)")
		'
		'_txtSalesTaxState_2
		'
		Me._txtSalesTaxState_2.AcceptsReturn = True
		Me._txtSalesTaxState_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_2, CType(2, Short))
		Me._txtSalesTaxState_2.Location = New System.Drawing.Point(8, 80)
		Me._txtSalesTaxState_2.MaxLength = 0
		Me._txtSalesTaxState_2.Name = "_txtSalesTaxState_2"
		Me._txtSalesTaxState_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_2.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_2.TabIndex = 16
		Me._txtSalesTaxState_2.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_2, "State / Province Code (Diamond Edition Or Better)")
		'
		'_cboTaxCode_3
		'
		Me._cboTaxCode_3.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_3, CType(3, Short))
		Me._cboTaxCode_3.Location = New System.Drawing.Point(248, 104)
		Me._cboTaxCode_3.Name = "_cboTaxCode_3"
		Me._cboTaxCode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_3.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_3.TabIndex = 15
		Me._cboTaxCode_3.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_3, "(Diamond Edition)")
		'
		'_txtSalesTaxState_3
		'
		Me._txtSalesTaxState_3.AcceptsReturn = True
		Me._txtSalesTaxState_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_3, CType(3, Short))
		Me._txtSalesTaxState_3.Location = New System.Drawing.Point(8, 104)
		Me._txtSalesTaxState_3.MaxLength = 0
		Me._txtSalesTaxState_3.Name = "_txtSalesTaxState_3"
		Me._txtSalesTaxState_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_3.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_3.TabIndex = 14
		Me._txtSalesTaxState_3.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_3, "State / Province Code (Diamond Edition Or Better)")
		'
		'_cboTaxCode_4
		'
		Me._cboTaxCode_4.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_4, CType(4, Short))
		Me._cboTaxCode_4.Location = New System.Drawing.Point(248, 128)
		Me._cboTaxCode_4.Name = "_cboTaxCode_4"
		Me._cboTaxCode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_4.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_4.TabIndex = 13
		Me._cboTaxCode_4.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_4, "(Diamond Edition)")
		'
		'_txtSalesTaxState_4
		'
		Me._txtSalesTaxState_4.AcceptsReturn = True
		Me._txtSalesTaxState_4.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_4.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_4.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_4, CType(4, Short))
		Me._txtSalesTaxState_4.Location = New System.Drawing.Point(8, 128)
		Me._txtSalesTaxState_4.MaxLength = 0
		Me._txtSalesTaxState_4.Name = "_txtSalesTaxState_4"
		Me._txtSalesTaxState_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_4.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_4.TabIndex = 12
		Me._txtSalesTaxState_4.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_4, "State / Province Code (Diamond Edition Or Better)")
		'
		'_cboTaxCode_5
		'
		Me._cboTaxCode_5.BackColor = System.Drawing.SystemColors.Window
		Me._cboTaxCode_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTaxCode_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
		Me._cboTaxCode_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTaxCode_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTaxCode.SetIndex(Me._cboTaxCode_5, CType(5, Short))
		Me._cboTaxCode_5.Location = New System.Drawing.Point(248, 152)
		Me._cboTaxCode_5.Name = "_cboTaxCode_5"
		Me._cboTaxCode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTaxCode_5.Size = New System.Drawing.Size(89, 22)
		Me._cboTaxCode_5.TabIndex = 11
		Me._cboTaxCode_5.Tag = "cboTaxCode"
		Me.ToolTip1.SetToolTip(Me._cboTaxCode_5, "(Diamond Edition)")
		'
		'_txtSalesTaxState_5
		'
		Me._txtSalesTaxState_5.AcceptsReturn = True
		Me._txtSalesTaxState_5.BackColor = System.Drawing.SystemColors.Window
		Me._txtSalesTaxState_5.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtSalesTaxState_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtSalesTaxState_5.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtSalesTaxState.SetIndex(Me._txtSalesTaxState_5, CType(5, Short))
		Me._txtSalesTaxState_5.Location = New System.Drawing.Point(8, 152)
		Me._txtSalesTaxState_5.MaxLength = 0
		Me._txtSalesTaxState_5.Name = "_txtSalesTaxState_5"
		Me._txtSalesTaxState_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtSalesTaxState_5.Size = New System.Drawing.Size(41, 20)
		Me._txtSalesTaxState_5.TabIndex = 10
		Me._txtSalesTaxState_5.Tag = "txtSalesTaxState"
		Me.ToolTip1.SetToolTip(Me._txtSalesTaxState_5, "State / Province Code (Diamond Edition Or Better)")
		'
		'_lbl_0
		'
		Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
		Me._lbl_0.Location = New System.Drawing.Point(8, 16)
		Me._lbl_0.Name = "_lbl_0"
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.Size = New System.Drawing.Size(318, 17)
		Me._lbl_0.TabIndex = 23
		Me._lbl_0.Text = "State        Tax Location / Category                        Tax Code"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me.chkTrackNoAppend)
		Me.Frame6.Controls.Add(Me.optShipItemAppendSubItem)
		Me.Frame6.Controls.Add(Me.optShipItemAppendDesc)
		Me.Frame6.Controls.Add(Me.optShipItemAppendName)
		Me.Frame6.Controls.Add(Me.optShipItemAppendNone)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(408, 16)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(361, 89)
		Me.Frame6.TabIndex = 86
		Me.Frame6.TabStop = False
		Me.Frame6.Text = "Shipping Append to Item"
		Me.ToolTip1.SetToolTip(Me.Frame6, "Append the Ship Item Append to the Ship Item")
		Me.Frame6.Visible = False
		'
		'chkTrackNoAppend
		'
		Me.chkTrackNoAppend.BackColor = System.Drawing.SystemColors.Control
		Me.chkTrackNoAppend.Checked = True
		Me.chkTrackNoAppend.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkTrackNoAppend.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkTrackNoAppend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkTrackNoAppend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkTrackNoAppend.Location = New System.Drawing.Point(200, 24)
		Me.chkTrackNoAppend.Name = "chkTrackNoAppend"
		Me.chkTrackNoAppend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkTrackNoAppend.Size = New System.Drawing.Size(137, 17)
		Me.chkTrackNoAppend.TabIndex = 91
		Me.chkTrackNoAppend.Tag = "chkTrackNoAppend"
		Me.chkTrackNoAppend.Text = "Tracking No."
		Me.ToolTip1.SetToolTip(Me.chkTrackNoAppend, "Append Tracking No. if present in input")
		Me.chkTrackNoAppend.UseVisualStyleBackColor = False
		'
		'optShipItemAppendSubItem
		'
		Me.optShipItemAppendSubItem.AutoSize = True
		Me.optShipItemAppendSubItem.BackColor = System.Drawing.SystemColors.Control
		Me.optShipItemAppendSubItem.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShipItemAppendSubItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShipItemAppendSubItem.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShipItemAppendSubItem.Location = New System.Drawing.Point(16, 66)
		Me.optShipItemAppendSubItem.Name = "optShipItemAppendSubItem"
		Me.optShipItemAppendSubItem.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShipItemAppendSubItem.Size = New System.Drawing.Size(91, 18)
		Me.optShipItemAppendSubItem.TabIndex = 90
		Me.optShipItemAppendSubItem.TabStop = True
		Me.optShipItemAppendSubItem.Tag = "optShipItemAppendSubItem"
		Me.optShipItemAppendSubItem.Text = "Make Subitem"
		Me.optShipItemAppendSubItem.UseVisualStyleBackColor = False
		'
		'optShipItemAppendDesc
		'
		Me.optShipItemAppendDesc.AutoSize = True
		Me.optShipItemAppendDesc.BackColor = System.Drawing.SystemColors.Control
		Me.optShipItemAppendDesc.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShipItemAppendDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShipItemAppendDesc.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShipItemAppendDesc.Location = New System.Drawing.Point(16, 48)
		Me.optShipItemAppendDesc.Name = "optShipItemAppendDesc"
		Me.optShipItemAppendDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShipItemAppendDesc.Size = New System.Drawing.Size(109, 18)
		Me.optShipItemAppendDesc.TabIndex = 89
		Me.optShipItemAppendDesc.TabStop = True
		Me.optShipItemAppendDesc.Tag = "optShipItemAppendDesc"
		Me.optShipItemAppendDesc.Text = "Item's Description"
		Me.optShipItemAppendDesc.UseVisualStyleBackColor = False
		'
		'optShipItemAppendName
		'
		Me.optShipItemAppendName.AutoSize = True
		Me.optShipItemAppendName.BackColor = System.Drawing.SystemColors.Control
		Me.optShipItemAppendName.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShipItemAppendName.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShipItemAppendName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShipItemAppendName.Location = New System.Drawing.Point(16, 32)
		Me.optShipItemAppendName.Name = "optShipItemAppendName"
		Me.optShipItemAppendName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShipItemAppendName.Size = New System.Drawing.Size(74, 18)
		Me.optShipItemAppendName.TabIndex = 88
		Me.optShipItemAppendName.TabStop = True
		Me.optShipItemAppendName.Tag = "optShipItemAppendName"
		Me.optShipItemAppendName.Text = "Item Name"
		Me.optShipItemAppendName.UseVisualStyleBackColor = False
		'
		'optShipItemAppendNone
		'
		Me.optShipItemAppendNone.AutoSize = True
		Me.optShipItemAppendNone.BackColor = System.Drawing.SystemColors.Control
		Me.optShipItemAppendNone.Checked = True
		Me.optShipItemAppendNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optShipItemAppendNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optShipItemAppendNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShipItemAppendNone.Location = New System.Drawing.Point(16, 16)
		Me.optShipItemAppendNone.Name = "optShipItemAppendNone"
		Me.optShipItemAppendNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optShipItemAppendNone.Size = New System.Drawing.Size(50, 18)
		Me.optShipItemAppendNone.TabIndex = 87
		Me.optShipItemAppendNone.TabStop = True
		Me.optShipItemAppendNone.Tag = "optShipItemAppendNone"
		Me.optShipItemAppendNone.Text = "None"
		Me.optShipItemAppendNone.UseVisualStyleBackColor = False
		'
		'_Frame5_0
		'
		Me._Frame5_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_0.Controls.Add(Me.txtGiftMsgBlanksB4Aft)
		Me._Frame5_0.Controls.Add(Me.txtGiftMsgPreTxtBlanks)
		Me._Frame5_0.Controls.Add(Me.txtGiftMsg)
		Me._Frame5_0.Controls.Add(Me.optGiftMsgNone)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceMatchCase_2)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceLeftMost_2)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceDesc_2)
		Me._Frame5_0.Controls.Add(Me._cboGiftReplaceWith_2)
		Me._Frame5_0.Controls.Add(Me._txtGiftReplaceFnd_2)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceMatchCase_1)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceLeftMost_1)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceDesc_1)
		Me._Frame5_0.Controls.Add(Me._cboGiftReplaceWith_1)
		Me._Frame5_0.Controls.Add(Me._txtGiftReplaceFnd_1)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceMatchCase_0)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceLeftMost_0)
		Me._Frame5_0.Controls.Add(Me._chkGiftReplaceDesc_0)
		Me._Frame5_0.Controls.Add(Me._cboGiftReplaceWith_0)
		Me._Frame5_0.Controls.Add(Me._txtGiftReplaceFnd_0)
		Me._Frame5_0.Controls.Add(Me.optGiftMsgDescFirst)
		Me._Frame5_0.Controls.Add(Me.optGiftMsgDescLast)
		Me._Frame5_0.Controls.Add(Me._lbl_6)
		Me._Frame5_0.Controls.Add(Me._lbl_5)
		Me._Frame5_0.Controls.Add(Me._lbl_4)
		Me._Frame5_0.Controls.Add(Me._lbl_3)
		Me._Frame5_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(Me._Frame5_0, CType(0, Short))
		Me._Frame5_0.Location = New System.Drawing.Point(416, 112)
		Me._Frame5_0.Name = "_Frame5_0"
		Me._Frame5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_0.Size = New System.Drawing.Size(353, 233)
		Me._Frame5_0.TabIndex = 54
		Me._Frame5_0.TabStop = False
		Me._Frame5_0.Text = "Gift Messaging"
		Me.ToolTip1.SetToolTip(Me._Frame5_0, "(Gold Edition or Better)")
		Me._Frame5_0.Visible = False
		'
		'txtGiftMsgBlanksB4Aft
		'
		Me.txtGiftMsgBlanksB4Aft.Location = New System.Drawing.Point(265, 93)
		Me.txtGiftMsgBlanksB4Aft.Name = "txtGiftMsgBlanksB4Aft"
		Me.txtGiftMsgBlanksB4Aft.Size = New System.Drawing.Size(32, 20)
		Me.txtGiftMsgBlanksB4Aft.TabIndex = 83
		Me.txtGiftMsgBlanksB4Aft.Tag = "lblGiftMsgBlanksB4Aft"
		Me.txtGiftMsgBlanksB4Aft.Text = "0"
		'
		'txtGiftMsgPreTxtBlanks
		'
		Me.txtGiftMsgPreTxtBlanks.Location = New System.Drawing.Point(265, 38)
		Me.txtGiftMsgPreTxtBlanks.Name = "txtGiftMsgPreTxtBlanks"
		Me.txtGiftMsgPreTxtBlanks.Size = New System.Drawing.Size(32, 20)
		Me.txtGiftMsgPreTxtBlanks.TabIndex = 82
		Me.txtGiftMsgPreTxtBlanks.Tag = "lblGiftMsgPreTxtBlanks"
		Me.txtGiftMsgPreTxtBlanks.Text = "0"
		'
		'txtGiftMsg
		'
		Me.txtGiftMsg.AcceptsReturn = True
		Me.txtGiftMsg.BackColor = System.Drawing.SystemColors.Window
		Me.txtGiftMsg.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtGiftMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtGiftMsg.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtGiftMsg.Location = New System.Drawing.Point(48, 56)
		Me.txtGiftMsg.MaxLength = 0
		Me.txtGiftMsg.Name = "txtGiftMsg"
		Me.txtGiftMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtGiftMsg.Size = New System.Drawing.Size(281, 20)
		Me.txtGiftMsg.TabIndex = 78
		Me.txtGiftMsg.Tag = "txtGiftMsg"
		'
		'optGiftMsgNone
		'
		Me.optGiftMsgNone.BackColor = System.Drawing.SystemColors.Control
		Me.optGiftMsgNone.Checked = True
		Me.optGiftMsgNone.Cursor = System.Windows.Forms.Cursors.Default
		Me.optGiftMsgNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optGiftMsgNone.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optGiftMsgNone.Location = New System.Drawing.Point(8, 16)
		Me.optGiftMsgNone.Name = "optGiftMsgNone"
		Me.optGiftMsgNone.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optGiftMsgNone.Size = New System.Drawing.Size(49, 17)
		Me.optGiftMsgNone.TabIndex = 77
		Me.optGiftMsgNone.TabStop = True
		Me.optGiftMsgNone.Tag = "optGiftMsgNone"
		Me.optGiftMsgNone.Text = "None"
		Me.ToolTip1.SetToolTip(Me.optGiftMsgNone, "Put gift Message as last Item Description")
		Me.optGiftMsgNone.UseVisualStyleBackColor = False
		'
		'_chkGiftReplaceMatchCase_2
		'
		Me._chkGiftReplaceMatchCase_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkGiftReplaceMatchCase_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkGiftReplaceMatchCase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
	End Sub
#End Region
End Class
