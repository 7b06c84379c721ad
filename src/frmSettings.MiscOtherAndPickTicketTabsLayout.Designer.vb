Partial Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart10()
		Me._fraBase_2.Controls.Add(chkAssemblyExpand1)
		Me._fraBase_2.Controls.Add(labThisWorkStationsIPNoPrev)
		Me._fraBase_2.Controls.Add(chkPutDateTimeInLog)
		Me._fraBase_2.Controls.Add(lblThisWorkStationsIPNo)
		Me._fraBase_2.Controls.Add(chkClipboardDisabled)
		Me._fraBase_2.Controls.Add(labThisWorkStationsIPNo)
		Me._fraBase_2.Controls.Add(_Frame9_0)
		Me._fraBase_2.Controls.Add(chkLastIpChangeNotifyDont)
		Me._fraBase_2.Controls.Add(fraWebControl)
		Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(_fraBase_2, CType(2, Short))
		Me._fraBase_2.Location = New System.Drawing.Point(0, 3)
		Me._fraBase_2.Name = "_fraBase_2"
		Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_2.Size = New System.Drawing.Size(822, 505)
		Me._fraBase_2.TabIndex = 3
		Me._fraBase_2.TabStop = False
		Me.grpErrorDate.Controls.Add(cboErrorDateBack)
		Me.grpErrorDate.Controls.Add(dtpErrorIfPrior)
		Me.grpErrorDate.Location = New System.Drawing.Point(460, 457)
		Me.grpErrorDate.Name = "grpErrorDate"
		Me.grpErrorDate.Size = New System.Drawing.Size(352, 46)
		Me.grpErrorDate.TabIndex = 430
		Me.grpErrorDate.TabStop = False
		Me.grpErrorDate.Text = "Error if order date < this date - Gold Edition or Better  (For Testing Only)"
		Me.cboErrorDateBack.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cboErrorDateBack.FormattingEnabled = True
		Me.cboErrorDateBack.Items.AddRange(New Object(){"--None--", "1 Year", "6 Months", "1 Month", "15 Days", "7 Days"})
		Me.cboErrorDateBack.Location = New System.Drawing.Point(153, 17)
		Me.cboErrorDateBack.Name = "cboErrorDateBack"
		Me.cboErrorDateBack.Size = New System.Drawing.Size(107, 22)
		Me.cboErrorDateBack.TabIndex = 430
		Me.cboErrorDateBack.Tag = "cboErrorDateBack"
		Me.dtpErrorIfPrior.Location = New System.Drawing.Point(19, 15)
		Me.dtpErrorIfPrior.Name = "dtpErrorIfPrior"
		Me.dtpErrorIfPrior.Size = New System.Drawing.Size(128, 20)
		Me.dtpErrorIfPrior.TabIndex = 429
		Me.dtpErrorIfPrior.Tag = "dtpErrorIfPrior"
		Me.fraInputFileDisposition.BackColor = System.Drawing.SystemColors.Control
		Me.fraInputFileDisposition.Controls.Add(optDispRenameFileWithPrefix)
		Me.fraInputFileDisposition.Controls.Add(txtDispRenameFileWithPrefix)
		Me.fraInputFileDisposition.Controls.Add(optDispRenameFileWithPrefixDT)
		Me.fraInputFileDisposition.Controls.Add(optDispRenameFileDont)
		Me.fraInputFileDisposition.Controls.Add(optDispRenameFile)
		Me.fraInputFileDisposition.Controls.Add(optDispDeleteFile)
		Me.fraInputFileDisposition.Controls.Add(optDispMoveFile)
		Me.fraInputFileDisposition.Controls.Add(txtDispMoveToFolder)
		Me.fraInputFileDisposition.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraInputFileDisposition.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraInputFileDisposition.Location = New System.Drawing.Point(347, 25)
		Me.fraInputFileDisposition.Name = "fraInputFileDisposition"
		Me.fraInputFileDisposition.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraInputFileDisposition.Size = New System.Drawing.Size(465, 120)
		Me.fraInputFileDisposition.TabIndex = 186
		Me.fraInputFileDisposition.TabStop = False
		Me.fraInputFileDisposition.Text = "Import File Disposition"
		Me.fraInputFileDisposition.Visible = False
		Me.optDispRenameFileWithPrefix.BackColor = System.Drawing.SystemColors.Control
		Me.optDispRenameFileWithPrefix.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDispRenameFileWithPrefix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDispRenameFileWithPrefix.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDispRenameFileWithPrefix.Location = New System.Drawing.Point(200, 16)
		Me.optDispRenameFileWithPrefix.Name = "optDispRenameFileWithPrefix"
		Me.optDispRenameFileWithPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDispRenameFileWithPrefix.Size = New System.Drawing.Size(152, 19)
		Me.optDispRenameFileWithPrefix.TabIndex = 194
		Me.optDispRenameFileWithPrefix.TabStop = True
		Me.optDispRenameFileWithPrefix.Tag = "optDispRenameFileWithPrefix"
		Me.optDispRenameFileWithPrefix.Text = "Rename File With Prefix"
		Me.optDispRenameFileWithPrefix.UseVisualStyleBackColor = False
		Me.txtDispRenameFileWithPrefix.AcceptsReturn = True
		Me.txtDispRenameFileWithPrefix.BackColor = System.Drawing.SystemColors.Window
		Me.txtDispRenameFileWithPrefix.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDispRenameFileWithPrefix.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDispRenameFileWithPrefix.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDispRenameFileWithPrefix.Location = New System.Drawing.Point(380, 19)
		Me.txtDispRenameFileWithPrefix.MaxLength = 0
		Me.txtDispRenameFileWithPrefix.Name = "txtDispRenameFileWithPrefix"
		Me.txtDispRenameFileWithPrefix.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDispRenameFileWithPrefix.Size = New System.Drawing.Size(49, 20)
		Me.txtDispRenameFileWithPrefix.TabIndex = 193
		Me.txtDispRenameFileWithPrefix.Tag = "txtDispRenameFileWithPrefix"
		Me.txtDispRenameFileWithPrefix.Text = "~"
		Me.optDispRenameFileWithPrefixDT.BackColor = System.Drawing.SystemColors.Control
		Me.optDispRenameFileWithPrefixDT.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDispRenameFileWithPrefixDT.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDispRenameFileWithPrefixDT.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDispRenameFileWithPrefixDT.Location = New System.Drawing.Point(200, 36)
		Me.optDispRenameFileWithPrefixDT.Name = "optDispRenameFileWithPrefixDT"
		Me.optDispRenameFileWithPrefixDT.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDispRenameFileWithPrefixDT.Size = New System.Drawing.Size(152, 33)
		Me.optDispRenameFileWithPrefixDT.TabIndex = 192
		Me.optDispRenameFileWithPrefixDT.TabStop = True
		Me.optDispRenameFileWithPrefixDT.Tag = "optDispRenameFileWithPrefixDT"
		Me.optDispRenameFileWithPrefixDT.Text = "Rename File With Prefix and date_time"
		Me.optDispRenameFileWithPrefixDT.UseVisualStyleBackColor = False
		Me.optDispDeleteFile.BackColor = System.Drawing.SystemColors.Control
		Me.optDispDeleteFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDispDeleteFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDispDeleteFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDispDeleteFile.Location = New System.Drawing.Point(6, 54)
		Me.optDispDeleteFile.Name = "optDispDeleteFile"
		Me.optDispDeleteFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDispDeleteFile.Size = New System.Drawing.Size(97, 22)
		Me.optDispDeleteFile.TabIndex = 189
		Me.optDispDeleteFile.TabStop = True
		Me.optDispDeleteFile.Tag = "optDispDeleteFile"
		Me.optDispDeleteFile.Text = "Delete File"
		Me.optDispDeleteFile.UseVisualStyleBackColor = False
		Me.optDispMoveFile.BackColor = System.Drawing.SystemColors.Control
		Me.optDispMoveFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.optDispMoveFile.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optDispMoveFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optDispMoveFile.Location = New System.Drawing.Point(6, 76)
		Me.optDispMoveFile.Name = "optDispMoveFile"
		Me.optDispMoveFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optDispMoveFile.Size = New System.Drawing.Size(97, 19)
		Me.optDispMoveFile.TabIndex = 188
		Me.optDispMoveFile.TabStop = True
		Me.optDispMoveFile.Tag = "optDispMoveFile"
		Me.optDispMoveFile.Text = "Move File to"
		Me.optDispMoveFile.UseVisualStyleBackColor = False
		Me.txtDispMoveToFolder.AcceptsReturn = True
		Me.txtDispMoveToFolder.BackColor = System.Drawing.SystemColors.Window
		Me.txtDispMoveToFolder.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDispMoveToFolder.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDispMoveToFolder.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDispMoveToFolder.Location = New System.Drawing.Point(109, 75)
		Me.txtDispMoveToFolder.MaxLength = 0
		Me.txtDispMoveToFolder.Name = "txtDispMoveToFolder"
		Me.txtDispMoveToFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDispMoveToFolder.Size = New System.Drawing.Size(273, 20)
		Me.txtDispMoveToFolder.TabIndex = 187
		Me.txtDispMoveToFolder.Tag = "txtDispMoveToFolder"
		Me.lblThisWorkStationsIPNoPrev.AutoSize = True
		Me.lblThisWorkStationsIPNoPrev.BackColor = System.Drawing.SystemColors.Control
		Me.lblThisWorkStationsIPNoPrev.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblThisWorkStationsIPNoPrev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblThisWorkStationsIPNoPrev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblThisWorkStationsIPNoPrev.Location = New System.Drawing.Point(76, 480)
		Me.lblThisWorkStationsIPNoPrev.Name = "lblThisWorkStationsIPNoPrev"
		Me.lblThisWorkStationsIPNoPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblThisWorkStationsIPNoPrev.Size = New System.Drawing.Size(53, 14)
		Me.lblThisWorkStationsIPNoPrev.TabIndex = 426
		Me.lblThisWorkStationsIPNoPrev.Tag = ""
		Me.lblThisWorkStationsIPNoPrev.Text = "Your IP#="
		Me.labThisWorkStationsIPNoPrev.AutoSize = True
		Me.labThisWorkStationsIPNoPrev.BackColor = System.Drawing.SystemColors.Control
		Me.labThisWorkStationsIPNoPrev.Cursor = System.Windows.Forms.Cursors.Default
		Me.labThisWorkStationsIPNoPrev.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labThisWorkStationsIPNoPrev.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labThisWorkStationsIPNoPrev.Location = New System.Drawing.Point(25, 480)
		Me.labThisWorkStationsIPNoPrev.Name = "labThisWorkStationsIPNoPrev"
		Me.labThisWorkStationsIPNoPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labThisWorkStationsIPNoPrev.Size = New System.Drawing.Size(52, 14)
		Me.labThisWorkStationsIPNoPrev.TabIndex = 425
		Me.labThisWorkStationsIPNoPrev.Text = "Prev IP#="
		Me.chkPutDateTimeInLog.BackColor = System.Drawing.SystemColors.Control
		Me.chkPutDateTimeInLog.Checked = True
		Me.chkPutDateTimeInLog.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkPutDateTimeInLog.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPutDateTimeInLog.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPutDateTimeInLog.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPutDateTimeInLog.Location = New System.Drawing.Point(8, 367)
		Me.chkPutDateTimeInLog.Name = "chkPutDateTimeInLog"
		Me.chkPutDateTimeInLog.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPutDateTimeInLog.Size = New System.Drawing.Size(129, 22)
		Me.chkPutDateTimeInLog.TabIndex = 251
		Me.chkPutDateTimeInLog.Tag = "chkPutDateTimeInLog"
		Me.chkPutDateTimeInLog.Text = "Put Date Time in Log"
		Me.chkPutDateTimeInLog.UseVisualStyleBackColor = False
		Me.lblThisWorkStationsIPNo.AutoSize = True
		Me.lblThisWorkStationsIPNo.BackColor = System.Drawing.SystemColors.Control
		Me.lblThisWorkStationsIPNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblThisWorkStationsIPNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblThisWorkStationsIPNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblThisWorkStationsIPNo.Location = New System.Drawing.Point(76, 457)
		Me.lblThisWorkStationsIPNo.Name = "lblThisWorkStationsIPNo"
		Me.lblThisWorkStationsIPNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblThisWorkStationsIPNo.Size = New System.Drawing.Size(53, 14)
		Me.lblThisWorkStationsIPNo.TabIndex = 424
		Me.lblThisWorkStationsIPNo.Tag = ""
		Me.lblThisWorkStationsIPNo.Text = "Your IP#="
		Me.labThisWorkStationsIPNo.AutoSize = True
		Me.labThisWorkStationsIPNo.BackColor = System.Drawing.SystemColors.Control
		Me.labThisWorkStationsIPNo.Cursor = System.Windows.Forms.Cursors.Default
		Me.labThisWorkStationsIPNo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.labThisWorkStationsIPNo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.labThisWorkStationsIPNo.Location = New System.Drawing.Point(25, 457)
		Me.labThisWorkStationsIPNo.Name = "labThisWorkStationsIPNo"
		Me.labThisWorkStationsIPNo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.labThisWorkStationsIPNo.Size = New System.Drawing.Size(53, 14)
		Me.labThisWorkStationsIPNo.TabIndex = 423
		Me.labThisWorkStationsIPNo.Text = "Your IP#="
		Me._Frame9_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame9_0.Controls.Add(_chkODBCDataBlank_3)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankLeftMost_3)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankMatchCase_3)
		Me._Frame9_0.Controls.Add(_txtODBCDataBlankString_3)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlank_2)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankLeftMost_2)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankMatchCase_2)
		Me._Frame9_0.Controls.Add(_txtODBCDataBlankString_2)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlank_1)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankLeftMost_1)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankMatchCase_1)
		Me._Frame9_0.Controls.Add(_txtODBCDataBlankString_1)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlank_0)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankLeftMost_0)
		Me._Frame9_0.Controls.Add(_chkODBCDataBlankMatchCase_0)
		Me._Frame9_0.Controls.Add(_txtODBCDataBlankString_0)
		Me._Frame9_0.Controls.Add(_lbl_9)
		Me._Frame9_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame9_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.SetIndex(_Frame9_0, CType(0, Short))
		Me._Frame9_0.Location = New System.Drawing.Point(8, 152)
		Me._Frame9_0.Name = "_Frame9_0"
		Me._Frame9_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame9_0.Size = New System.Drawing.Size(313, 145)
		Me._Frame9_0.TabIndex = 143
		Me._Frame9_0.TabStop = False
		Me._Frame9_0.Text = "Mask ODBC data fields contacting these strings"
		Me._Frame9_0.Visible = False
		Me._txtODBCDataBlankString_3.AcceptsReturn = True
		Me._txtODBCDataBlankString_3.BackColor = System.Drawing.SystemColors.Window
		Me._txtODBCDataBlankString_3.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtODBCDataBlankString_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtODBCDataBlankString_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtODBCDataBlankString.SetIndex(_txtODBCDataBlankString_3, CType(3, Short))
		Me._txtODBCDataBlankString_3.Location = New System.Drawing.Point(16, 104)
		Me._txtODBCDataBlankString_3.MaxLength = 0
		Me._txtODBCDataBlankString_3.Name = "_txtODBCDataBlankString_3"
		Me._txtODBCDataBlankString_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtODBCDataBlankString_3.Size = New System.Drawing.Size(161, 20)
		Me._txtODBCDataBlankString_3.TabIndex = 160
		Me._txtODBCDataBlankString_3.Tag = "txtODBCDataBlankString"
		Me._txtODBCDataBlankString_2.AcceptsReturn = True
		Me._txtODBCDataBlankString_2.BackColor = System.Drawing.SystemColors.Window
		Me._txtODBCDataBlankString_2.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtODBCDataBlankString_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtODBCDataBlankString_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtODBCDataBlankString.SetIndex(_txtODBCDataBlankString_2, CType(2, Short))
		Me._txtODBCDataBlankString_2.Location = New System.Drawing.Point(16, 80)
		Me._txtODBCDataBlankString_2.MaxLength = 0
		Me._txtODBCDataBlankString_2.Name = "_txtODBCDataBlankString_2"
		Me._txtODBCDataBlankString_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtODBCDataBlankString_2.Size = New System.Drawing.Size(161, 20)
		Me._txtODBCDataBlankString_2.TabIndex = 156
		Me._txtODBCDataBlankString_2.Tag = "txtODBCDataBlankString"
		Me._txtODBCDataBlankString_1.AcceptsReturn = True
		Me._txtODBCDataBlankString_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtODBCDataBlankString_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtODBCDataBlankString_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtODBCDataBlankString_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtODBCDataBlankString.SetIndex(_txtODBCDataBlankString_1, CType(1, Short))
		Me._txtODBCDataBlankString_1.Location = New System.Drawing.Point(16, 56)
		Me._txtODBCDataBlankString_1.MaxLength = 0
		Me._txtODBCDataBlankString_1.Name = "_txtODBCDataBlankString_1"
		Me._txtODBCDataBlankString_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtODBCDataBlankString_1.Size = New System.Drawing.Size(161, 20)
		Me._txtODBCDataBlankString_1.TabIndex = 152
		Me._txtODBCDataBlankString_1.Tag = "txtODBCDataBlankString"
		Me._txtODBCDataBlankString_0.AcceptsReturn = True
		Me._txtODBCDataBlankString_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtODBCDataBlankString_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtODBCDataBlankString_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtODBCDataBlankString_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtODBCDataBlankString.SetIndex(_txtODBCDataBlankString_0, CType(0, Short))
		Me._txtODBCDataBlankString_0.Location = New System.Drawing.Point(16, 32)
		Me._txtODBCDataBlankString_0.MaxLength = 0
		Me._txtODBCDataBlankString_0.Name = "_txtODBCDataBlankString_0"
		Me._txtODBCDataBlankString_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtODBCDataBlankString_0.Size = New System.Drawing.Size(161, 20)
		Me._txtODBCDataBlankString_0.TabIndex = 147
		Me._txtODBCDataBlankString_0.Tag = "txtODBCDataBlankString"
		Me._txtODBCDataBlankString_0.Text = "<Table"
		Me.chkLastIpChangeNotifyDont.AutoSize = True
		Me.chkLastIpChangeNotifyDont.BackColor = System.Drawing.SystemColors.Control
		Me.chkLastIpChangeNotifyDont.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkLastIpChangeNotifyDont.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkLastIpChangeNotifyDont.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkLastIpChangeNotifyDont.Location = New System.Drawing.Point(8, 437)
		Me.chkLastIpChangeNotifyDont.Name = "chkLastIpChangeNotifyDont"
		Me.chkLastIpChangeNotifyDont.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkLastIpChangeNotifyDont.Size = New System.Drawing.Size(155, 18)
		Me.chkLastIpChangeNotifyDont.TabIndex = 422
		Me.chkLastIpChangeNotifyDont.Tag = "chkLastIpChangeNotifyDont"
		Me.chkLastIpChangeNotifyDont.Text = "DON't Notify if IP# changes"
		Me.chkLastIpChangeNotifyDont.UseVisualStyleBackColor = False
		Me.fraWebControl.BackColor = System.Drawing.SystemColors.Control
		Me.fraWebControl.Controls.Add(txtTimeOutUpdate)
		Me.fraWebControl.Controls.Add(txtTimeOutUP)
		Me.fraWebControl.Controls.Add(txtTimeOut)
		Me.fraWebControl.Controls.Add(txtRetriesUP)
		Me.fraWebControl.Controls.Add(txtRetries)
		Me.fraWebControl.Controls.Add(txtWebDelayUp)
		Me.fraWebControl.Controls.Add(txtWebDelay)
		Me.fraWebControl.Controls.Add(_lbl_7)
		Me.fraWebControl.Controls.Add(_lbl_17)
		Me.fraWebControl.Controls.Add(_lbl_18)
		Me.fraWebControl.Controls.Add(_lbl_25)
		Me.fraWebControl.Controls.Add(_lbl_20)
		Me.fraWebControl.Controls.Add(_lbl_19)
		Me.fraWebControl.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraWebControl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraWebControl.Location = New System.Drawing.Point(8, 24)
		Me.fraWebControl.Name = "fraWebControl"
		Me.fraWebControl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraWebControl.Size = New System.Drawing.Size(321, 121)
		Me.fraWebControl.TabIndex = 92
		Me.fraWebControl.TabStop = False
		Me.fraWebControl.Text = "Web Control"
		Me.txtTimeOutUpdate.Location = New System.Drawing.Point(169, 85)
		Me.txtTimeOutUpdate.Name = "txtTimeOutUpdate"
		Me.txtTimeOutUpdate.Size = New System.Drawing.Size(32, 20)
		Me.txtTimeOutUpdate.TabIndex = 119
		Me.txtTimeOutUpdate.Tag = "txtTimeOutUpdate"
		Me.txtTimeOutUpdate.Text = "120"
		Me.txtTimeOutUP.Location = New System.Drawing.Point(169, 62)
		Me.txtTimeOutUP.Name = "txtTimeOutUP"
		Me.txtTimeOutUP.Size = New System.Drawing.Size(32, 20)
		Me.txtTimeOutUP.TabIndex = 118
		Me.txtTimeOutUP.Tag = "txtTimeOutUP"
		Me.txtTimeOutUP.Text = "120"
		Me.txtTimeOut.Location = New System.Drawing.Point(169, 37)
		Me.txtTimeOut.Name = "txtTimeOut"
		Me.txtTimeOut.Size = New System.Drawing.Size(32, 20)
		Me.txtTimeOut.TabIndex = 117
		Me.txtTimeOut.Tag = "txtTimeOut"
		Me.txtTimeOut.Text = "120"
		Me.txtRetriesUP.Location = New System.Drawing.Point(105, 60)
		Me.txtRetriesUP.Name = "txtRetriesUP"
		Me.txtRetriesUP.Size = New System.Drawing.Size(32, 20)
		Me.txtRetriesUP.TabIndex = 116
		Me.txtRetriesUP.Tag = "txtRetriesUP"
		Me.txtRetriesUP.Text = "5"
		Me.txtRetriesUP.Visible = False
		Me.txtRetries.Location = New System.Drawing.Point(105, 36)
		Me.txtRetries.Name = "txtRetries"
		Me.txtRetries.Size = New System.Drawing.Size(32, 20)
		Me.txtRetries.TabIndex = 115
		Me.txtRetries.Tag = "txtRetries"
		Me.txtRetries.Text = "5"
		Me.txtRetries.Visible = False
		Me.txtWebDelayUp.AcceptsTab = True
		Me.txtWebDelayUp.Location = New System.Drawing.Point(34, 60)
		Me.txtWebDelayUp.Name = "txtWebDelayUp"
		Me.txtWebDelayUp.Size = New System.Drawing.Size(32, 20)
		Me.txtWebDelayUp.TabIndex = 114
		Me.txtWebDelayUp.Tag = "txtWebDelayUp"
		Me.txtWebDelayUp.Text = "5"
		Me.txtWebDelay.Location = New System.Drawing.Point(34, 34)
		Me.txtWebDelay.Name = "txtWebDelay"
		Me.txtWebDelay.Size = New System.Drawing.Size(32, 20)
		Me.txtWebDelay.TabIndex = 113
		Me.txtWebDelay.Tag = "txtWebDelay"
		Me.txtWebDelay.Text = "5"
		Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_7, CType(7, Short))
		Me._lbl_7.Location = New System.Drawing.Point(200, 88)
		Me._lbl_7.Name = "_lbl_7"
		Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_7.Size = New System.Drawing.Size(57, 17)
		Me._lbl_7.TabIndex = 112
		Me._lbl_7.Text = "Updating"
		Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_17, CType(17, Short))
		Me._lbl_17.Location = New System.Drawing.Point(168, 16)
		Me._lbl_17.Name = "_lbl_17"
		Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_17.Size = New System.Drawing.Size(98, 17)
		Me._lbl_17.TabIndex = 110
		Me._lbl_17.Text = "TimeOut (secs)"
		Me._lbl_18.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_18.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_18.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_18.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_18, CType(18, Short))
		Me._lbl_18.Location = New System.Drawing.Point(96, 16)
		Me._lbl_18.Name = "_lbl_18"
		Me._lbl_18.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_18.Size = New System.Drawing.Size(41, 17)
		Me._lbl_18.TabIndex = 109
		Me._lbl_18.Text = "Retries"
		Me._lbl_18.Visible = False
		Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_25, CType(25, Short))
		Me._lbl_25.Location = New System.Drawing.Point(8, 16)
		Me._lbl_25.Name = "_lbl_25"
		Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_25.Size = New System.Drawing.Size(82, 17)
		Me._lbl_25.TabIndex = 106
		Me._lbl_25.Text = "Delay (secs)"
		Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_20, CType(20, Short))
		Me._lbl_20.Location = New System.Drawing.Point(200, 41)
		Me._lbl_20.Name = "_lbl_20"
		Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_20.Size = New System.Drawing.Size(73, 25)
		Me._lbl_20.TabIndex = 104
		Me._lbl_20.Text = "Downloading"
		Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_19, CType(19, Short))
		Me._lbl_19.Location = New System.Drawing.Point(200, 65)
		Me._lbl_19.Name = "_lbl_19"
		Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_19.Size = New System.Drawing.Size(57, 17)
		Me._lbl_19.TabIndex = 103
		Me._lbl_19.Text = "Uploading"
		Me._SSTab1_TabPage3.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage3.Controls.Add(_fraBase_3)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(933, 578)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "Wording"
		Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_3.Controls.Add(Label24)
		Me._fraBase_3.Controls.Add(cboMapLiteralFraming)
		Me._fraBase_3.Controls.Add(Frame8)
		Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(_fraBase_3, CType(3, Short))
		Me._fraBase_3.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_3.Name = "_fraBase_3"
		Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_3.Size = New System.Drawing.Size(918, 572)
		Me._fraBase_3.TabIndex = 116
		Me._fraBase_3.TabStop = False
		Me.Frame8.BackColor = System.Drawing.SystemColors.Control
		Me.Frame8.Controls.Add(_txtWords_0)
		Me.Frame8.Controls.Add(_Label1_0)
		Me.Frame8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame8.Location = New System.Drawing.Point(392, 40)
		Me.Frame8.Name = "Frame8"
		Me.Frame8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame8.Size = New System.Drawing.Size(361, 265)
		Me.Frame8.TabIndex = 117
		Me.Frame8.TabStop = False
		Me.Frame8.Text = "Wording"
		Me.Frame8.Visible = False
		Me._txtWords_0.AcceptsReturn = True
		Me._txtWords_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtWords_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtWords_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtWords_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtWords.SetIndex(_txtWords_0, CType(0, Short))
		Me._txtWords_0.Location = New System.Drawing.Point(16, 56)
		Me._txtWords_0.MaxLength = 0
		Me._txtWords_0.Name = "_txtWords_0"
		Me._txtWords_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtWords_0.Size = New System.Drawing.Size(177, 20)
		Me._txtWords_0.TabIndex = 118
		Me._txtWords_0.Tag = "txtWords"
		Me._txtWords_0.Text = "Customizations:"
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(_Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(16, 40)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(177, 17)
		Me._Label1_0.TabIndex = 119
		Me._Label1_0.Text = "Configurations"
		Me._SSTab1_TabPage4.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage4.Controls.Add(_fraBase_4)
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(933, 578)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "Other"
		Me._fraBase_4.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_4.Controls.Add(GroupBox1)
		Me._fraBase_4.Controls.Add(Frame18)
		Me._fraBase_4.Controls.Add(Frame16)
		Me._fraBase_4.Controls.Add(Frame15)
		Me._fraBase_4.Controls.Add(chkNameReverseBypass)
		Me._fraBase_4.Controls.Add(chkDontUseExcelForYahoo)
		Me._fraBase_4.Controls.Add(chkDontUseExcelForCSV)
		Me._fraBase_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(_fraBase_4, CType(4, Short))
		Me._fraBase_4.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_4.Name = "_fraBase_4"
		Me._fraBase_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_4.Size = New System.Drawing.Size(819, 505)
		Me._fraBase_4.TabIndex = 135
		Me._fraBase_4.TabStop = False
		Me.Frame16.BackColor = System.Drawing.SystemColors.Control
		Me.Frame16.Controls.Add(Label20)
		Me.Frame16.Controls.Add(txtPaymentOnAccntListID)
		Me.Frame16.Controls.Add(txtPaymentOnAccntNumber)
		Me.Frame16.Controls.Add(Label17)
		Me.Frame16.Controls.Add(txtItemWriteOff)
		Me.Frame16.Controls.Add(Label16)
		Me.Frame16.Controls.Add(txtItemPaymentOnAccount)
		Me.Frame16.Controls.Add(txtPaymentMethodDontIf)
		Me.Frame16.Controls.Add(chkPaymentMethodDontIf)
		Me.Frame16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame16.Location = New System.Drawing.Point(22, 214)
		Me.Frame16.Name = "Frame16"
		Me.Frame16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame16.Size = New System.Drawing.Size(329, 185)
		Me.Frame16.TabIndex = 175
		Me.Frame16.TabStop = False
		Me.Frame16.Text = "Payment Handling"
		Me.Label20.AutoSize = True
		Me.Label20.Location = New System.Drawing.Point(13, 121)
		Me.Label20.Name = "Label20"
		Me.Label20.Size = New System.Drawing.Size(137, 14)
		Me.Label20.TabIndex = 198
		Me.Label20.Text = "Payment On Account ListID"
		Me.txtPaymentOnAccntListID.Location = New System.Drawing.Point(172, 121)
		Me.txtPaymentOnAccntListID.Name = "txtPaymentOnAccntListID"
		Me.txtPaymentOnAccntListID.Size = New System.Drawing.Size(115, 20)
		Me.txtPaymentOnAccntListID.TabIndex = 199
		Me.txtPaymentOnAccntListID.Tag = "txtPaymentOnAccntListID"
		Me.txtPaymentOnAccntListID.Text = "1000000005"
		Me.txtPaymentOnAccntNumber.Location = New System.Drawing.Point(166, 95)
		Me.txtPaymentOnAccntNumber.Name = "txtPaymentOnAccntNumber"
		Me.txtPaymentOnAccntNumber.Size = New System.Drawing.Size(79, 20)
		Me.txtPaymentOnAccntNumber.TabIndex = 203
		Me.txtPaymentOnAccntNumber.Tag = "txtPaymentOnAccntNumber"
		Me.txtPaymentOnAccntNumber.Text = "0"
		Me.Label17.AutoSize = True
		Me.Label17.Location = New System.Drawing.Point(13, 142)
		Me.Label17.Name = "Label17"
		Me.Label17.Size = New System.Drawing.Size(119, 14)
		Me.Label17.TabIndex = 181
		Me.Label17.Text = "Write Off Item / Number"
		Me.Label16.AutoSize = True
		Me.Label16.Location = New System.Drawing.Point(13, 78)
		Me.Label16.Name = "Label16"
		Me.Label16.Size = New System.Drawing.Size(176, 14)
		Me.Label16.TabIndex = 179
		Me.Label16.Text = "Payment On Account Item / Number"
		Me.chkPaymentMethodDontIf.BackColor = System.Drawing.SystemColors.Control
		Me.chkPaymentMethodDontIf.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPaymentMethodDontIf.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPaymentMethodDontIf.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPaymentMethodDontIf.Location = New System.Drawing.Point(16, 24)
		Me.chkPaymentMethodDontIf.Name = "chkPaymentMethodDontIf"
		Me.chkPaymentMethodDontIf.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPaymentMethodDontIf.Size = New System.Drawing.Size(289, 17)
		Me.chkPaymentMethodDontIf.TabIndex = 176
		Me.chkPaymentMethodDontIf.Tag = "chkPaymentMethodDontIf"
		Me.chkPaymentMethodDontIf.Text = "Do NOT do a payment if Payment Method Contains"
		Me.chkPaymentMethodDontIf.UseVisualStyleBackColor = False
		Me.Frame15.BackColor = System.Drawing.SystemColors.Control
		Me.Frame15.Controls.Add(optViewLogWithin)
		Me.Frame15.Controls.Add(optViewLogDefault)
		Me.Frame15.Controls.Add(optViewLogExcel)
		Me.Frame15.Controls.Add(optViewLogNotePad)
		Me.Frame15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame15.Location = New System.Drawing.Point(16, 79)
		Me.Frame15.Name = "Frame15"
		Me.Frame15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame15.Size = New System.Drawing.Size(113, 122)
		Me.Frame15.TabIndex = 170
		Me.Frame15.TabStop = False
		Me.Frame15.Text = "Log Viewing"
		Me.optViewLogNotePad.BackColor = System.Drawing.SystemColors.Control
		Me.optViewLogNotePad.Checked = True
		Me.optViewLogNotePad.Cursor = System.Windows.Forms.Cursors.Default
		Me.optViewLogNotePad.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.optViewLogNotePad.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optViewLogNotePad.Location = New System.Drawing.Point(6, 18)
		Me.optViewLogNotePad.Name = "optViewLogNotePad"
		Me.optViewLogNotePad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.optViewLogNotePad.Size = New System.Drawing.Size(81, 25)
		Me.optViewLogNotePad.TabIndex = 171
		Me.optViewLogNotePad.TabStop = True
		Me.optViewLogNotePad.Tag = "optViewLogNotePad"
		Me.optViewLogNotePad.Text = "NotePad"
		Me.optViewLogNotePad.UseVisualStyleBackColor = False
		Me.chkNameReverseBypass.BackColor = System.Drawing.SystemColors.Control
		Me.chkNameReverseBypass.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkNameReverseBypass.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkNameReverseBypass.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkNameReverseBypass.Location = New System.Drawing.Point(8, 16)
		Me.chkNameReverseBypass.Name = "chkNameReverseBypass"
		Me.chkNameReverseBypass.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkNameReverseBypass.Size = New System.Drawing.Size(154, 18)
		Me.chkNameReverseBypass.TabIndex = 146
		Me.chkNameReverseBypass.Tag = "chkNameReverseBypass"
		Me.chkNameReverseBypass.Text = "Name Reverse Bypass"
		Me.chkNameReverseBypass.UseVisualStyleBackColor = False
		Me.chkDontUseExcelForYahoo.BackColor = System.Drawing.SystemColors.Control
		Me.chkDontUseExcelForYahoo.Checked = True
		Me.chkDontUseExcelForYahoo.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDontUseExcelForYahoo.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDontUseExcelForYahoo.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDontUseExcelForYahoo.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDontUseExcelForYahoo.Location = New System.Drawing.Point(8, 40)
		Me.chkDontUseExcelForYahoo.Name = "chkDontUseExcelForYahoo"
		Me.chkDontUseExcelForYahoo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDontUseExcelForYahoo.Size = New System.Drawing.Size(153, 17)
		Me.chkDontUseExcelForYahoo.TabIndex = 145
		Me.chkDontUseExcelForYahoo.Tag = "chkDontUseExcelForYahoo"
		Me.chkDontUseExcelForYahoo.Text = "Don't Use Excel For Yahoo"
		Me.chkDontUseExcelForYahoo.UseVisualStyleBackColor = False
		Me.chkDontUseExcelForCSV.BackColor = System.Drawing.SystemColors.Control
		Me.chkDontUseExcelForCSV.Checked = True
		Me.chkDontUseExcelForCSV.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkDontUseExcelForCSV.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkDontUseExcelForCSV.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkDontUseExcelForCSV.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkDontUseExcelForCSV.Location = New System.Drawing.Point(8, 56)
		Me.chkDontUseExcelForCSV.Name = "chkDontUseExcelForCSV"
		Me.chkDontUseExcelForCSV.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkDontUseExcelForCSV.Size = New System.Drawing.Size(153, 17)
		Me.chkDontUseExcelForCSV.TabIndex = 144
		Me.chkDontUseExcelForCSV.Tag = "chkDontUseExcelForCSV"
		Me.chkDontUseExcelForCSV.Text = "Don't Use Excel For CSV"
		Me.chkDontUseExcelForCSV.UseVisualStyleBackColor = False
		Me._SSTab1_TabPage5.BackColor = System.Drawing.SystemColors.Control
		Me._SSTab1_TabPage5.Controls.Add(_fraBase_5)
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(933, 578)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Pick Tickets"
		Me._fraBase_5.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_5.Controls.Add(Frame22)
		Me._fraBase_5.Controls.Add(Frame23)
		Me._fraBase_5.Controls.Add(fraExceptions)
		Me._fraBase_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(_fraBase_5, CType(5, Short))
		Me._fraBase_5.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_5.Name = "_fraBase_5"
		Me._fraBase_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_5.Size = New System.Drawing.Size(819, 505)
		Me._fraBase_5.TabIndex = 195
		Me._fraBase_5.TabStop = False
		Me._fraBase_5.Visible = False
		Me.Frame23.BackColor = System.Drawing.SystemColors.Control
		Me.Frame23.Controls.Add(tagPickAddDateTOFn)
		Me.Frame23.Controls.Add(txtPickFolder)
		Me.Frame23.Controls.Add(Frame19)
		Me.Frame23.Controls.Add(Frame20)
		Me.Frame23.Controls.Add(txtPickFn)
		Me.Frame23.Controls.Add(Label2)
		Me.Frame23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame23.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame23.Location = New System.Drawing.Point(16, 144)
		Me.Frame23.Name = "Frame23"
		Me.Frame23.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame23.Size = New System.Drawing.Size(625, 273)
		Me.Frame23.TabIndex = 221
		Me.Frame23.TabStop = False
		Me.Frame23.Text = "Output File "
		Me.tagPickAddDateTOFn.BackColor = System.Drawing.SystemColors.Control
		Me.tagPickAddDateTOFn.Cursor = System.Windows.Forms.Cursors.Default
		Me.tagPickAddDateTOFn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.tagPickAddDateTOFn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.tagPickAddDateTOFn.Location = New System.Drawing.Point(16, 40)
		Me.tagPickAddDateTOFn.Name = "tagPickAddDateTOFn"
		Me.tagPickAddDateTOFn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.tagPickAddDateTOFn.Size = New System.Drawing.Size(201, 17)
		Me.tagPickAddDateTOFn.TabIndex = 238
		Me.tagPickAddDateTOFn.Tag = "tagPickAddDateTOFn"
		Me.tagPickAddDateTOFn.Text = "Add Date/Time To File Name below"
		Me.tagPickAddDateTOFn.UseVisualStyleBackColor = False
		Me.txtPickFolder.AcceptsReturn = True
		Me.txtPickFolder.BackColor = System.Drawing.SystemColors.Window
		Me.txtPickFolder.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPickFolder.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPickFolder.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPickFolder.Location = New System.Drawing.Point(16, 96)
		Me.txtPickFolder.MaxLength = 0
		Me.txtPickFolder.Name = "txtPickFolder"
		Me.txtPickFolder.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPickFolder.Size = New System.Drawing.Size(249, 20)
		Me.txtPickFolder.TabIndex = 242
		Me.txtPickFolder.Tag = "txtPickFolder"
		Me.Frame19.BackColor = System.Drawing.SystemColors.Control
		Me.Frame19.Controls.Add(_optPickFtype_2)
		Me.Frame19.Controls.Add(_optPickFtype_0)
		Me.Frame19.Controls.Add(_optPickFtype_1)
		Me.Frame19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame19.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame19.Location = New System.Drawing.Point(16, 128)
		Me.Frame19.Name = "Frame19"
		Me.Frame19.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame19.Size = New System.Drawing.Size(217, 73)
		Me.Frame19.TabIndex = 235
		Me.Frame19.TabStop = False
		Me.Frame19.Text = "Output Format"
		Me.Frame20.BackColor = System.Drawing.SystemColors.Control
		Me.Frame20.Controls.Add(fraPickSort)
		Me.Frame20.Controls.Add(txtPickQtyFormat)
		Me.Frame20.Controls.Add(_txtPickFldEndPos_3)
		Me.Frame20.Controls.Add(_txtPickFldEndPos_2)
		Me.Frame20.Controls.Add(_txtPickFldEndPos_1)
		Me.Frame20.Controls.Add(_txtPickFldEndPos_0)
		Me.Frame20.Controls.Add(_txtPickFldOrder_3)
		Me.Frame20.Controls.Add(_txtPickFldOrder_0)
		Me.Frame20.Controls.Add(_txtPickFldOrder_1)
		Me.Frame20.Controls.Add(_txtPickFldOrder_2)
		Me.Frame20.Controls.Add(_lblPickFldOrder_3)
		Me.Frame20.Controls.Add(_lbl_15)
		Me.Frame20.Controls.Add(_lblPickFldOrder_0)
		Me.Frame20.Controls.Add(_lblPickFldOrder_1)
		Me.Frame20.Controls.Add(_lblPickFldOrder_2)
		Me.Frame20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame20.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame20.Location = New System.Drawing.Point(296, 16)
		Me.Frame20.Name = "Frame20"
		Me.Frame20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame20.Size = New System.Drawing.Size(289, 241)
		Me.Frame20.TabIndex = 222
		Me.Frame20.TabStop = False
		Me.Frame20.Text = "Field Order or placement (Plain Text)"
		Me.fraPickSort.BackColor = System.Drawing.SystemColors.Control
		Me.fraPickSort.Controls.Add(optPickSortQty)
		Me.fraPickSort.Controls.Add(optPickSortItemDesc)
		Me.fraPickSort.Controls.Add(optPickSortItemFullName)
		Me.fraPickSort.Controls.Add(optPickSortItemName)
		Me.fraPickSort.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPickSort.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPickSort.Location = New System.Drawing.Point(16, 144)
		Me.fraPickSort.Name = "fraPickSort"
		Me.fraPickSort.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPickSort.Size = New System.Drawing.Size(129, 89)
		Me.fraPickSort.TabIndex = 255
		Me.fraPickSort.TabStop = False
		Me.fraPickSort.Text = "Sort By"
		Me._lblPickFldOrder_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickFldOrder_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickFldOrder_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickFldOrder_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPickFldOrder.SetIndex(_lblPickFldOrder_3, CType(3, Short))
		Me._lblPickFldOrder_3.Location = New System.Drawing.Point(16, 120)
		Me._lblPickFldOrder_3.Name = "_lblPickFldOrder_3"
		Me._lblPickFldOrder_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickFldOrder_3.Size = New System.Drawing.Size(65, 17)
		Me._lblPickFldOrder_3.TabIndex = 241
		Me._lblPickFldOrder_3.Text = "ItemFullName"
		Me._lblPickFldOrder_3.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(_lbl_15, CType(15, Short))
		Me._lbl_15.Location = New System.Drawing.Point(16, 24)
		Me._lbl_15.Name = "_lbl_15"
		Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_15.Size = New System.Drawing.Size(257, 17)
		Me._lbl_15.TabIndex = 234
		Me._lbl_15.Text = "     Field     Order (0 or blank = first)  Length (txt only)"
		Me._lblPickFldOrder_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickFldOrder_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickFldOrder_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickFldOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPickFldOrder.SetIndex(_lblPickFldOrder_0, CType(0, Short))
		Me._lblPickFldOrder_0.Location = New System.Drawing.Point(48, 48)
		Me._lblPickFldOrder_0.Name = "_lblPickFldOrder_0"
		Me._lblPickFldOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickFldOrder_0.Size = New System.Drawing.Size(33, 17)
		Me._lblPickFldOrder_0.TabIndex = 233
		Me._lblPickFldOrder_0.Text = "Qty"
		Me._lblPickFldOrder_0.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lblPickFldOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickFldOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickFldOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickFldOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPickFldOrder.SetIndex(_lblPickFldOrder_1, CType(1, Short))
		Me._lblPickFldOrder_1.Location = New System.Drawing.Point(48, 72)
		Me._lblPickFldOrder_1.Name = "_lblPickFldOrder_1"
		Me._lblPickFldOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickFldOrder_1.Size = New System.Drawing.Size(33, 17)
		Me._lblPickFldOrder_1.TabIndex = 232
		Me._lblPickFldOrder_1.Text = "Desc"
		Me._lblPickFldOrder_1.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me._lblPickFldOrder_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblPickFldOrder_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblPickFldOrder_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblPickFldOrder_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPickFldOrder.SetIndex(_lblPickFldOrder_2, CType(2, Short))
		Me._lblPickFldOrder_2.Location = New System.Drawing.Point(32, 96)
		Me._lblPickFldOrder_2.Name = "_lblPickFldOrder_2"
		Me._lblPickFldOrder_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblPickFldOrder_2.Size = New System.Drawing.Size(49, 17)
		Me._lblPickFldOrder_2.TabIndex = 231
		Me._lblPickFldOrder_2.Text = "ItemName"
		Me._lblPickFldOrder_2.TextAlign = System.Drawing.ContentAlignment.TopRight
		Me.txtPickFn.AcceptsReturn = True
		Me.txtPickFn.BackColor = System.Drawing.SystemColors.Window
		Me.txtPickFn.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPickFn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPickFn.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPickFn.Location = New System.Drawing.Point(16, 56)
		Me.txtPickFn.MaxLength = 0
	End Sub
#End Region 
End Class
