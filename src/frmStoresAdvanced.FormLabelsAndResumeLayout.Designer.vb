Partial Class frmStoresAdvanced
	Inherits System.Windows.Forms.Form
	
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponentPart13()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStoresAdvanced))
		Me._lbl_58.Text = "Tax Item"
		Me._Frame2_14.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_14.Controls.Add(Me._optDiscAreAmts_14)
		Me._Frame2_14.Controls.Add(Me._optDiscArePCLetQBCalc_14)
		Me._Frame2_14.Controls.Add(Me._optDiscArePCButCalcAmt_14)
		Me._Frame2_14.Controls.Add(Me._optDiscArePCLetQBCalcSubtotal_14)
		Me._Frame2_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._Frame2_14.Location = New System.Drawing.Point(24, 32)
		Me._Frame2_14.Name = "_Frame2_14"
		Me._Frame2_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_14.Size = New System.Drawing.Size(273, 121)
		Me._Frame2_14.TabIndex = 188
		Me._Frame2_14.TabStop = False
		Me._Frame2_14.Text = "Discounts"
		Me._optDiscAreAmts_14.BackColor = System.Drawing.SystemColors.Control
		Me._optDiscAreAmts_14.Checked = True
		Me._optDiscAreAmts_14.Cursor = System.Windows.Forms.Cursors.Default
		Me._optDiscAreAmts_14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optDiscAreAmts_14.ForeColor = System.Drawing.SystemColors.ControlText
		Me._optDiscAreAmts_14.Location = New System.Drawing.Point(8, 16)
		Me._optDiscAreAmts_14.Name = "_optDiscAreAmts_14"
		Me._optDiscAreAmts_14.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optDiscAreAmts_14.Size = New System.Drawing.Size(161, 21)
		Me._optDiscAreAmts_14.TabIndex = 192
		Me._optDiscAreAmts_14.TabStop = True
		Me._optDiscAreAmts_14.Tag = "optDiscAreAmts"
		Me._optDiscAreAmts_14.Text = "Are Amounts not %"
		Me._optDiscAreAmts_14.UseVisualStyleBackColor = False
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.Color.Red
		Me.lblMsg.Location = New System.Drawing.Point(15, 605)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(777, 33)
		Me.lblMsg.TabIndex = 6
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(8, 651)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(769, 17)
		Me.lblCopyRight.TabIndex = 5
		Me.lblCopyRight.Text = "Label1"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(954, 677)
		Me.Controls.Add(Me.cmdCompanySettings)
		Me.Controls.Add(Me.cmdAddlSettings)
		Me.Controls.Add(Me.cmdQuit)
		Me.Controls.Add(Me.cmdReturn)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdSaveSettings)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.lblCopyRight)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmStoresAdvanced"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Interface s Advanced"
		Me._fraOT_0.ResumeLayout(false)
		Me._fraOTClasses2_1.ResumeLayout(false)
		Me._fraOTClasses2_1.PerformLayout
		Me._fraOTClasses1_0.ResumeLayout(false)
		Me._fraOTClasses1_0.PerformLayout
		Me._fraOT_1.ResumeLayout(false)
		Me._fraOTClasses1_1.ResumeLayout(false)
		Me._fraOTClasses1_1.PerformLayout
		Me._fraOTClasses2_0.ResumeLayout(false)
		Me._fraOTClasses2_0.PerformLayout
		Me._fraOT_2.ResumeLayout(false)
		Me._fraOTClasses1_2.ResumeLayout(false)
		Me._fraOTClasses1_2.PerformLayout
		Me._fraOTClasses2_2.ResumeLayout(false)
		Me._fraOTClasses2_2.PerformLayout
		Me._fraOT_3.ResumeLayout(false)
		Me._fraOTClasses1_3.ResumeLayout(false)
		Me._fraOTClasses1_3.PerformLayout
		Me._fraOTClasses2_3.ResumeLayout(false)
		Me._fraOTClasses2_3.PerformLayout
		Me._fraOT_4.ResumeLayout(false)
		Me._fraOTClasses1_4.ResumeLayout(false)
		Me._fraOTClasses1_4.PerformLayout
		Me._fraOTClasses2_4.ResumeLayout(false)
		Me._fraOTClasses2_4.PerformLayout
		Me._fraOT_5.ResumeLayout(false)
		Me._fraOTClasses1_5.ResumeLayout(false)
		Me._fraOTClasses1_5.PerformLayout
		Me._fraOTClasses2_5.ResumeLayout(false)
		Me._fraOTClasses2_5.PerformLayout
		Me.GroupBox9.ResumeLayout(false)
		Me.GroupBox10.ResumeLayout(false)
		Me.GroupBox10.PerformLayout
		Me.GroupBox11.ResumeLayout(false)
		Me.GroupBox11.PerformLayout
		Me.GroupBox14.ResumeLayout(false)
		Me.GroupBox15.ResumeLayout(false)
		Me.GroupBox15.PerformLayout
		Me.GroupBox16.ResumeLayout(false)
		Me.GroupBox16.PerformLayout
		Me.GroupBox19.ResumeLayout(false)
		Me.GroupBox20.ResumeLayout(false)
		Me.GroupBox20.PerformLayout
		Me.GroupBox21.ResumeLayout(false)
		Me.GroupBox21.PerformLayout
		Me.SSTab1.ResumeLayout(false)
		Me._SSTab1_TabPage0.ResumeLayout(false)
		Me._fraBase_0.ResumeLayout(false)
		Me._fraBase_0.PerformLayout
		Me._pnlUploadMultiStore_0.ResumeLayout(false)
		Me._grpUploadMultiStore_0.ResumeLayout(false)
		Me._grpUploadMultiStore_0.PerformLayout
		Me._grpUploadMultiStore620_0.ResumeLayout(false)
		Me._grpUploadMultiStore620_0.PerformLayout
		Me._fraStoreTime_0.ResumeLayout(false)
		Me._fraStoreTime_0.PerformLayout
		Me.grpOptions.ResumeLayout(false)
		Me.grpOptions.PerformLayout
		Me._Frame2_0.ResumeLayout(false)
		Me._Frame1_0.ResumeLayout(false)
		Me._Frame1_0.PerformLayout
		Me._SSTab1_TabPage1.ResumeLayout(false)
		Me._fraBase_1.ResumeLayout(false)
		Me._fraBase_1.PerformLayout
		Me._pnlUploadMultiStore_1.ResumeLayout(false)
		Me._grpUploadMultiStore_1.ResumeLayout(false)
		Me._grpUploadMultiStore_1.PerformLayout
		Me._grpUploadMultiStore620_1.ResumeLayout(false)
		Me._grpUploadMultiStore620_1.PerformLayout
		Me._fraStoreTime_1.ResumeLayout(false)
		Me._fraStoreTime_1.PerformLayout
		Me.GroupBox1.ResumeLayout(false)
		Me.GroupBox1.PerformLayout
		Me._Frame1_1.ResumeLayout(false)
		Me._Frame1_1.PerformLayout
		Me._Frame2_1.ResumeLayout(false)
		Me._SSTab1_TabPage2.ResumeLayout(false)
		Me._fraBase_2.ResumeLayout(false)
		Me._fraBase_2.PerformLayout
		Me._pnlUploadMultiStore_2.ResumeLayout(false)
		Me._grpUploadMultiStore_2.ResumeLayout(false)
		Me._grpUploadMultiStore_2.PerformLayout
		Me._grpUploadMultiStore620_2.ResumeLayout(false)
		Me._grpUploadMultiStore620_2.PerformLayout
		Me.GroupBox2.ResumeLayout(false)
		Me.GroupBox2.PerformLayout
		Me._fraStoreTime_2.ResumeLayout(false)
		Me._fraStoreTime_2.PerformLayout
		Me._Frame1_2.ResumeLayout(false)
		Me._Frame1_2.PerformLayout
		Me._Frame2_2.ResumeLayout(false)
		Me._SSTab1_TabPage3.ResumeLayout(false)
		Me._fraBase_3.ResumeLayout(false)
		Me._fraBase_3.PerformLayout
		Me._pnlUploadMultiStore_3.ResumeLayout(false)
		Me._grpUploadMultiStore_3.ResumeLayout(false)
		Me._grpUploadMultiStore_3.PerformLayout
		Me._grpUploadMultiStore620_3.ResumeLayout(false)
		Me._grpUploadMultiStore620_3.PerformLayout
		Me._fraStoreTime_3.ResumeLayout(false)
		Me._fraStoreTime_3.PerformLayout
		Me.GroupBox3.ResumeLayout(false)
		Me.GroupBox3.PerformLayout
		Me._Frame1_3.ResumeLayout(false)
		Me._Frame1_3.PerformLayout
		Me._Frame2_3.ResumeLayout(false)
		Me._SSTab1_TabPage4.ResumeLayout(false)
		Me._fraBase_4.ResumeLayout(false)
		Me._fraBase_4.PerformLayout
		Me._pnlUploadMultiStore_4.ResumeLayout(false)
		Me._grpUploadMultiStore_4.ResumeLayout(false)
		Me._grpUploadMultiStore_4.PerformLayout
		Me._grpUploadMultiStore620_4.ResumeLayout(false)
		Me._grpUploadMultiStore620_4.PerformLayout
		Me._fraStoreTime_4.ResumeLayout(false)
		Me._fraStoreTime_4.PerformLayout
		Me.GroupBox5.ResumeLayout(false)
		Me.GroupBox5.PerformLayout
		Me._Frame1_4.ResumeLayout(false)
		Me._Frame1_4.PerformLayout
		Me._Frame2_4.ResumeLayout(false)
		Me._SSTab1_TabPage5.ResumeLayout(false)
		Me._fraBase_5.ResumeLayout(false)
		Me._fraBase_5.PerformLayout
		Me._pnlUploadMultiStore_5.ResumeLayout(false)
		Me._grpUploadMultiStore_5.ResumeLayout(false)
		Me._grpUploadMultiStore_5.PerformLayout
		Me._grpUploadMultiStore620_5.ResumeLayout(false)
		Me._grpUploadMultiStore620_5.PerformLayout
		Me.GroupBox6.ResumeLayout(false)
		Me.GroupBox6.PerformLayout
		Me.GroupBox4.ResumeLayout(false)
		Me.GroupBox4.PerformLayout
		Me._Frame1_5.ResumeLayout(false)
		Me._Frame1_5.PerformLayout
		Me._Frame2_5.ResumeLayout(false)
		Me._SSTab1_TabPage6.ResumeLayout(false)
		Me._fraBase_6.ResumeLayout(false)
		Me._fraBase_6.PerformLayout
		Me._pnlUploadMultiStore_6.ResumeLayout(false)
		Me._grpUploadMultiStore_6.ResumeLayout(false)
		Me._grpUploadMultiStore_6.PerformLayout
		Me._grpUploadMultiStore620_6.ResumeLayout(false)
		Me._grpUploadMultiStore620_6.PerformLayout
		Me.GroupBox7.ResumeLayout(false)
		Me.GroupBox7.PerformLayout
		Me.GroupBox8.ResumeLayout(false)
		Me.GroupBox8.PerformLayout
		Me._Frame2_6.ResumeLayout(false)
		Me._Frame1_6.ResumeLayout(false)
		Me._Frame1_6.PerformLayout
		Me._SSTab1_TabPage7.ResumeLayout(false)
		Me._fraBase_7.ResumeLayout(false)
		Me._fraBase_7.PerformLayout
		Me._pnlUploadMultiStore_7.ResumeLayout(false)
		Me._grpUploadMultiStore_7.ResumeLayout(false)
		Me._grpUploadMultiStore_7.PerformLayout
		Me._grpUploadMultiStore620_7.ResumeLayout(false)
		Me._grpUploadMultiStore620_7.PerformLayout
		Me.GroupBox12.ResumeLayout(false)
		Me.GroupBox12.PerformLayout
		Me.GroupBox13.ResumeLayout(false)
		Me.GroupBox13.PerformLayout
		Me._Frame2_7.ResumeLayout(false)
		Me._Frame1_7.ResumeLayout(false)
		Me._Frame1_7.PerformLayout
		Me._SSTab1_TabPage8.ResumeLayout(false)
		Me._fraBase_8.ResumeLayout(false)
		Me._fraBase_8.PerformLayout
		Me.GroupBox17.ResumeLayout(false)
		Me.GroupBox17.PerformLayout
		Me.GroupBox18.ResumeLayout(false)
		Me.GroupBox18.PerformLayout
		Me._Frame2_8.ResumeLayout(false)
		Me._Frame1_8.ResumeLayout(false)
		Me._Frame1_8.PerformLayout
		Me._SSTab1_TabPage9.ResumeLayout(false)
		Me._fraBase_9.ResumeLayout(false)
		Me._fraBase_9.PerformLayout
		Me._Frame2_9.ResumeLayout(false)
		Me._Frame1_9.ResumeLayout(false)
		Me._Frame1_9.PerformLayout
		Me._SSTab1_TabPage10.ResumeLayout(false)
		Me._fraBase_10.ResumeLayout(false)
		Me._fraBase_10.PerformLayout
		Me._Frame2_10.ResumeLayout(false)
		Me._Frame1_10.ResumeLayout(false)
		Me._Frame1_10.PerformLayout
		Me._SSTab1_TabPage11.ResumeLayout(false)
		Me._fraBase_11.ResumeLayout(false)
		Me._fraBase_11.PerformLayout
		Me._Frame2_11.ResumeLayout(false)
		Me._Frame1_11.ResumeLayout(false)
		Me._Frame1_11.PerformLayout
		Me._SSTab1_TabPage12.ResumeLayout(false)
		Me._fraBase_12.ResumeLayout(false)
		Me._fraBase_12.PerformLayout
		Me._Frame1_12.ResumeLayout(false)
		Me._Frame1_12.PerformLayout
		Me._Frame2_12.ResumeLayout(false)
		Me._SSTab1_TabPage13.ResumeLayout(false)
		Me._fraBase_13.ResumeLayout(false)
		Me._fraBase_13.PerformLayout
		Me._Frame1_13.ResumeLayout(false)
		Me._Frame1_13.PerformLayout
		Me._Frame2_13.ResumeLayout(false)
		Me._SSTab1_TabPage14.ResumeLayout(false)
		Me._fraBase_14.ResumeLayout(false)
		Me._fraBase_14.PerformLayout
		Me._Frame1_14.ResumeLayout(false)
		Me._Frame1_14.PerformLayout
		Me._Frame2_14.ResumeLayout(false)
		Me.ResumeLayout(false)

	End Sub
End Class
