Partial Class frmWebUpload
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebUpload))
        Me._lblAddChannel_4.Name = "_lblAddChannel_4"
        Me._lblAddChannel_4.Size = New System.Drawing.Size(39, 13)
        Me._lblAddChannel_4.TabIndex = 17
        Me._lblAddChannel_4.Text = "Label6"
        Me._lblAddChannel_3.AutoSize = True
        Me._lblAddChannel_3.Location = New System.Drawing.Point(6, 117)
        Me._lblAddChannel_3.Name = "_lblAddChannel_3"
        Me._lblAddChannel_3.Size = New System.Drawing.Size(39, 13)
        Me._lblAddChannel_3.TabIndex = 15
        Me._lblAddChannel_3.Text = "Label6"
        Me._lblAddChannel_2.AutoSize = True
        Me._lblAddChannel_2.Location = New System.Drawing.Point(6, 91)
        Me._lblAddChannel_2.Name = "_lblAddChannel_2"
        Me._lblAddChannel_2.Size = New System.Drawing.Size(39, 13)
        Me._lblAddChannel_2.TabIndex = 13
        Me._lblAddChannel_2.Text = "Label6"
        Me._lblAddChannel_1.AutoSize = True
        Me._lblAddChannel_1.Location = New System.Drawing.Point(6, 65)
        Me._lblAddChannel_1.Name = "_lblAddChannel_1"
        Me._lblAddChannel_1.Size = New System.Drawing.Size(39, 13)
        Me._lblAddChannel_1.TabIndex = 11
        Me._lblAddChannel_1.Text = "Label6"
        Me._lblAddChannel_0.AutoSize = True
        Me._lblAddChannel_0.Location = New System.Drawing.Point(7, 37)
        Me._lblAddChannel_0.Name = "_lblAddChannel_0"
        Me._lblAddChannel_0.Size = New System.Drawing.Size(39, 13)
        Me._lblAddChannel_0.TabIndex = 9
        Me._lblAddChannel_0.Text = "Label6"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(230, 13)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "Update Qty Command (SQL) for EACH Channel"
        Me.chkUploadAutoActive.AutoSize = True
        Me.chkUploadAutoActive.Checked = True
        Me.chkUploadAutoActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUploadAutoActive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.chkUploadAutoActive.Location = New System.Drawing.Point(20, 31)
        Me.chkUploadAutoActive.Name = "chkUploadAutoActive"
        Me.chkUploadAutoActive.Size = New System.Drawing.Size(175, 17)
        Me.chkUploadAutoActive.TabIndex = 19
        Me.chkUploadAutoActive.Tag = "chkUploadAutoActive\Check if uploading is part of polling for this channel (store)"
        Me.chkUploadAutoActive.Text = "Automatic UPDATING is Active"
        Me.chkUploadAutoActive.UseVisualStyleBackColor = True
        Me.cmdStop.BackColor = System.Drawing.Color.Red
        Me.cmdStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStop.Location = New System.Drawing.Point(923, 236)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.Size = New System.Drawing.Size(85, 40)
        Me.cmdStop.TabIndex = 18
        Me.cmdStop.Text = "STOP"
        Me.cmdStop.UseVisualStyleBackColor = False
        Me.cmdUploadCont.Location = New System.Drawing.Point(923, 280)
        Me.cmdUploadCont.Name = "cmdUploadCont"
        Me.cmdUploadCont.Size = New System.Drawing.Size(85, 40)
        Me.cmdUploadCont.TabIndex = 17
        Me.cmdUploadCont.Text = "Mass Upload Continue"
        Me.cmdUploadCont.UseVisualStyleBackColor = True
        Me.cmdSave.Location = New System.Drawing.Point(923, 196)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(85, 39)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save Settings"
        Me.cmdSave.UseVisualStyleBackColor = True
        Me.cmdReturn.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.cmdReturn.Location = New System.Drawing.Point(923, 141)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.Size = New System.Drawing.Size(85, 49)
        Me.cmdReturn.TabIndex = 11
        Me.cmdReturn.Text = "Return (Don't Save Settings)"
        Me.cmdReturn.UseVisualStyleBackColor = True
        Me.cmdClose.Location = New System.Drawing.Point(923, 99)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 40)
        Me.cmdClose.TabIndex = 10
        Me.cmdClose.Text = "Close (Save Settings)"
        Me.cmdClose.UseVisualStyleBackColor = True
        Me.cmdUpload.BackColor = System.Drawing.Color.Chartreuse
        Me.cmdUpload.Location = New System.Drawing.Point(923, 53)
        Me.cmdUpload.Name = "cmdUpload"
        Me.cmdUpload.Size = New System.Drawing.Size(85, 40)
        Me.cmdUpload.TabIndex = 9
        Me.cmdUpload.Text = "Upload All  Checked"
        Me.cmdUpload.UseVisualStyleBackColor = False
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(5, 655)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(370, 13)
        Me.lblCopyright.TabIndex = 1
        Me.lblCopyright.Text = "Copyright 2008 Example Software Corp,  Springfield, USA. All Rights Reserved"
        Me.lblMsg.AutoSize = True
        Me.lblMsg.Location = New System.Drawing.Point(10, 622)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.Size = New System.Drawing.Size(39, 13)
        Me.lblMsg.TabIndex = 2
        Me.lblMsg.Text = "Label3"
        Me.WBup.Location = New System.Drawing.Point(802, 625)
        Me.WBup.Name = "WBup"
        Me.WBup.Size = New System.Drawing.Size(128, 20)
        Me.WBup.TabIndex = 64
        Me.WBup.Visible = False
        Me.lblPath.AutoSize = True
        Me.lblPath.Location = New System.Drawing.Point(12, 603)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(39, 13)
        Me.lblPath.TabIndex = 65
        Me.lblPath.Text = "Label3"
        Me.lblPath.Visible = False
        Me.filIIF.BackColor = System.Drawing.SystemColors.Window
        Me.filIIF.Cursor = System.Windows.Forms.Cursors.Default
        Me.filIIF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.filIIF.ForeColor = System.Drawing.SystemColors.WindowText
        Me.filIIF.FormattingEnabled = True
        Me.filIIF.Location = New System.Drawing.Point(189, 603)
        Me.filIIF.Name = "filIIF"
        Me.filIIF.Pattern = "*.txt"
        Me.filIIF.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.filIIF.Size = New System.Drawing.Size(363, 32)
        Me.filIIF.TabIndex = 203
        Me.filIIF.Tag = "filXLS"
        Me.filIIF.Visible = False
        Me.txtURL.Location = New System.Drawing.Point(20, 5)
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(456, 20)
        Me.txtURL.TabIndex = 204
        Me.txtURL.Tag = "\ (For Testing Only)"
        Me.lblURL.AutoSize = True
        Me.lblURL.Location = New System.Drawing.Point(57, 9)
        Me.lblURL.Name = "lblURL"
        Me.lblURL.Size = New System.Drawing.Size(39, 13)
        Me.lblURL.TabIndex = 205
        Me.lblURL.Tag = "\ (For Testing Only)"
        Me.lblURL.Text = "lblURL"
        Me.lblURL.Visible = False
        Me.cmdTest.Location = New System.Drawing.Point(907, 8)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.Size = New System.Drawing.Size(85, 40)
        Me.cmdTest.TabIndex = 18
        Me.cmdTest.Tag = ""
        Me.cmdTest.Text = "Test"
        Me.ToolTip1.SetToolTip(Me.cmdTest, "(For Testing Only)")
        Me.cmdTest.UseVisualStyleBackColor = True
        Me.chkUploadAddCustomersActive.AutoSize = True
        Me.chkUploadAddCustomersActive.Checked = True
        Me.chkUploadAddCustomersActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUploadAddCustomersActive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.chkUploadAddCustomersActive.Location = New System.Drawing.Point(256, 31)
        Me.chkUploadAddCustomersActive.Name = "chkUploadAddCustomersActive"
        Me.chkUploadAddCustomersActive.Size = New System.Drawing.Size(252, 17)
        Me.chkUploadAddCustomersActive.TabIndex = 206
        Me.chkUploadAddCustomersActive.Tag = "chkUploadAddCustomersActive\Allows ADDING of Customers to store (if supported). Th" &
    "is is SYSTEM WIDE - ALL STORES  (Gold Edition or Better)"
        Me.chkUploadAddCustomersActive.Text = "ADDING Customers to store is ACTIVE (System)"
        Me.chkUploadAddCustomersActive.UseVisualStyleBackColor = True
        Me.chkUploadAddItemsActive.AutoSize = True
        Me.chkUploadAddItemsActive.Checked = True
        Me.chkUploadAddItemsActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUploadAddItemsActive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.chkUploadAddItemsActive.Location = New System.Drawing.Point(514, 31)
        Me.chkUploadAddItemsActive.Name = "chkUploadAddItemsActive"
        Me.chkUploadAddItemsActive.Size = New System.Drawing.Size(233, 17)
        Me.chkUploadAddItemsActive.TabIndex = 207
        Me.chkUploadAddItemsActive.Tag = "chkUploadAddItemsActive\Allows ADDING of Items to store if supported. This is SYST" &
    "EM WIDE - ALL STORES  (Gold Edition or Better)"
        Me.chkUploadAddItemsActive.Text = "ADDING Items to stores is ACTIVE (System)"
        Me.chkUploadAddItemsActive.UseVisualStyleBackColor = True
        Me.chkUploadAddTransActive.AutoSize = True
        Me.chkUploadAddTransActive.Checked = True
        Me.chkUploadAddTransActive.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUploadAddTransActive.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.chkUploadAddTransActive.Location = New System.Drawing.Point(256, 54)
        Me.chkUploadAddTransActive.Name = "chkUploadAddTransActive"
        Me.chkUploadAddTransActive.Size = New System.Drawing.Size(264, 17)
        Me.chkUploadAddTransActive.TabIndex = 208
        Me.chkUploadAddTransActive.Tag = "chkUploadAddTransActive\Allows ADDING of TRANSACTIONS to store, if supported. This" &
    " is SYSTEM WIDE - ALL STORES  (Gold Edition or Better)"
        Me.chkUploadAddTransActive.Text = "ADDING Transactions to store is ACTIVE (System)"
        Me.chkUploadAddTransActive.UseVisualStyleBackColor = True
        Me.cmdShowCartDefaults.Location = New System.Drawing.Point(923, 400)
        Me.cmdShowCartDefaults.Name = "cmdShowCartDefaults"
        Me.cmdShowCartDefaults.Size = New System.Drawing.Size(85, 39)
        Me.cmdShowCartDefaults.TabIndex = 209
        Me.cmdShowCartDefaults.Text = "Interface Defaults"
        Me.cmdShowCartDefaults.UseVisualStyleBackColor = True
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(17, 50)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(215, 26)
        Me.Label23.TabIndex = 210
        Me.Label23.Text = "Uploads would occur if Polling " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "is" &
    " activated from the main File menu."
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1020, 680)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmdShowCartDefaults)
        Me.Controls.Add(Me.WBup)
        Me.Controls.Add(Me.chkUploadAddTransActive)
        Me.Controls.Add(Me.chkUploadAddItemsActive)
        Me.Controls.Add(Me.chkUploadAddCustomersActive)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.chkUploadAutoActive)
        Me.Controls.Add(Me.lblURL)
        Me.Controls.Add(Me.txtURL)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.filIIF)
        Me.Controls.Add(Me.cmdUploadCont)
        Me.Controls.Add(Me.lblPath)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.TabsWebUP)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdUpload)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdClose)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWebUpload"
        Me.Text = "Web Upload"
        Me.TabsWebUP.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpItemsAll.ResumeLayout(False)
        Me.grpItemsAll.PerformLayout()
        Me.grpScanTypes.ResumeLayout(False)
        Me.grpScanTypes.PerformLayout()
        Me.grpQty.ResumeLayout(False)
        Me.grpQty.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage12.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me._fraUploadItems_4.ResumeLayout(False)
        Me._fraUploadItems_4.PerformLayout()
        Me._fraUploadItems_3.ResumeLayout(False)
        Me._fraUploadItems_3.PerformLayout()
        Me._fraUploadItems_2.ResumeLayout(False)
        Me._fraUploadItems_2.PerformLayout()
        Me._fraUploadItems_1.ResumeLayout(False)
        Me._fraUploadItems_1.PerformLayout()
        Me._fraUploadItems_0.ResumeLayout(False)
        Me._fraUploadItems_0.PerformLayout()
        Me.TabPage13.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox19.ResumeLayout(False)
        Me.GroupBox19.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.tabItemSettings.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage11.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
