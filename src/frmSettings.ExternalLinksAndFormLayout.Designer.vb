Partial Class frmSettings
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.txtExternTransCreateRefNoAppend.Location = New System.Drawing.Point(16, 145)
        Me.txtExternTransCreateRefNoAppend.Name = "txtExternTransCreateRefNoAppend"
        Me.txtExternTransCreateRefNoAppend.Size = New System.Drawing.Size(130, 20)
        Me.txtExternTransCreateRefNoAppend.TabIndex = 7
        Me.txtExternTransCreateRefNoAppend.Tag = "txtExternTransCreateRefNoAppend"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 128)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(294, 14)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Append to Ref No when creating transactions in your Store"
        Me.cboExternalLinkTrans.FormattingEnabled = True
        Me.cboExternalLinkTrans.Location = New System.Drawing.Point(71, 96)
        Me.cboExternalLinkTrans.Name = "cboExternalLinkTrans"
        Me.cboExternalLinkTrans.Size = New System.Drawing.Size(221, 22)
        Me.cboExternalLinkTrans.TabIndex = 5
        Me.cboExternalLinkTrans.Tag = "cboExternalLinkTrans"
        Me.cboExternalLinkTrans.Visible = False
        Me.cboExternalLinkItem.FormattingEnabled = True
        Me.cboExternalLinkItem.Location = New System.Drawing.Point(71, 16)
        Me.cboExternalLinkItem.Name = "cboExternalLinkItem"
        Me.cboExternalLinkItem.Size = New System.Drawing.Size(221, 22)
        Me.cboExternalLinkItem.TabIndex = 4
        Me.cboExternalLinkItem.Tag = "cboExternalLinkItem"
        Me.cboExternalLinkCustomer.FormattingEnabled = True
        Me.cboExternalLinkCustomer.Location = New System.Drawing.Point(71, 55)
        Me.cboExternalLinkCustomer.Name = "cboExternalLinkCustomer"
        Me.cboExternalLinkCustomer.Size = New System.Drawing.Size(221, 22)
        Me.cboExternalLinkCustomer.TabIndex = 3
        Me.cboExternalLinkCustomer.Tag = "cboExternalLinkCustomer"
        Me.cboExternalLinkCustomer.Visible = False
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 99)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 14)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Transaction"
        Me.Label13.Visible = False
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 19)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(26, 14)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Item"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 63)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 14)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Customer"
        Me.Label11.Visible = False
        Me._SSTab1_TabPageExternal.BackColor = System.Drawing.SystemColors.Control
        Me._SSTab1_TabPageExternal.Controls.Add(Me.grpNonChannelExternalInterfaces)
        Me._SSTab1_TabPageExternal.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPageExternal.Name = "_SSTab1_TabPageExternal"
        Me._SSTab1_TabPageExternal.Size = New System.Drawing.Size(933, 578)
        Me._SSTab1_TabPageExternal.TabIndex = 10
        Me._SSTab1_TabPageExternal.Text = "External"
        Me.grpNonChannelExternalInterfaces.BackColor = System.Drawing.SystemColors.Control
        Me.grpNonChannelExternalInterfaces.Controls.Add(Me.grpMultiCurrency)
        Me.grpNonChannelExternalInterfaces.Location = New System.Drawing.Point(3, 3)
        Me.grpNonChannelExternalInterfaces.Name = "grpNonChannelExternalInterfaces"
        Me.grpNonChannelExternalInterfaces.Size = New System.Drawing.Size(819, 505)
        Me.grpNonChannelExternalInterfaces.TabIndex = 0
        Me.grpNonChannelExternalInterfaces.TabStop = False
        Me.grpNonChannelExternalInterfaces.Text = "Non Channel External Interfaces"
        Me.grpMultiCurrency.BackColor = System.Drawing.SystemColors.Control
        Me.grpMultiCurrency.Controls.Add(Me.optCurrencyManual)
        Me.grpMultiCurrency.Controls.Add(Me.optCurrencyNone)
        Me.grpMultiCurrency.Controls.Add(Me.Label19)
        Me.grpMultiCurrency.Controls.Add(Me.txtCurrencyStringAfter)
        Me.grpMultiCurrency.Controls.Add(Me.Label18)
        Me.grpMultiCurrency.Controls.Add(Me.txtCurrencyStringB4)
        Me.grpMultiCurrency.Controls.Add(Me.optCurrencyUseYours)
        Me.grpMultiCurrency.Controls.Add(Me.txtCurrencyExchangeRateURL)
        Me.grpMultiCurrency.Controls.Add(Me.optCurrencyWebServiceX)
        Me.grpMultiCurrency.Controls.Add(Me.optCurrencyGoogleURL)
        Me.grpMultiCurrency.Location = New System.Drawing.Point(16, 29)
        Me.grpMultiCurrency.Name = "grpMultiCurrency"
        Me.grpMultiCurrency.Size = New System.Drawing.Size(349, 197)
        Me.grpMultiCurrency.TabIndex = 0
        Me.grpMultiCurrency.TabStop = False
        Me.grpMultiCurrency.Text = "MultiCurrency - Platinum Edition of Better with Multi-Currency Option"
        Me.SSTab1_ItemCustomizations.BackColor = System.Drawing.SystemColors.Control
        Me.SSTab1_ItemCustomizations.Controls.Add(Me._fraBase_10)
        Me.SSTab1_ItemCustomizations.Location = New System.Drawing.Point(4, 22)
        Me.SSTab1_ItemCustomizations.Name = "SSTab1_ItemCustomizations"
        Me.SSTab1_ItemCustomizations.Size = New System.Drawing.Size(933, 578)
        Me.SSTab1_ItemCustomizations.TabIndex = 11
        Me.SSTab1_ItemCustomizations.Text = "Item Customizations"
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox11)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(933, 578)
        Me.TabPage3.TabIndex = 12
        Me.TabPage3.Text = "TabPage3"
        Me.GroupBox11.Controls.Add(Me.Frame17)
        Me.GroupBox11.Controls.Add(Me._Frame2_1)
        Me.GroupBox11.Controls.Add(Me.Frame13)
        Me.GroupBox11.Controls.Add(Me.grpMessages)
        Me.GroupBox11.Location = New System.Drawing.Point(35, 6)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(796, 499)
        Me.GroupBox11.TabIndex = 0
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "GroupBox11"
        Me.Frame13.BackColor = System.Drawing.SystemColors.Control
        Me.Frame13.Controls.Add(Me.optCustomerQuery)
        Me.Frame13.Controls.Add(Me.optCustomerQueryEntity)
        Me.Frame13.Controls.Add(Me.optCustomerQueryNone)
        Me.Frame13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame13.Location = New System.Drawing.Point(436, 235)
        Me.Frame13.Name = "Frame13"
        Me.Frame13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame13.Size = New System.Drawing.Size(231, 93)
        Me.Frame13.TabIndex = 166
        Me.Frame13.TabStop = False
        Me.Frame13.Text = "Query Customer Before Transaction"
        Me.Frame13.Visible = False
        Me.grpMessages.Controls.Add(Me.lstOptSettingsMsgs)
        Me.grpMessages.Location = New System.Drawing.Point(408, 360)
        Me.grpMessages.Name = "grpMessages"
        Me.grpMessages.Size = New System.Drawing.Size(167, 94)
        Me.grpMessages.TabIndex = 428
        Me.grpMessages.TabStop = False
        Me.grpMessages.Text = "Messages"
        Me.lstOptSettingsMsgs.CheckOnClick = True
        Me.lstOptSettingsMsgs.FormattingEnabled = True
        Me.lstOptSettingsMsgs.Items.AddRange(New Object() {"No Name Warning"})
        Me.lstOptSettingsMsgs.Location = New System.Drawing.Point(6, 19)
        Me.lstOptSettingsMsgs.Name = "lstOptSettingsMsgs"
        Me.lstOptSettingsMsgs.Size = New System.Drawing.Size(155, 64)
        Me.lstOptSettingsMsgs.TabIndex = 427
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(8, 667)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(473, 17)
        Me.lblCopyRight.TabIndex = 5
        Me.lblCopyRight.Text = "Label1"
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(8, 619)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(1010, 33)
        Me.lblMsg.TabIndex = 4
        Me.lblMsg.Text = "lblMsg"
        Me.chkIniRead.AutoSize = True
        Me.chkIniRead.Location = New System.Drawing.Point(780, 0)
        Me.chkIniRead.Name = "chkIniRead"
        Me.chkIniRead.Size = New System.Drawing.Size(78, 18)
        Me.chkIniRead.TabIndex = 221
        Me.chkIniRead.Text = "chkIniRead"
        Me.chkIniRead.UseVisualStyleBackColor = True
        Me.chkIniRead.Visible = False
        Me.cboTaxCodeTaxed.BackColor = System.Drawing.SystemColors.Window
        Me.cboTaxCodeTaxed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTaxCodeTaxed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboTaxCodeTaxed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxCodeTaxed.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTaxCodeTaxed.Location = New System.Drawing.Point(264, 46)
        Me.cboTaxCodeTaxed.Name = "cboTaxCodeTaxed"
        Me.cboTaxCodeTaxed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTaxCodeTaxed.Size = New System.Drawing.Size(89, 22)
        Me.cboTaxCodeTaxed.TabIndex = 210
        Me.cboTaxCodeTaxed.Tag = "cboTaxCodeTaxed"
        Me.ToolTip1.SetToolTip(Me.cboTaxCodeTaxed, " (Gold Edition Or Better)")
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(265, 33)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(88, 14)
        Me.Label9.TabIndex = 211
        Me.Label9.Text = "Tax Code (Items)"
        Me.cboTaxCodeNon.BackColor = System.Drawing.SystemColors.Window
        Me.cboTaxCodeNon.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboTaxCodeNon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.Simple
        Me.cboTaxCodeNon.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTaxCodeNon.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboTaxCodeNon.Location = New System.Drawing.Point(264, 109)
        Me.cboTaxCodeNon.Name = "cboTaxCodeNon"
        Me.cboTaxCodeNon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboTaxCodeNon.Size = New System.Drawing.Size(89, 22)
        Me.cboTaxCodeNon.TabIndex = 212
        Me.cboTaxCodeNon.Tag = "cboTaxCodeNon"
        Me.ToolTip1.SetToolTip(Me.cboTaxCodeNon, " (Gold Edition Or Better)")
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(1082, 703)
        Me.Controls.Add(Me.chkIniRead)
        Me.Controls.Add(Me.cboSort)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdSaveSettings)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.lblMsg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmSettings"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Xtra Settings"
        Me._Frame5_1.ResumeLayout(False)
        Me._Frame5_1.PerformLayout()
        Me.fraTaxMapping.ResumeLayout(False)
        Me.fraTaxMapping.PerformLayout()
        Me.Frame6.ResumeLayout(False)
        Me.Frame6.PerformLayout()
        Me._Frame5_0.ResumeLayout(False)
        Me._Frame5_0.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me.Frame4.PerformLayout()
        Me._Frame2_1.ResumeLayout(False)
        Me._Frame2_1.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame1_1.PerformLayout()
        Me.Frame18.ResumeLayout(False)
        Me.Frame18.PerformLayout()
        Me.Frame22.ResumeLayout(False)
        Me._fraPayPlan_1.ResumeLayout(False)
        Me._fraPayPlan_1.PerformLayout()
        Me._fraPayDate_1.ResumeLayout(False)
        Me._fraPayDate_1.PerformLayout()
        Me._fraPayDiv_1.ResumeLayout(False)
        Me._fraPayPlan_0.ResumeLayout(False)
        Me._fraPayPlan_0.PerformLayout()
        Me._fraPayDiv_0.ResumeLayout(False)
        Me._fraPayDate_0.ResumeLayout(False)
        Me._fraPayDate_0.PerformLayout()
        Me._fraPayPlan_3.ResumeLayout(False)
        Me._fraPayPlan_3.PerformLayout()
        Me._fraPayDate_3.ResumeLayout(False)
        Me._fraPayDate_3.PerformLayout()
        Me._fraPayDiv_3.ResumeLayout(False)
        Me._fraPayPlan_2.ResumeLayout(False)
        Me._fraPayPlan_2.PerformLayout()
        Me._fraPayDiv_2.ResumeLayout(False)
        Me._fraPayDate_2.ResumeLayout(False)
        Me._fraPayDate_2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me._fraBase_10.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.grpAggreageItems.ResumeLayout(False)
        Me.grpAggreageItems.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.TabAmaSetOnly.ResumeLayout(False)
        Me.fraAmazonSetOnly.ResumeLayout(False)
        Me.fraAmazonSetOnly.PerformLayout()
        Me.TabAmaSetMixed.ResumeLayout(False)
        Me.fraAmazonMixed.ResumeLayout(False)
        Me.fraAmazonMixed.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.fraChannelAdvisor.ResumeLayout(False)
        Me.fraChannelAdvisor.PerformLayout()
        Me.grpCAItemMultipleSends.ResumeLayout(False)
        Me.grpCAItemMultipleSends.PerformLayout()
        CType(Me.nupCADOItemsExist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Frame17.ResumeLayout(False)
        Me.grpChannelAdvisorAttr.ResumeLayout(False)
        Me.grpChannelAdvisorAttr.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._fraBase_0.ResumeLayout(False)
        Me._fraBase_0.PerformLayout()
        Me.fraTaxesCustomer.ResumeLayout(False)
        Me.fraTaxesCustomer.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.fraTaxes.ResumeLayout(False)
        Me.fraTaxes.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._fraBase_1.ResumeLayout(False)
        Me._fraQBOE_0.ResumeLayout(False)
        Me.Frame7.ResumeLayout(False)
        Me.Frame7.PerformLayout()
        Me.Frame3.ResumeLayout(False)
        Me.Frame14.ResumeLayout(False)
        Me.Frame14.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._fraBase_2.ResumeLayout(False)
        Me._fraBase_2.PerformLayout()
        Me.grpErrorDate.ResumeLayout(False)
        Me.fraInputFileDisposition.ResumeLayout(False)
        Me.fraInputFileDisposition.PerformLayout()
        Me._Frame9_0.ResumeLayout(False)
        Me._Frame9_0.PerformLayout()
        Me.fraWebControl.ResumeLayout(False)
        Me.fraWebControl.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._fraBase_3.ResumeLayout(False)
        Me._fraBase_3.PerformLayout()
        Me.Frame8.ResumeLayout(False)
        Me.Frame8.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._fraBase_4.ResumeLayout(False)
        Me.Frame16.ResumeLayout(False)
        Me.Frame16.PerformLayout()
        Me.Frame15.ResumeLayout(False)
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._fraBase_5.ResumeLayout(False)
        Me.Frame23.ResumeLayout(False)
        Me.Frame23.PerformLayout()
        Me.Frame19.ResumeLayout(False)
        Me.Frame20.ResumeLayout(False)
        Me.Frame20.PerformLayout()
        Me.fraPickSort.ResumeLayout(False)
        Me.fraExceptions.ResumeLayout(False)
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me._fraBase_6.ResumeLayout(False)
        Me._SSTab1_TabPage7.ResumeLayout(False)
        Me._fraBase_7.ResumeLayout(False)
        Me._SSTab1_CartDefaults.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.tabControlSystems.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.SSTabCartDefaultsAmz.ResumeLayout(False)
        Me.TabAmaCommon.ResumeLayout(False)
        Me.pnlAmaCommon.ResumeLayout(False)
        Me.pnlAmaCommon.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.grpCAAtributes.ResumeLayout(False)
        Me.grpCAAtributes.PerformLayout()
        Me.grpCAMarketPlace.ResumeLayout(False)
        Me.grpCAMarketPlace.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage9.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.grpMagentoItemQtyUploads.ResumeLayout(False)
        Me.grpMagentoQtyOptions.ResumeLayout(False)
        Me.grpMagentoQtyOptions.PerformLayout()
        Me.TabPage10.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.TabPage12.ResumeLayout(False)
        Me.Control.ResumeLayout(False)
        Me.TabPage14.ResumeLayout(False)
        Me.TabPage15.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.TabPage16.ResumeLayout(False)
        Me.TabPage17.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me._SSTab1_TabPage9.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me._SSTab1_TabPageExternal.ResumeLayout(False)
        Me.grpNonChannelExternalInterfaces.ResumeLayout(False)
        Me.grpMultiCurrency.ResumeLayout(False)
        Me.grpMultiCurrency.PerformLayout()
        Me.SSTab1_ItemCustomizations.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.Frame13.ResumeLayout(False)
        Me.grpMessages.ResumeLayout(False)
        CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Frame9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboGiftReplaceWith, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboItemTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayPlanCustomerTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayPlanCustomerType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboReplaceWith, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpecAccntAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpecClass, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpecRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpecTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSpecTrnsType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaxCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGiftReplaceDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGiftReplaceLeftMost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkGiftReplaceMatchCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkODBCDataBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkODBCDataBlankLeftMost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkODBCDataBlankMatchCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkQBOEUseShippingItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkQBOEUseTaxItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplaceDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplaceLeftMost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkReplaceMatchCase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSpecialProcNoOfTrans, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPayDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPayDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPayPlan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraQBOE, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPickFldOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optPickFtype, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcDividePriceAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcDivideQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcessNoOfTransBasedOn1st, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcessingIncrDateDay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcessingIncrDateMo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcessingIncrDateWk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSpecialProcessingIncrNone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGiftReplaceFnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemIgnore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtODBCDataBlankString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtODBCFldsToMask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayPlanTrnsNoPrefix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPickFldEndPos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPickFldOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReplaceFnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReplaceWithBlank, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesTaxState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecNextInstall1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecNextInstall2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecialProcessingIncr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSpecialValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioButtonArray1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
