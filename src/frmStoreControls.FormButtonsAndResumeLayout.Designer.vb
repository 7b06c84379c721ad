Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStoreControls))
        Me._cboTemplateEstimate_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboTemplateEstimate_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboTemplateEstimate_14.Location = New System.Drawing.Point(88, 96)
        Me._cboTemplateEstimate_14.Name = "_cboTemplateEstimate_14"
        Me._cboTemplateEstimate_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboTemplateEstimate_14.Size = New System.Drawing.Size(265, 22)
        Me._cboTemplateEstimate_14.TabIndex = 621
        Me._cboTemplateEstimate_14.Tag = "cboTemplateEstimate"
        Me.ToolTip1.SetToolTip(Me._cboTemplateEstimate_14, "This Template will be used on the sales transactions that are created")
        Me._lbl_158.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_158.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_158.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_158.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_158.Location = New System.Drawing.Point(16, 24)
        Me._lbl_158.Name = "_lbl_158"
        Me._lbl_158.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_158.Size = New System.Drawing.Size(49, 17)
        Me._lbl_158.TabIndex = 628
        Me._lbl_158.Text = "Invoice"
        Me._lbl_157.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_157.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_157.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_157.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_157.Location = New System.Drawing.Point(16, 48)
        Me._lbl_157.Name = "_lbl_157"
        Me._lbl_157.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_157.Size = New System.Drawing.Size(49, 17)
        Me._lbl_157.TabIndex = 627
        Me._lbl_157.Text = "Sales Rpt"
        Me._lbl_156.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_156.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_156.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_156.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_156.Location = New System.Drawing.Point(16, 72)
        Me._lbl_156.Name = "_lbl_156"
        Me._lbl_156.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_156.Size = New System.Drawing.Size(49, 17)
        Me._lbl_156.TabIndex = 626
        Me._lbl_156.Text = "Sales Ord"
        Me._lbl_155.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_155.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_155.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_155.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_155.Location = New System.Drawing.Point(16, 96)
        Me._lbl_155.Name = "_lbl_155"
        Me._lbl_155.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_155.Size = New System.Drawing.Size(49, 17)
        Me._lbl_155.TabIndex = 625
        Me._lbl_155.Text = "Estimate"
        Me._Frame3_14.BackColor = System.Drawing.SystemColors.Control
        Me._Frame3_14.Controls.Add(Me._optStoreSpNumNone_14)
        Me._Frame3_14.Controls.Add(Me._optStoreSpNumRefNo_14)
        Me._Frame3_14.Controls.Add(Me._txtStoreSpNumRefNo_14)
        Me._Frame3_14.Controls.Add(Me._optStoreSpNumCF_14)
        Me._Frame3_14.Controls.Add(Me._cboCFCustStoreSpNum_14)
        Me._Frame3_14.Controls.Add(Me._chkCFCustStoreSpNumUpdCust_14)
        Me._Frame3_14.Controls.Add(Me._lblStoreSpNumMinDigits_14)
        Me._Frame3_14.Controls.Add(Me._lbl_154)
        Me._Frame3_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame3_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._Frame3_14.Location = New System.Drawing.Point(384, 80)
        Me._Frame3_14.Name = "_Frame3_14"
        Me._Frame3_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame3_14.Size = New System.Drawing.Size(337, 105)
        Me._Frame3_14.TabIndex = 610
        Me._Frame3_14.TabStop = False
        Me._Frame3_14.Text = "Special Reference Numbering"
        Me._optStoreSpNumNone_14.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumNone_14.Checked = True
        Me._optStoreSpNumNone_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumNone_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumNone_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumNone_14.Location = New System.Drawing.Point(8, 16)
        Me._optStoreSpNumNone_14.Name = "_optStoreSpNumNone_14"
        Me._optStoreSpNumNone_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumNone_14.Size = New System.Drawing.Size(89, 17)
        Me._optStoreSpNumNone_14.TabIndex = 617
        Me._optStoreSpNumNone_14.TabStop = True
        Me._optStoreSpNumNone_14.Tag = "optStoreSpNumNone"
        Me._optStoreSpNumNone_14.Text = "None"
        Me._optStoreSpNumNone_14.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_14.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumRefNo_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumRefNo_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumRefNo_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumRefNo_14.Location = New System.Drawing.Point(8, 32)
        Me._optStoreSpNumRefNo_14.Name = "_optStoreSpNumRefNo_14"
        Me._optStoreSpNumRefNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumRefNo_14.Size = New System.Drawing.Size(97, 25)
        Me._optStoreSpNumRefNo_14.TabIndex = 616
        Me._optStoreSpNumRefNo_14.TabStop = True
        Me._optStoreSpNumRefNo_14.Tag = "optStoreSpNumRefNo"
        Me._optStoreSpNumRefNo_14.Text = "Use Reference numbers below"
        Me._optStoreSpNumRefNo_14.UseVisualStyleBackColor = False
        Me._optStoreSpNumRefNo_14.Visible = False
        Me._txtStoreSpNumRefNo_14.AcceptsReturn = True
        Me._txtStoreSpNumRefNo_14.BackColor = System.Drawing.SystemColors.Window
        Me._txtStoreSpNumRefNo_14.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtStoreSpNumRefNo_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtStoreSpNumRefNo_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtStoreSpNumRefNo_14.Location = New System.Drawing.Point(128, 32)
        Me._txtStoreSpNumRefNo_14.MaxLength = 0
        Me._txtStoreSpNumRefNo_14.Name = "_txtStoreSpNumRefNo_14"
        Me._txtStoreSpNumRefNo_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtStoreSpNumRefNo_14.Size = New System.Drawing.Size(89, 20)
        Me._txtStoreSpNumRefNo_14.TabIndex = 615
        Me._txtStoreSpNumRefNo_14.Tag = "txtStoreSpNumRefNo"
        Me._txtStoreSpNumRefNo_14.Visible = False
        Me._optStoreSpNumCF_14.BackColor = System.Drawing.SystemColors.Control
        Me._optStoreSpNumCF_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._optStoreSpNumCF_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optStoreSpNumCF_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._optStoreSpNumCF_14.Location = New System.Drawing.Point(8, 56)
        Me._optStoreSpNumCF_14.Name = "_optStoreSpNumCF_14"
        Me._optStoreSpNumCF_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optStoreSpNumCF_14.Size = New System.Drawing.Size(161, 17)
        Me._optStoreSpNumCF_14.TabIndex = 614
        Me._optStoreSpNumCF_14.TabStop = True
        Me._optStoreSpNumCF_14.Tag = "optStoreSpNumCF"
        Me._optStoreSpNumCF_14.Text = "Use Custom Field below "
        Me._optStoreSpNumCF_14.UseVisualStyleBackColor = False
        Me._cboCFCustStoreSpNum_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustStoreSpNum_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustStoreSpNum_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustStoreSpNum_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustStoreSpNum_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFCustStoreSpNum_14.Location = New System.Drawing.Point(8, 72)
        Me._cboCFCustStoreSpNum_14.Name = "_cboCFCustStoreSpNum_14"
        Me._cboCFCustStoreSpNum_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustStoreSpNum_14.Size = New System.Drawing.Size(169, 22)
        Me._cboCFCustStoreSpNum_14.TabIndex = 613
        Me._cboCFCustStoreSpNum_14.Tag = "cboCFCustStoreSpNum"
        Me._chkCFCustStoreSpNumUpdCust_14.BackColor = System.Drawing.SystemColors.Control
        Me._chkCFCustStoreSpNumUpdCust_14.Checked = True
        Me._chkCFCustStoreSpNumUpdCust_14.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkCFCustStoreSpNumUpdCust_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkCFCustStoreSpNumUpdCust_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkCFCustStoreSpNumUpdCust_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._chkCFCustStoreSpNumUpdCust_14.Location = New System.Drawing.Point(184, 72)
        Me._chkCFCustStoreSpNumUpdCust_14.Name = "_chkCFCustStoreSpNumUpdCust_14"
        Me._chkCFCustStoreSpNumUpdCust_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkCFCustStoreSpNumUpdCust_14.Size = New System.Drawing.Size(145, 35)
        Me._chkCFCustStoreSpNumUpdCust_14.TabIndex = 611
        Me._chkCFCustStoreSpNumUpdCust_14.Tag = "chkCFCustStoreSpNumUpdCust"
        Me._chkCFCustStoreSpNumUpdCust_14.Text = "Update Customer for Every Trans"
        Me._chkCFCustStoreSpNumUpdCust_14.UseVisualStyleBackColor = False
        Me._lblStoreSpNumMinDigits_14.BackColor = System.Drawing.SystemColors.Control
        Me._lblStoreSpNumMinDigits_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblStoreSpNumMinDigits_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblStoreSpNumMinDigits_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblStoreSpNumMinDigits_14.Location = New System.Drawing.Point(256, 40)
        Me._lblStoreSpNumMinDigits_14.Name = "_lblStoreSpNumMinDigits_14"
        Me._lblStoreSpNumMinDigits_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblStoreSpNumMinDigits_14.Size = New System.Drawing.Size(31, 17)
        Me._lblStoreSpNumMinDigits_14.TabIndex = 619
        Me._lblStoreSpNumMinDigits_14.Tag = "lblStoreSpNumMinDigits"
        Me._lblStoreSpNumMinDigits_14.Text = "5"
        Me._lblStoreSpNumMinDigits_14.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me._lbl_154.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_154.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_154.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_154.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_154.Location = New System.Drawing.Point(264, 16)
        Me._lbl_154.Name = "_lbl_154"
        Me._lbl_154.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_154.Size = New System.Drawing.Size(57, 17)
        Me._lbl_154.TabIndex = 618
        Me._lbl_154.Text = "Min Digits"
        Me.cmdTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTest.CausesValidation = False
        Me.cmdTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTest.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTest.Location = New System.Drawing.Point(840, 332)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTest.Size = New System.Drawing.Size(65, 49)
        Me.cmdTest.TabIndex = 55
        Me.cmdTest.Tag = "\(For Testing Only)"
        Me.cmdTest.Text = "Test"
        Me.ToolTip1.SetToolTip(Me.cmdTest, "(For Testing Only)")
        Me.cmdTest.UseVisualStyleBackColor = False
        Me.cmdStoreAdvanced.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdStoreAdvanced.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStoreAdvanced.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStoreAdvanced.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStoreAdvanced.Location = New System.Drawing.Point(831, 140)
        Me.cmdStoreAdvanced.Name = "cmdStoreAdvanced"
        Me.cmdStoreAdvanced.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStoreAdvanced.Size = New System.Drawing.Size(80, 50)
        Me.cmdStoreAdvanced.TabIndex = 53
        Me.cmdStoreAdvanced.Text = "Interface  Advanced Settings"
        Me.cmdStoreAdvanced.UseVisualStyleBackColor = False
        Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSaveSettings.Location = New System.Drawing.Point(831, 196)
        Me.cmdSaveSettings.Name = "cmdSaveSettings"
        Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSaveSettings.Size = New System.Drawing.Size(80, 50)
        Me.cmdSaveSettings.TabIndex = 26
        Me.cmdSaveSettings.Text = "Save Settings"
        Me.cmdSaveSettings.UseVisualStyleBackColor = False
        Me.cmdClose.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(831, 12)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(80, 50)
        Me.cmdClose.TabIndex = 25
        Me.cmdClose.Text = "Close (Save Settings)"
        Me.cmdClose.UseVisualStyleBackColor = False
        Me.cmdReturn.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdReturn.CausesValidation = False
        Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(831, 68)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReturn.Size = New System.Drawing.Size(80, 50)
        Me.cmdReturn.TabIndex = 24
        Me.cmdReturn.Text = "Return (do not save the settings)"
        Me.cmdReturn.UseVisualStyleBackColor = False
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cmdQuit.CausesValidation = False
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(831, 252)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(80, 50)
        Me.cmdQuit.TabIndex = 23
        Me.cmdQuit.Text = "Quit Program (no Save)"
        Me.cmdQuit.UseVisualStyleBackColor = False
        Me.lblCopyRight.AutoSize = True
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(5, 577)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(397, 14)
        Me.lblCopyRight.TabIndex = 1
        Me.lblCopyRight.Text = "Copyright 2008-2013 LorveTor Corp. Sampletown, USA. All Rights Reserved"
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(5, 492)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(897, 33)
        Me.lblMsg.TabIndex = 0
        Me.lblStoreControls.BackColor = System.Drawing.SystemColors.Control
        Me.lblStoreControls.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStoreControls.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStoreControls.ForeColor = System.Drawing.Color.Black
        Me.lblStoreControls.Location = New System.Drawing.Point(5, 535)
        Me.lblStoreControls.Name = "lblStoreControls"
        Me.lblStoreControls.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStoreControls.Size = New System.Drawing.Size(897, 33)
        Me.lblStoreControls.TabIndex = 56
        Me.lblStoreControls.Text = resources.GetString("lblStoreControls.Text")
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(923, 603)
        Me.Controls.Add(Me.lblStoreControls)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.cmdStoreAdvanced)
        Me.Controls.Add(Me.cmdSaveSettings)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.lblMsg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmStoreControls"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Interface Additional Settings - Override QBPOS Transaction Type, etc."
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._fraBase_0.ResumeLayout(False)
        Me._fraOrderStatus_0.ResumeLayout(False)
        Me._Frame3_0.ResumeLayout(False)
        Me._Frame3_0.PerformLayout()
        Me._Frame2_0.ResumeLayout(False)
        Me._Frame1_0.ResumeLayout(False)
        Me._fraImportAs_0.ResumeLayout(False)
        Me._fraImportAs_0.PerformLayout()
        Me._Frame10_0.ResumeLayout(False)
        Me._Frame10_0.PerformLayout()
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._fraBase_1.ResumeLayout(False)
        Me._fraOrderStatus_1.ResumeLayout(False)
        Me._Frame10_1.ResumeLayout(False)
        Me._Frame10_1.PerformLayout()
        Me._fraImportAs_1.ResumeLayout(False)
        Me._fraImportAs_1.PerformLayout()
        Me._Frame1_1.ResumeLayout(False)
        Me._Frame2_1.ResumeLayout(False)
        Me._Frame3_1.ResumeLayout(False)
        Me._Frame3_1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._fraBase_2.ResumeLayout(False)
        Me._fraOrderStatus_2.ResumeLayout(False)
        Me._Frame10_2.ResumeLayout(False)
        Me._Frame10_2.PerformLayout()
        Me._fraImportAs_2.ResumeLayout(False)
        Me._fraImportAs_2.PerformLayout()
        Me._Frame1_2.ResumeLayout(False)
        Me._Frame2_2.ResumeLayout(False)
        Me._Frame3_2.ResumeLayout(False)
        Me._Frame3_2.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._fraBase_3.ResumeLayout(False)
        Me._fraOrderStatus_3.ResumeLayout(False)
        Me._Frame10_3.ResumeLayout(False)
        Me._Frame10_3.PerformLayout()
        Me._fraImportAs_3.ResumeLayout(False)
        Me._fraImportAs_3.PerformLayout()
        Me._Frame1_3.ResumeLayout(False)
        Me._Frame2_3.ResumeLayout(False)
        Me._Frame3_3.ResumeLayout(False)
        Me._Frame3_3.PerformLayout()
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._fraBase_4.ResumeLayout(False)
        Me._fraOrderStatus_4.ResumeLayout(False)
        Me._Frame10_4.ResumeLayout(False)
        Me._Frame10_4.PerformLayout()
        Me._fraImportAs_4.ResumeLayout(False)
        Me._fraImportAs_4.PerformLayout()
        Me._Frame1_4.ResumeLayout(False)
        Me._Frame2_4.ResumeLayout(False)
        Me._Frame3_4.ResumeLayout(False)
        Me._Frame3_4.PerformLayout()
        Me._SSTab1_TabPage5.ResumeLayout(False)
        Me._fraBase_5.ResumeLayout(False)
        Me._fraOrderStatus_5.ResumeLayout(False)
        Me._Frame10_5.ResumeLayout(False)
        Me._Frame10_5.PerformLayout()
        Me._fraImportAs_5.ResumeLayout(False)
        Me._fraImportAs_5.PerformLayout()
        Me._Frame1_5.ResumeLayout(False)
        Me._Frame2_5.ResumeLayout(False)
        Me._Frame3_5.ResumeLayout(False)
        Me._Frame3_5.PerformLayout()
        Me._SSTab1_TabPage6.ResumeLayout(False)
        Me._fraBase_6.ResumeLayout(False)
        Me._fraOrderStatus_6.ResumeLayout(False)
        Me._Frame10_6.ResumeLayout(False)
        Me._Frame10_6.PerformLayout()
        Me._fraImportAs_6.ResumeLayout(False)
        Me._fraImportAs_6.PerformLayout()
        Me._Frame1_6.ResumeLayout(False)
        Me._Frame2_6.ResumeLayout(False)
        Me._Frame3_6.ResumeLayout(False)
        Me._Frame3_6.PerformLayout()
        Me._SSTab1_TabPage7.ResumeLayout(False)
        Me._fraBase_7.ResumeLayout(False)
        Me._fraOrderStatus_7.ResumeLayout(False)
        Me._Frame10_7.ResumeLayout(False)
        Me._Frame10_7.PerformLayout()
        Me._fraImportAs_7.ResumeLayout(False)
        Me._fraImportAs_7.PerformLayout()
        Me._Frame1_7.ResumeLayout(False)
        Me._Frame2_7.ResumeLayout(False)
        Me._Frame3_7.ResumeLayout(False)
        Me._Frame3_7.PerformLayout()
        Me._SSTab1_TabPage8.ResumeLayout(False)
        Me._fraBase_8.ResumeLayout(False)
        Me._fraOrderStatus_8.ResumeLayout(False)
        Me._Frame10_8.ResumeLayout(False)
        Me._Frame10_8.PerformLayout()
        Me._fraImportAs_8.ResumeLayout(False)
        Me._fraImportAs_8.PerformLayout()
        Me._Frame1_8.ResumeLayout(False)
        Me._Frame2_8.ResumeLayout(False)
        Me._Frame3_8.ResumeLayout(False)
        Me._Frame3_8.PerformLayout()
        Me._SSTab1_TabPage9.ResumeLayout(False)
        Me._fraBase_9.ResumeLayout(False)
        Me._fraOrderStatus_9.ResumeLayout(False)
        Me._Frame10_9.ResumeLayout(False)
        Me._Frame10_9.PerformLayout()
        Me._fraImportAs_9.ResumeLayout(False)
        Me._fraImportAs_9.PerformLayout()
        Me._Frame1_9.ResumeLayout(False)
        Me._Frame2_9.ResumeLayout(False)
        Me._Frame3_9.ResumeLayout(False)
        Me._Frame3_9.PerformLayout()
        Me._SSTab1_TabPage10.ResumeLayout(False)
        Me._fraBase_10.ResumeLayout(False)
        Me._fraOrderStatus_10.ResumeLayout(False)
        Me._Frame10_10.ResumeLayout(False)
        Me._Frame10_10.PerformLayout()
        Me._fraImportAs_10.ResumeLayout(False)
        Me._fraImportAs_10.PerformLayout()
        Me._Frame1_10.ResumeLayout(False)
        Me._Frame2_10.ResumeLayout(False)
        Me._Frame3_10.ResumeLayout(False)
        Me._Frame3_10.PerformLayout()
        Me._SSTab1_TabPage11.ResumeLayout(False)
        Me._fraBase_11.ResumeLayout(False)
        Me._fraOrderStatus_11.ResumeLayout(False)
        Me._Frame10_11.ResumeLayout(False)
        Me._Frame10_11.PerformLayout()
        Me._fraImportAs_11.ResumeLayout(False)
        Me._fraImportAs_11.PerformLayout()
        Me._Frame1_11.ResumeLayout(False)
        Me._Frame2_11.ResumeLayout(False)
        Me._Frame3_11.ResumeLayout(False)
        Me._Frame3_11.PerformLayout()
        Me._SSTab1_TabPage12.ResumeLayout(False)
        Me._fraBase_12.ResumeLayout(False)
        Me._fraOrderStatus_12.ResumeLayout(False)
        Me._Frame10_12.ResumeLayout(False)
        Me._Frame10_12.PerformLayout()
        Me._fraImportAs_12.ResumeLayout(False)
        Me._fraImportAs_12.PerformLayout()
        Me._Frame1_12.ResumeLayout(False)
        Me._Frame2_12.ResumeLayout(False)
        Me._Frame3_12.ResumeLayout(False)
        Me._Frame3_12.PerformLayout()
        Me._SSTab1_TabPage13.ResumeLayout(False)
        Me._fraBase_13.ResumeLayout(False)
        Me._fraOrderStatus_13.ResumeLayout(False)
        Me._Frame10_13.ResumeLayout(False)
        Me._Frame10_13.PerformLayout()
        Me._fraImportAs_13.ResumeLayout(False)
        Me._fraImportAs_13.PerformLayout()
        Me._Frame1_13.ResumeLayout(False)
        Me._Frame2_13.ResumeLayout(False)
        Me._Frame3_13.ResumeLayout(False)
        Me._Frame3_13.PerformLayout()
        Me._SSTab1_TabPage14.ResumeLayout(False)
        Me._fraBase_14.ResumeLayout(False)
        Me._fraOrderStatus_14.ResumeLayout(False)
        Me._Frame10_14.ResumeLayout(False)
        Me._Frame10_14.PerformLayout()
        Me._fraImportAs_14.ResumeLayout(False)
        Me._fraImportAs_14.PerformLayout()
        Me._Frame1_14.ResumeLayout(False)
        Me._Frame2_14.ResumeLayout(False)
        Me._Frame3_14.ResumeLayout(False)
        Me._Frame3_14.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
