Partial Class frmWebDownLoad
	Inherits System.Windows.Forms.Form

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebDownLoad))
		Me.optFirstOrder.TabIndex = 72
		Me.optFirstOrder.TabStop = True
		Me.optFirstOrder.Tag = "optFirstOrder"
		Me.optFirstOrder.Text = "First Order"
		Me.optFirstOrder.UseVisualStyleBackColor = False
		Me.optOrderDate.BackColor = System.Drawing.SystemColors.Control
		Me.optOrderDate.Cursor = System.Windows.Forms.Cursors.Default
		Me.optOrderDate.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOrderDate.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOrderDate.Location = New System.Drawing.Point(16, 48)
		Me.optOrderDate.Name = "optOrderDate"
		Me.optOrderDate.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optOrderDate.Size = New System.Drawing.Size(81, 17)
		Me.optOrderDate.TabIndex = 70
		Me.optOrderDate.TabStop = True
		Me.optOrderDate.Tag = "optOrderDate"
		Me.optOrderDate.Text = "OrderDate"
		Me.optOrderDate.UseVisualStyleBackColor = False
		Me.optOrderMonth.BackColor = System.Drawing.SystemColors.Control
		Me.optOrderMonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.optOrderMonth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optOrderMonth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optOrderMonth.Location = New System.Drawing.Point(16, 88)
		Me.optOrderMonth.Name = "optOrderMonth"
		Me.optOrderMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optOrderMonth.Size = New System.Drawing.Size(97, 21)
		Me.optOrderMonth.TabIndex = 69
		Me.optOrderMonth.TabStop = True
		Me.optOrderMonth.Tag = "optOrderMonth"
		Me.optOrderMonth.Text = "Order Month"
		Me.optOrderMonth.UseVisualStyleBackColor = False
		Me.dtpOrderDate.Location = New System.Drawing.Point(32, 64)
		Me.dtpOrderDate.Name = "dtpOrderDate"
		Me.dtpOrderDate.Size = New System.Drawing.Size(121, 20)
		Me.dtpOrderDate.TabIndex = 73
		Me.lblOrderMonth.BackColor = System.Drawing.SystemColors.Control
		Me.lblOrderMonth.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblOrderMonth.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblOrderMonth.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblOrderMonth.Location = New System.Drawing.Point(40, 112)
		Me.lblOrderMonth.Name = "lblOrderMonth"
		Me.lblOrderMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblOrderMonth.Size = New System.Drawing.Size(25, 25)
		Me.lblOrderMonth.TabIndex = 75
		Me.lblOrderMonth.Tag = "lblOrderMonth"
		Me.lblOrderMonth.Text = "01"
		Me.lblMsg2.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg2.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg2.ForeColor = System.Drawing.Color.Red
		Me.lblMsg2.Location = New System.Drawing.Point(726, 596)
		Me.lblMsg2.Name = "lblMsg2"
		Me.lblMsg2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg2.Size = New System.Drawing.Size(178, 25)
		Me.lblMsg2.TabIndex = 33
		Me.WB.Location = New System.Drawing.Point(21, 264)
		Me.WB.Name = "WB"
		Me.WB.Size = New System.Drawing.Size(732, 153)
		Me.WB.TabIndex = 63
		Me.WB.Visible = False
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMsg.Location = New System.Drawing.Point(9, 532)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(921, 33)
		Me.lblMsg.TabIndex = 26
		Me.lblMsg.Text = "lblMsg"
		Me.lblCopyRight.AutoSize = True
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(0, 584)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(120, 14)
		Me.lblCopyRight.TabIndex = 25
		Me.lblCopyRight.Text = "Copyright 2012 LorveTor"
		Me.chkINIRead.AutoSize = True
		Me.chkINIRead.Location = New System.Drawing.Point(693, 32)
		Me.chkINIRead.Name = "chkINIRead"
		Me.chkINIRead.Size = New System.Drawing.Size(79, 18)
		Me.chkINIRead.TabIndex = 77
		Me.chkINIRead.Text = "chkINIRead"
		Me.chkINIRead.UseVisualStyleBackColor = True
		Me.chkINIRead.Visible = False
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(934, 618)
		Me.Controls.Add(Me.cmdShowCartDefaults)
		Me.Controls.Add(Me.Button1)
		Me.Controls.Add(Me.chkINIRead)
		Me.Controls.Add(Me.cmdStop)
		Me.Controls.Add(Me.chkShowBrowserWindow)
		Me.Controls.Add(Me.cmdTest)
		Me.Controls.Add(Me.cmdDataBaseReset)
		Me.Controls.Add(Me.cmdGoAndImport)
		Me.Controls.Add(Me.lblMsg2)
		Me.Controls.Add(Me.cmdSaveSettings)
		Me.Controls.Add(Me.cmdCloseNoImport)
		Me.Controls.Add(Me.cmdQuit)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdReset)
		Me.Controls.Add(Me.cmdGo)
		Me.Controls.Add(Me.txtURL)
		Me.Controls.Add(Me.ssTabWebs)
		Me.Controls.Add(Me.WB)
		Me.Controls.Add(Me.lblURL)
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.lblCopyRight)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 23)
		Me.Name = "frmWebDownLoad"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "LorveTor Download Web Store Orders"
		Me._fraStoreLogin_0.ResumeLayout(false)
		Me._fraStoreLogin_0.PerformLayout
		Me._Frame6_0.ResumeLayout(false)
		Me._Frame6_0.PerformLayout
		Me._Frame6_1.ResumeLayout(false)
		Me._Frame6_1.PerformLayout
		Me._Frame6_2.ResumeLayout(false)
		Me._Frame6_2.PerformLayout
		Me._Frame6_3.ResumeLayout(false)
		Me._Frame6_3.PerformLayout
		Me._Frame6_4.ResumeLayout(false)
		Me._Frame6_4.PerformLayout
		Me._Frame6_5.ResumeLayout(false)
		Me._Frame6_5.PerformLayout
		Me.GroupBox7.ResumeLayout(false)
		Me.GroupBox7.PerformLayout
		Me.GroupBox14.ResumeLayout(false)
		Me.GroupBox14.PerformLayout
		Me.GroupBox19.ResumeLayout(false)
		Me.GroupBox19.PerformLayout
		Me.GroupBox27.ResumeLayout(false)
		Me.GroupBox27.PerformLayout
		Me.ssTabWebs.ResumeLayout(false)
		Me._ssTabWebs_TabPage0.ResumeLayout(false)
		Me._Frame1_0.ResumeLayout(false)
		Me._Frame1_0.PerformLayout
		Me._Frame2_0.ResumeLayout(false)
		Me._Frame2_0.PerformLayout
		Me._Frame8_0.ResumeLayout(false)
		Me._Frame8_0.PerformLayout
		Me._fraTransIDs_0.ResumeLayout(false)
		Me._fraTransIDs_0.PerformLayout
		Me._fraOrderFilter_0.ResumeLayout(false)
		Me._fraOrderFilter_0.PerformLayout
		Me._Frame1_1.ResumeLayout(false)
		Me._Frame1_1.PerformLayout
		Me._ssTabWebs_TabPage1.ResumeLayout(false)
		Me._Frame1_2.ResumeLayout(false)
		Me._Frame1_2.PerformLayout
		Me._Frame1_3.ResumeLayout(false)
		Me._Frame1_3.PerformLayout
		Me._fraOrderFilter_1.ResumeLayout(false)
		Me._fraOrderFilter_1.PerformLayout
		Me._fraTransIDs_1.ResumeLayout(false)
		Me._fraTransIDs_1.PerformLayout
		Me._Frame8_1.ResumeLayout(false)
		Me._Frame8_1.PerformLayout
		Me._Frame2_1.ResumeLayout(false)
		Me._Frame2_1.PerformLayout
		Me._ssTabWebs_TabPage2.ResumeLayout(false)
		Me._Frame1_4.ResumeLayout(false)
		Me._Frame1_5.ResumeLayout(false)
		Me._Frame1_5.PerformLayout
		Me._fraOrderFilter_2.ResumeLayout(false)
		Me._fraOrderFilter_2.PerformLayout
		Me._fraTransIDs_2.ResumeLayout(false)
		Me._fraTransIDs_2.PerformLayout
		Me._Frame8_2.ResumeLayout(false)
		Me._Frame8_2.PerformLayout
		Me._Frame2_2.ResumeLayout(false)
		Me._Frame2_2.PerformLayout
		Me._ssTabWebs_TabPage3.ResumeLayout(false)
		Me._Frame1_6.ResumeLayout(false)
		Me._Frame1_7.ResumeLayout(false)
		Me._Frame1_7.PerformLayout
		Me._fraOrderFilter_3.ResumeLayout(false)
		Me._fraOrderFilter_3.PerformLayout
		Me._fraTransIDs_3.ResumeLayout(false)
		Me._fraTransIDs_3.PerformLayout
		Me._Frame8_3.ResumeLayout(false)
		Me._Frame8_3.PerformLayout
		Me._Frame2_3.ResumeLayout(false)
		Me._Frame2_3.PerformLayout
		Me._ssTabWebs_TabPage4.ResumeLayout(false)
		Me._Frame1_8.ResumeLayout(false)
		Me._Frame1_9.ResumeLayout(false)
		Me._Frame1_9.PerformLayout
		Me._fraOrderFilter_4.ResumeLayout(false)
		Me._fraOrderFilter_4.PerformLayout
		Me._fraTransIDs_4.ResumeLayout(false)
		Me._fraTransIDs_4.PerformLayout
		Me._Frame8_4.ResumeLayout(false)
		Me._Frame8_4.PerformLayout
		Me._Frame2_4.ResumeLayout(false)
		Me._Frame2_4.PerformLayout
		Me._ssTabWebs_TabPage5.ResumeLayout(false)
		Me._Frame1_10.ResumeLayout(false)
		Me._Frame1_10.PerformLayout
		Me._Frame1_11.ResumeLayout(false)
		Me._Frame1_11.PerformLayout
		Me._fraOrderFilter_5.ResumeLayout(false)
		Me._fraOrderFilter_5.PerformLayout
		Me._fraTransIDs_5.ResumeLayout(false)
		Me._fraTransIDs_5.PerformLayout
		Me._Frame8_5.ResumeLayout(false)
		Me._Frame8_5.PerformLayout
		Me._Frame2_5.ResumeLayout(false)
		Me._Frame2_5.PerformLayout
		Me._ssTabWebs_TabPage6.ResumeLayout(false)
		Me.GroupBox2.ResumeLayout(false)
		Me.GroupBox2.PerformLayout
		Me.GroupBox3.ResumeLayout(false)
		Me.GroupBox3.PerformLayout
		Me._fraOrderFilter_6.ResumeLayout(false)
		Me._fraOrderFilter_6.PerformLayout
		Me.GroupBox5.ResumeLayout(false)
		Me.GroupBox5.PerformLayout
		Me.GroupBox6.ResumeLayout(false)
		Me.GroupBox6.PerformLayout
		Me.GroupBox8.ResumeLayout(false)
		Me.GroupBox8.PerformLayout
		Me._ssTabWebs_TabPage7.ResumeLayout(false)
		Me.GroupBox9.ResumeLayout(false)
		Me.GroupBox9.PerformLayout
		Me.GroupBox10.ResumeLayout(false)
		Me.GroupBox10.PerformLayout
		Me.GroupBox11.ResumeLayout(false)
		Me.GroupBox11.PerformLayout
		Me.GroupBox12.ResumeLayout(false)
		Me.GroupBox12.PerformLayout
		Me.GroupBox13.ResumeLayout(false)
		Me.GroupBox13.PerformLayout
		Me.GroupBox15.ResumeLayout(false)
		Me.GroupBox15.PerformLayout
		Me._ssTabWebs_TabPage8.ResumeLayout(false)
		Me.GroupBox16.ResumeLayout(false)
		Me.GroupBox16.PerformLayout
		Me.GroupBox18.ResumeLayout(false)
		Me.GroupBox18.PerformLayout
		Me.GroupBox20.ResumeLayout(false)
		Me.GroupBox20.PerformLayout
		Me.GroupBox21.ResumeLayout(false)
		Me.GroupBox21.PerformLayout
		Me.GroupBox22.ResumeLayout(false)
		Me.GroupBox22.PerformLayout
		Me.GroupBox23.ResumeLayout(false)
		Me.GroupBox23.PerformLayout
		Me._ssTabWebs_TabPage9.ResumeLayout(false)
		Me.GroupBox24.ResumeLayout(false)
		Me.GroupBox24.PerformLayout
		Me.GroupBox26.ResumeLayout(false)
		Me.GroupBox26.PerformLayout
		Me.GroupBox28.ResumeLayout(false)
		Me.GroupBox28.PerformLayout
		Me.GroupBox29.ResumeLayout(false)
		Me.GroupBox29.PerformLayout
		Me.GroupBox30.ResumeLayout(false)
		Me.GroupBox30.PerformLayout
		Me.GroupBox31.ResumeLayout(false)
		Me.GroupBox31.PerformLayout
		Me.TabPage19.ResumeLayout(false)
		Me.GroupBox1.ResumeLayout(false)
		Me.fraPVDownloadFilters.ResumeLayout(false)
		Me.ResumeLayout(false)
		Me.PerformLayout

End Sub
End Class
