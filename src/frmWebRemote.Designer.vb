<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmWebRemote
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents cmdReturn As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
	Public WithEvents optStopOnInfo As System.Windows.Forms.RadioButton
	Public WithEvents optStopOnNone As System.Windows.Forms.RadioButton
	Public WithEvents optStopOnAll As System.Windows.Forms.RadioButton
	Public WithEvents optStopOnWarning As System.Windows.Forms.RadioButton
	Public WithEvents optStopOnError As System.Windows.Forms.RadioButton
	Public WithEvents _Frame3_1 As System.Windows.Forms.GroupBox
	Public WithEvents optPollMethTimeStartAt As System.Windows.Forms.RadioButton
	Public WithEvents optPollMethTimeFromLast As System.Windows.Forms.RadioButton
	Public WithEvents chkPollEnabled As System.Windows.Forms.CheckBox
	Public WithEvents _lbl_39 As System.Windows.Forms.Label
	Public WithEvents fraWebPolling As System.Windows.Forms.GroupBox
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents Frame3 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents fraBase As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebRemote))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.fraWebPolling = New System.Windows.Forms.GroupBox()
Me.chkPollTimeSecs = New System.Windows.Forms.CheckBox()
Me.txtPollTimeMins = New System.Windows.Forms.TextBox()
Me.optPollMethTimeStartAt = New System.Windows.Forms.RadioButton()
Me.optPollMethTimeFromLast = New System.Windows.Forms.RadioButton()
Me.chkPollEnabled = New System.Windows.Forms.CheckBox()
Me._lbl_39 = New System.Windows.Forms.Label()
Me.cmdReturn = New System.Windows.Forms.Button()
Me.cmdClose = New System.Windows.Forms.Button()
Me.cmdSaveSettings = New System.Windows.Forms.Button()
Me._fraBase_0 = New System.Windows.Forms.GroupBox()
Me._Frame3_1 = New System.Windows.Forms.GroupBox()
Me.optStopOnInfo = New System.Windows.Forms.RadioButton()
Me.optStopOnNone = New System.Windows.Forms.RadioButton()
Me.optStopOnAll = New System.Windows.Forms.RadioButton()
Me.optStopOnWarning = New System.Windows.Forms.RadioButton()
Me.optStopOnError = New System.Windows.Forms.RadioButton()
Me._lbl_0 = New System.Windows.Forms.Label()
Me.lblCopyRight = New System.Windows.Forms.Label()
Me.lblMsg = New System.Windows.Forms.Label()
Me.Frame3 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
Me.chkINIRead = New System.Windows.Forms.CheckBox()
Me.fraWebPolling.SuspendLayout()
Me._fraBase_0.SuspendLayout()
Me._Frame3_1.SuspendLayout()
CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'fraWebPolling
'
Me.fraWebPolling.BackColor = System.Drawing.SystemColors.Control
Me.fraWebPolling.Controls.Add(Me.chkPollTimeSecs)
Me.fraWebPolling.Controls.Add(Me.txtPollTimeMins)
Me.fraWebPolling.Controls.Add(Me.optPollMethTimeStartAt)
Me.fraWebPolling.Controls.Add(Me.optPollMethTimeFromLast)
Me.fraWebPolling.Controls.Add(Me.chkPollEnabled)
Me.fraWebPolling.Controls.Add(Me._lbl_39)
Me.fraWebPolling.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.fraWebPolling.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraWebPolling.Location = New System.Drawing.Point(6, 48)
Me.fraWebPolling.Name = "fraWebPolling"
Me.fraWebPolling.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.fraWebPolling.Size = New System.Drawing.Size(345, 142)
Me.fraWebPolling.TabIndex = 1
Me.fraWebPolling.TabStop = False
Me.fraWebPolling.Text = "Web/DB Polling"
Me.ToolTip1.SetToolTip(Me.fraWebPolling, "Does an automatic download on regular intervals (Gold Edition or better)")
'
'chkPollTimeSecs
'
Me.chkPollTimeSecs.BackColor = System.Drawing.SystemColors.Control
Me.chkPollTimeSecs.Cursor = System.Windows.Forms.Cursors.Default
Me.chkPollTimeSecs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkPollTimeSecs.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkPollTimeSecs.Location = New System.Drawing.Point(146, 18)
Me.chkPollTimeSecs.Name = "chkPollTimeSecs"
Me.chkPollTimeSecs.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkPollTimeSecs.Size = New System.Drawing.Size(138, 22)
Me.chkPollTimeSecs.TabIndex = 11
Me.chkPollTimeSecs.Tag = "chkPollTimeSecs"
Me.chkPollTimeSecs.Text = "Seconds Not Minutes"
Me.ToolTip1.SetToolTip(Me.chkPollTimeSecs, "Enable polling")
Me.chkPollTimeSecs.UseVisualStyleBackColor = False
'
'txtPollTimeMins
'
Me.txtPollTimeMins.Location = New System.Drawing.Point(6, 21)
Me.txtPollTimeMins.Name = "txtPollTimeMins"
Me.txtPollTimeMins.Size = New System.Drawing.Size(30, 20)
Me.txtPollTimeMins.TabIndex = 10
Me.txtPollTimeMins.Tag = "lblPollTimeMins"
Me.txtPollTimeMins.Text = "60"
'
'optPollMethTimeStartAt
'
Me.optPollMethTimeStartAt.BackColor = System.Drawing.SystemColors.Control
Me.optPollMethTimeStartAt.Cursor = System.Windows.Forms.Cursors.Default
Me.optPollMethTimeStartAt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optPollMethTimeStartAt.ForeColor = System.Drawing.SystemColors.ControlText
Me.optPollMethTimeStartAt.Location = New System.Drawing.Point(168, 56)
Me.optPollMethTimeStartAt.Name = "optPollMethTimeStartAt"
Me.optPollMethTimeStartAt.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optPollMethTimeStartAt.Size = New System.Drawing.Size(145, 25)
Me.optPollMethTimeStartAt.TabIndex = 9
Me.optPollMethTimeStartAt.TabStop = True
Me.optPollMethTimeStartAt.Tag = "optPollMethTimeStartAt"
Me.optPollMethTimeStartAt.Text = "From Start of Last Poll"
Me.ToolTip1.SetToolTip(Me.optPollMethTimeStartAt, "Time Interval is started immediately - NOTE that if the interval is too small it" & _
        " may take longer to download and process than the interval.")
Me.optPollMethTimeStartAt.UseVisualStyleBackColor = False
'
'optPollMethTimeFromLast
'
Me.optPollMethTimeFromLast.BackColor = System.Drawing.SystemColors.Control
Me.optPollMethTimeFromLast.Checked = True
Me.optPollMethTimeFromLast.Cursor = System.Windows.Forms.Cursors.Default
Me.optPollMethTimeFromLast.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optPollMethTimeFromLast.ForeColor = System.Drawing.SystemColors.ControlText
Me.optPollMethTimeFromLast.Location = New System.Drawing.Point(168, 36)
Me.optPollMethTimeFromLast.Name = "optPollMethTimeFromLast"
Me.optPollMethTimeFromLast.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optPollMethTimeFromLast.Size = New System.Drawing.Size(145, 21)
Me.optPollMethTimeFromLast.TabIndex = 8
Me.optPollMethTimeFromLast.TabStop = True
Me.optPollMethTimeFromLast.Tag = "optPollMethTimeFromLast"
Me.optPollMethTimeFromLast.Text = "From END of  LAST Poll"
Me.ToolTip1.SetToolTip(Me.optPollMethTimeFromLast, "Time inteval is set FROM completion of last (Recommended)")
Me.optPollMethTimeFromLast.UseVisualStyleBackColor = False
'
'chkPollEnabled
'
Me.chkPollEnabled.BackColor = System.Drawing.SystemColors.Control
Me.chkPollEnabled.Cursor = System.Windows.Forms.Cursors.Default
Me.chkPollEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkPollEnabled.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkPollEnabled.Location = New System.Drawing.Point(24, 48)
Me.chkPollEnabled.Name = "chkPollEnabled"
Me.chkPollEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkPollEnabled.Size = New System.Drawing.Size(73, 17)
Me.chkPollEnabled.TabIndex = 2
Me.chkPollEnabled.Tag = "chkPollEnabled"
Me.chkPollEnabled.Text = "Enabled"
Me.ToolTip1.SetToolTip(Me.chkPollEnabled, "Enable polling")
Me.chkPollEnabled.UseVisualStyleBackColor = False
'
'_lbl_39
'
Me._lbl_39.BackColor = System.Drawing.SystemColors.Control
Me._lbl_39.Cursor = System.Windows.Forms.Cursors.Default
Me._lbl_39.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._lbl_39.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl.SetIndex(Me._lbl_39, CType(39, Short))
Me._lbl_39.Location = New System.Drawing.Point(45, 21)
Me._lbl_39.Name = "_lbl_39"
Me._lbl_39.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._lbl_39.Size = New System.Drawing.Size(95, 20)
Me._lbl_39.TabIndex = 4
Me._lbl_39.Text = "Interval (Mins)"
'
'cmdReturn
'
Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
Me.cmdReturn.CausesValidation = False
Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdReturn.Location = New System.Drawing.Point(655, 80)
Me.cmdReturn.Name = "cmdReturn"
Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdReturn.Size = New System.Drawing.Size(74, 81)
Me.cmdReturn.TabIndex = 12
Me.cmdReturn.Text = "Return (Don't save Settings)"
Me.cmdReturn.UseVisualStyleBackColor = False
'
'cmdClose
'
Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdClose.Location = New System.Drawing.Point(655, 16)
Me.cmdClose.Name = "cmdClose"
Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdClose.Size = New System.Drawing.Size(74, 57)
Me.cmdClose.TabIndex = 11
Me.cmdClose.Text = "Close (Save Settings)"
Me.cmdClose.UseVisualStyleBackColor = False
'
'cmdSaveSettings
'
Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.Control
Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdSaveSettings.Location = New System.Drawing.Point(655, 240)
Me.cmdSaveSettings.Name = "cmdSaveSettings"
Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdSaveSettings.Size = New System.Drawing.Size(75, 60)
Me.cmdSaveSettings.TabIndex = 10
Me.cmdSaveSettings.Text = "Save Settings"
Me.cmdSaveSettings.UseVisualStyleBackColor = False
'
'_fraBase_0
'
Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
Me._fraBase_0.Controls.Add(Me._Frame3_1)
Me._fraBase_0.Controls.Add(Me.fraWebPolling)
Me._fraBase_0.Controls.Add(Me._lbl_0)
Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
Me._fraBase_0.Location = New System.Drawing.Point(24, 8)
Me._fraBase_0.Name = "_fraBase_0"
Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._fraBase_0.Size = New System.Drawing.Size(625, 337)
Me._fraBase_0.TabIndex = 0
Me._fraBase_0.TabStop = False
'
'_Frame3_1
'
Me._Frame3_1.BackColor = System.Drawing.SystemColors.Control
Me._Frame3_1.Controls.Add(Me.optStopOnInfo)
Me._Frame3_1.Controls.Add(Me.optStopOnNone)
Me._Frame3_1.Controls.Add(Me.optStopOnAll)
Me._Frame3_1.Controls.Add(Me.optStopOnWarning)
Me._Frame3_1.Controls.Add(Me.optStopOnError)
Me._Frame3_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._Frame3_1.ForeColor = System.Drawing.SystemColors.ControlText
Me.Frame3.SetIndex(Me._Frame3_1, CType(1, Short))
Me._Frame3_1.Location = New System.Drawing.Point(371, 48)
Me._Frame3_1.Name = "_Frame3_1"
Me._Frame3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._Frame3_1.Size = New System.Drawing.Size(121, 142)
Me._Frame3_1.TabIndex = 13
Me._Frame3_1.TabStop = False
Me._Frame3_1.Text = "Stop On Error Level"
'
'optStopOnInfo
'
Me.optStopOnInfo.BackColor = System.Drawing.SystemColors.Control
Me.optStopOnInfo.Cursor = System.Windows.Forms.Cursors.Default
Me.optStopOnInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optStopOnInfo.ForeColor = System.Drawing.SystemColors.ControlText
Me.optStopOnInfo.Location = New System.Drawing.Point(11, 86)
Me.optStopOnInfo.Name = "optStopOnInfo"
Me.optStopOnInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optStopOnInfo.Size = New System.Drawing.Size(89, 19)
Me.optStopOnInfo.TabIndex = 18
Me.optStopOnInfo.TabStop = True
Me.optStopOnInfo.Tag = "optStopOnInfo"
Me.optStopOnInfo.Text = "Info +"
Me.optStopOnInfo.UseVisualStyleBackColor = False
'
'optStopOnNone
'
Me.optStopOnNone.BackColor = System.Drawing.SystemColors.Control
Me.optStopOnNone.Cursor = System.Windows.Forms.Cursors.Default
Me.optStopOnNone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optStopOnNone.ForeColor = System.Drawing.SystemColors.ControlText
Me.optStopOnNone.Location = New System.Drawing.Point(11, 110)
Me.optStopOnNone.Name = "optStopOnNone"
Me.optStopOnNone.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optStopOnNone.Size = New System.Drawing.Size(73, 19)
Me.optStopOnNone.TabIndex = 17
Me.optStopOnNone.TabStop = True
Me.optStopOnNone.Tag = "optStopOnNone"
Me.optStopOnNone.Text = "None"
Me.optStopOnNone.UseVisualStyleBackColor = False
'
'optStopOnAll
'
Me.optStopOnAll.BackColor = System.Drawing.SystemColors.Control
Me.optStopOnAll.Checked = True
Me.optStopOnAll.Cursor = System.Windows.Forms.Cursors.Default
Me.optStopOnAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optStopOnAll.ForeColor = System.Drawing.SystemColors.ControlText
Me.optStopOnAll.Location = New System.Drawing.Point(11, 19)
Me.optStopOnAll.Name = "optStopOnAll"
Me.optStopOnAll.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optStopOnAll.Size = New System.Drawing.Size(73, 22)
Me.optStopOnAll.TabIndex = 16
Me.optStopOnAll.TabStop = True
Me.optStopOnAll.Tag = "optStopOnAll"
Me.optStopOnAll.Text = "All"
Me.optStopOnAll.UseVisualStyleBackColor = False
'
'optStopOnWarning
'
Me.optStopOnWarning.BackColor = System.Drawing.SystemColors.Control
Me.optStopOnWarning.Cursor = System.Windows.Forms.Cursors.Default
Me.optStopOnWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optStopOnWarning.ForeColor = System.Drawing.SystemColors.ControlText
Me.optStopOnWarning.Location = New System.Drawing.Point(11, 62)
Me.optStopOnWarning.Name = "optStopOnWarning"
Me.optStopOnWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optStopOnWarning.Size = New System.Drawing.Size(105, 19)
Me.optStopOnWarning.TabIndex = 15
Me.optStopOnWarning.TabStop = True
Me.optStopOnWarning.Tag = "optStopOnWarning"
Me.optStopOnWarning.Text = "Warning + Higher"
Me.optStopOnWarning.UseVisualStyleBackColor = False
'
'optStopOnError
'
Me.optStopOnError.BackColor = System.Drawing.SystemColors.Control
Me.optStopOnError.Cursor = System.Windows.Forms.Cursors.Default
Me.optStopOnError.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.optStopOnError.ForeColor = System.Drawing.SystemColors.ControlText
Me.optStopOnError.Location = New System.Drawing.Point(11, 38)
Me.optStopOnError.Name = "optStopOnError"
Me.optStopOnError.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.optStopOnError.Size = New System.Drawing.Size(89, 19)
Me.optStopOnError.TabIndex = 14
Me.optStopOnError.TabStop = True
Me.optStopOnError.Tag = "optStopOnError"
Me.optStopOnError.Text = "Error only"
Me.optStopOnError.UseVisualStyleBackColor = False
'
'_lbl_0
'
Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
Me._lbl_0.Location = New System.Drawing.Point(368, 24)
Me._lbl_0.Name = "_lbl_0"
Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
Me._lbl_0.Size = New System.Drawing.Size(201, 17)
Me._lbl_0.TabIndex = 19
Me._lbl_0.Text = "Use this Error Stop level when Polling"
'
'lblCopyRight
'
Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblCopyRight.Location = New System.Drawing.Point(0, 392)
Me.lblCopyRight.Name = "lblCopyRight"
Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblCopyRight.Size = New System.Drawing.Size(657, 17)
Me.lblCopyRight.TabIndex = 7
Me.lblCopyRight.Text = "Label1"
'
'lblMsg
'
Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblMsg.ForeColor = System.Drawing.Color.Red
Me.lblMsg.Location = New System.Drawing.Point(0, 352)
Me.lblMsg.Name = "lblMsg"
Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblMsg.Size = New System.Drawing.Size(649, 33)
Me.lblMsg.TabIndex = 6
'
'chkINIRead
'
Me.chkINIRead.AutoSize = True
Me.chkINIRead.Location = New System.Drawing.Point(549, 356)
Me.chkINIRead.Name = "chkINIRead"
Me.chkINIRead.Size = New System.Drawing.Size(79, 18)
Me.chkINIRead.TabIndex = 13
Me.chkINIRead.Text = "chkINIRead"
Me.chkINIRead.UseVisualStyleBackColor = True
Me.chkINIRead.Visible = False
'
'frmWebRemote
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(742, 409)
Me.Controls.Add(Me.chkINIRead)
Me.Controls.Add(Me.cmdReturn)
Me.Controls.Add(Me.cmdClose)
Me.Controls.Add(Me.cmdSaveSettings)
Me.Controls.Add(Me._fraBase_0)
Me.Controls.Add(Me.lblCopyRight)
Me.Controls.Add(Me.lblMsg)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 30)
Me.Name = "frmWebRemote"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.Text = "Web Remote Polling Control"
Me.fraWebPolling.ResumeLayout(False)
Me.fraWebPolling.PerformLayout()
Me._fraBase_0.ResumeLayout(False)
Me._Frame3_1.ResumeLayout(False)
CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents txtPollTimeMins As System.Windows.Forms.TextBox
	Public WithEvents chkPollTimeSecs As System.Windows.Forms.CheckBox
	Friend WithEvents chkINIRead As System.Windows.Forms.CheckBox
#End Region 
End Class
