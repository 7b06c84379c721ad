<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmShipping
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
	Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents cmdReturn As System.Windows.Forms.Button
	Public WithEvents _chkShippingWriteHeader_0 As System.Windows.Forms.CheckBox
	Public WithEvents _txtShippingOutFFN_0 As System.Windows.Forms.TextBox
	Public WithEvents _optShippingFileNone_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optShippingFileTDT_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optShippingFileCSV_0 As System.Windows.Forms.RadioButton
	Public WithEvents _fraShippingType_0 As System.Windows.Forms.GroupBox
	Public WithEvents _chkShippingEnabled_0 As System.Windows.Forms.CheckBox
	Public WithEvents lbl As System.Windows.Forms.Label
	Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents chkShippingUseDirect As System.Windows.Forms.CheckBox
	Public WithEvents _optShippingFileCSV_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optShippingFileTDT_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optShippingFileNone_1 As System.Windows.Forms.RadioButton
	Public WithEvents _fraShippingType_1 As System.Windows.Forms.GroupBox
	Public WithEvents _chkShippingEnabled_1 As System.Windows.Forms.CheckBox
	Public WithEvents _fraBase_1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents _chkShippingEnabled_2 As System.Windows.Forms.CheckBox
	Public WithEvents _fraBase_2 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents _chkShippingEnabled_3 As System.Windows.Forms.CheckBox
	Public WithEvents _fraBase_3 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage5 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage6 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage7 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage8 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage9 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage10 As System.Windows.Forms.TabPage
	Public WithEvents _SSTab1_TabPage11 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents chkShippingEnabled As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkShippingWriteHeader As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents fraBase As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents fraShippingType As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents optShippingFileCSV As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents optShippingFileNone As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents optShippingFileTDT As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents txtShippingOutFFN As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShipping))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSaveSettings = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdReturn = New System.Windows.Forms.Button
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._fraBase_0 = New System.Windows.Forms.GroupBox
		Me._chkShippingWriteHeader_0 = New System.Windows.Forms.CheckBox
		Me._txtShippingOutFFN_0 = New System.Windows.Forms.TextBox
		Me._fraShippingType_0 = New System.Windows.Forms.GroupBox
		Me._optShippingFileNone_0 = New System.Windows.Forms.RadioButton
		Me._optShippingFileTDT_0 = New System.Windows.Forms.RadioButton
		Me._optShippingFileCSV_0 = New System.Windows.Forms.RadioButton
		Me._chkShippingEnabled_0 = New System.Windows.Forms.CheckBox
		Me.lbl = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraBase_1 = New System.Windows.Forms.GroupBox
		Me.chkShippingUseDirect = New System.Windows.Forms.CheckBox
		Me._fraShippingType_1 = New System.Windows.Forms.GroupBox
		Me._optShippingFileCSV_1 = New System.Windows.Forms.RadioButton
		Me._optShippingFileTDT_1 = New System.Windows.Forms.RadioButton
		Me._optShippingFileNone_1 = New System.Windows.Forms.RadioButton
		Me._chkShippingEnabled_1 = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraBase_2 = New System.Windows.Forms.GroupBox
		Me._chkShippingEnabled_2 = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage
		Me._fraBase_3 = New System.Windows.Forms.GroupBox
		Me._chkShippingEnabled_3 = New System.Windows.Forms.CheckBox
		Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage5 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage6 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage7 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage8 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage9 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage10 = New System.Windows.Forms.TabPage
		Me._SSTab1_TabPage11 = New System.Windows.Forms.TabPage
		Me.lblCopyRight = New System.Windows.Forms.Label
		Me.lblMsg = New System.Windows.Forms.Label
		Me.chkShippingEnabled = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkShippingWriteHeader = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.fraShippingType = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.optShippingFileCSV = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optShippingFileNone = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optShippingFileTDT = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.txtShippingOutFFN = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._fraBase_0.SuspendLayout()
		Me._fraShippingType_0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._fraBase_1.SuspendLayout()
		Me._fraShippingType_1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._fraBase_2.SuspendLayout()
		Me._SSTab1_TabPage3.SuspendLayout()
		Me._fraBase_3.SuspendLayout()
		CType(Me.chkShippingEnabled, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkShippingWriteHeader, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraShippingType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optShippingFileCSV, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optShippingFileNone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optShippingFileTDT, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtShippingOutFFN, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSettings.Location = New System.Drawing.Point(776, 200)
		Me.cmdSaveSettings.Name = "cmdSaveSettings"
		Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveSettings.Size = New System.Drawing.Size(65, 33)
		Me.cmdSaveSettings.TabIndex = 7
		Me.cmdSaveSettings.Text = "Save Settings"
		Me.cmdSaveSettings.UseVisualStyleBackColor = False
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(776, 16)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(65, 41)
		Me.cmdClose.TabIndex = 6
		Me.cmdClose.Text = "Close (Save Settings)"
		Me.cmdClose.UseVisualStyleBackColor = False
		Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReturn.CausesValidation = False
		Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReturn.Location = New System.Drawing.Point(776, 88)
		Me.cmdReturn.Name = "cmdReturn"
		Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReturn.Size = New System.Drawing.Size(65, 57)
		Me.cmdReturn.TabIndex = 5
		Me.cmdReturn.Text = "Return (Don't save Settings)"
		Me.cmdReturn.UseVisualStyleBackColor = False
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage5)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage6)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage7)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage8)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage9)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage10)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage11)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 16)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(761, 457)
		Me.SSTab1.TabIndex = 2
		Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "General"
		Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_0.Controls.Add(Me._chkShippingWriteHeader_0)
		Me._fraBase_0.Controls.Add(Me._txtShippingOutFFN_0)
		Me._fraBase_0.Controls.Add(Me._fraShippingType_0)
		Me._fraBase_0.Controls.Add(Me._chkShippingEnabled_0)
		Me._fraBase_0.Controls.Add(Me.lbl)
		Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
		Me._fraBase_0.Location = New System.Drawing.Point(3, 14)
		Me._fraBase_0.Name = "_fraBase_0"
		Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_0.Size = New System.Drawing.Size(737, 401)
		Me._fraBase_0.TabIndex = 3
		Me._fraBase_0.TabStop = False
		Me._chkShippingWriteHeader_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkShippingWriteHeader_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkShippingWriteHeader_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkShippingWriteHeader_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingWriteHeader.SetIndex(Me._chkShippingWriteHeader_0, CType(0, Short))
		Me._chkShippingWriteHeader_0.Location = New System.Drawing.Point(232, 88)
		Me._chkShippingWriteHeader_0.Name = "_chkShippingWriteHeader_0"
		Me._chkShippingWriteHeader_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkShippingWriteHeader_0.Size = New System.Drawing.Size(121, 17)
		Me._chkShippingWriteHeader_0.TabIndex = 25
		Me._chkShippingWriteHeader_0.Tag = "chkShippingWriteHeader"
		Me._chkShippingWriteHeader_0.Text = "Write Header Row"
		Me._chkShippingWriteHeader_0.UseVisualStyleBackColor = False
		Me._txtShippingOutFFN_0.AcceptsReturn = True
		Me._txtShippingOutFFN_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtShippingOutFFN_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtShippingOutFFN_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtShippingOutFFN_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtShippingOutFFN.SetIndex(Me._txtShippingOutFFN_0, CType(0, Short))
		Me._txtShippingOutFFN_0.Location = New System.Drawing.Point(232, 56)
		Me._txtShippingOutFFN_0.MaxLength = 0
		Me._txtShippingOutFFN_0.Name = "_txtShippingOutFFN_0"
		Me._txtShippingOutFFN_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtShippingOutFFN_0.Size = New System.Drawing.Size(329, 20)
		Me._txtShippingOutFFN_0.TabIndex = 23
		Me._txtShippingOutFFN_0.Tag = "txtShippingOutFFN"
		Me._txtShippingOutFFN_0.Text = "LorveTorShippingFile"
		Me._fraShippingType_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraShippingType_0.Controls.Add(Me._optShippingFileNone_0)
		Me._fraShippingType_0.Controls.Add(Me._optShippingFileTDT_0)
		Me._fraShippingType_0.Controls.Add(Me._optShippingFileCSV_0)
		Me._fraShippingType_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraShippingType_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraShippingType.SetIndex(Me._fraShippingType_0, CType(0, Short))
		Me._fraShippingType_0.Location = New System.Drawing.Point(16, 48)
		Me._fraShippingType_0.Name = "_fraShippingType_0"
		Me._fraShippingType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraShippingType_0.Size = New System.Drawing.Size(177, 99)
		Me._fraShippingType_0.TabIndex = 14
		Me._fraShippingType_0.TabStop = False
		Me._fraShippingType_0.Text = "File Type"
		Me._optShippingFileNone_0.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileNone_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileNone_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileNone_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileNone.SetIndex(Me._optShippingFileNone_0, CType(0, Short))
		Me._optShippingFileNone_0.Location = New System.Drawing.Point(16, 16)
		Me._optShippingFileNone_0.Name = "_optShippingFileNone_0"
		Me._optShippingFileNone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileNone_0.Size = New System.Drawing.Size(97, 18)
		Me._optShippingFileNone_0.TabIndex = 17
		Me._optShippingFileNone_0.TabStop = True
		Me._optShippingFileNone_0.Tag = "optShippingFileNone"
		Me._optShippingFileNone_0.Text = "None"
		Me._optShippingFileNone_0.UseVisualStyleBackColor = False
		Me._optShippingFileTDT_0.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileTDT_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileTDT_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileTDT_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileTDT.SetIndex(Me._optShippingFileTDT_0, CType(0, Short))
		Me._optShippingFileTDT_0.Location = New System.Drawing.Point(16, 72)
		Me._optShippingFileTDT_0.Name = "_optShippingFileTDT_0"
		Me._optShippingFileTDT_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileTDT_0.Size = New System.Drawing.Size(134, 21)
		Me._optShippingFileTDT_0.TabIndex = 16
		Me._optShippingFileTDT_0.TabStop = True
		Me._optShippingFileTDT_0.Tag = "optShippingFileTDT"
		Me._optShippingFileTDT_0.Text = "Tab Delimited Text"
		Me._optShippingFileTDT_0.UseVisualStyleBackColor = False
		Me._optShippingFileCSV_0.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileCSV_0.Checked = True
		Me._optShippingFileCSV_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileCSV_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileCSV_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileCSV.SetIndex(Me._optShippingFileCSV_0, CType(0, Short))
		Me._optShippingFileCSV_0.Location = New System.Drawing.Point(16, 40)
		Me._optShippingFileCSV_0.Name = "_optShippingFileCSV_0"
		Me._optShippingFileCSV_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileCSV_0.Size = New System.Drawing.Size(97, 25)
		Me._optShippingFileCSV_0.TabIndex = 15
		Me._optShippingFileCSV_0.TabStop = True
		Me._optShippingFileCSV_0.Tag = "optShippingFileCSV"
		Me._optShippingFileCSV_0.Text = "CSV File"
		Me._optShippingFileCSV_0.UseVisualStyleBackColor = False
		Me._chkShippingEnabled_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkShippingEnabled_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkShippingEnabled_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkShippingEnabled_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingEnabled.SetIndex(Me._chkShippingEnabled_0, CType(0, Short))
		Me._chkShippingEnabled_0.Location = New System.Drawing.Point(8, 16)
		Me._chkShippingEnabled_0.Name = "_chkShippingEnabled_0"
		Me._chkShippingEnabled_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkShippingEnabled_0.Size = New System.Drawing.Size(73, 17)
		Me._chkShippingEnabled_0.TabIndex = 4
		Me._chkShippingEnabled_0.Text = "Enabled"
		Me._chkShippingEnabled_0.UseVisualStyleBackColor = False
		Me.lbl.BackColor = System.Drawing.SystemColors.Control
		Me.lbl.Cursor = System.Windows.Forms.Cursors.Default
		Me.lbl.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lbl.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.Location = New System.Drawing.Point(232, 40)
		Me.lbl.Name = "lbl"
		Me.lbl.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lbl.Size = New System.Drawing.Size(249, 17)
		Me.lbl.TabIndex = 24
		Me.lbl.Text = "Full File Name (no path defaults to program's folder)"
		Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Stamps.com"
		Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_1.Controls.Add(Me.chkShippingUseDirect)
		Me._fraBase_1.Controls.Add(Me._fraShippingType_1)
		Me._fraBase_1.Controls.Add(Me._chkShippingEnabled_1)
		Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
		Me._fraBase_1.Location = New System.Drawing.Point(8, 48)
		Me._fraBase_1.Name = "_fraBase_1"
		Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_1.Size = New System.Drawing.Size(737, 401)
		Me._fraBase_1.TabIndex = 8
		Me._fraBase_1.TabStop = False
		Me.chkShippingUseDirect.BackColor = System.Drawing.SystemColors.Control
		Me.chkShippingUseDirect.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkShippingUseDirect.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkShippingUseDirect.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingUseDirect.Location = New System.Drawing.Point(16, 128)
		Me.chkShippingUseDirect.Name = "chkShippingUseDirect"
		Me.chkShippingUseDirect.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkShippingUseDirect.Size = New System.Drawing.Size(97, 17)
		Me.chkShippingUseDirect.TabIndex = 22
		Me.chkShippingUseDirect.Tag = "chkShippingUseDirect"
		Me.chkShippingUseDirect.Text = "Use Direct"
		Me.chkShippingUseDirect.UseVisualStyleBackColor = False
		Me._fraShippingType_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraShippingType_1.Controls.Add(Me._optShippingFileCSV_1)
		Me._fraShippingType_1.Controls.Add(Me._optShippingFileTDT_1)
		Me._fraShippingType_1.Controls.Add(Me._optShippingFileNone_1)
		Me._fraShippingType_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraShippingType_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraShippingType.SetIndex(Me._fraShippingType_1, CType(1, Short))
		Me._fraShippingType_1.Location = New System.Drawing.Point(8, 40)
		Me._fraShippingType_1.Name = "_fraShippingType_1"
		Me._fraShippingType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraShippingType_1.Size = New System.Drawing.Size(177, 81)
		Me._fraShippingType_1.TabIndex = 18
		Me._fraShippingType_1.TabStop = False
		Me._fraShippingType_1.Text = "File Type"
		Me._optShippingFileCSV_1.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileCSV_1.Checked = True
		Me._optShippingFileCSV_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileCSV_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileCSV_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileCSV.SetIndex(Me._optShippingFileCSV_1, CType(1, Short))
		Me._optShippingFileCSV_1.Location = New System.Drawing.Point(16, 32)
		Me._optShippingFileCSV_1.Name = "_optShippingFileCSV_1"
		Me._optShippingFileCSV_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileCSV_1.Size = New System.Drawing.Size(97, 13)
		Me._optShippingFileCSV_1.TabIndex = 21
		Me._optShippingFileCSV_1.TabStop = True
		Me._optShippingFileCSV_1.Tag = "optShippingFileCSV"
		Me._optShippingFileCSV_1.Text = "CSV File"
		Me._optShippingFileCSV_1.UseVisualStyleBackColor = False
		Me._optShippingFileTDT_1.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileTDT_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileTDT_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileTDT_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileTDT.SetIndex(Me._optShippingFileTDT_1, CType(1, Short))
		Me._optShippingFileTDT_1.Location = New System.Drawing.Point(16, 48)
		Me._optShippingFileTDT_1.Name = "_optShippingFileTDT_1"
		Me._optShippingFileTDT_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileTDT_1.Size = New System.Drawing.Size(129, 13)
		Me._optShippingFileTDT_1.TabIndex = 20
		Me._optShippingFileTDT_1.TabStop = True
		Me._optShippingFileTDT_1.Tag = "optShippingFileTDT"
		Me._optShippingFileTDT_1.Text = "Tab Delimited Text"
		Me._optShippingFileTDT_1.UseVisualStyleBackColor = False
		Me._optShippingFileNone_1.BackColor = System.Drawing.SystemColors.Control
		Me._optShippingFileNone_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optShippingFileNone_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optShippingFileNone_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optShippingFileNone.SetIndex(Me._optShippingFileNone_1, CType(1, Short))
		Me._optShippingFileNone_1.Location = New System.Drawing.Point(16, 16)
		Me._optShippingFileNone_1.Name = "_optShippingFileNone_1"
		Me._optShippingFileNone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optShippingFileNone_1.Size = New System.Drawing.Size(97, 13)
		Me._optShippingFileNone_1.TabIndex = 19
		Me._optShippingFileNone_1.TabStop = True
		Me._optShippingFileNone_1.Tag = "optShippingFileNone"
		Me._optShippingFileNone_1.Text = "None"
		Me._optShippingFileNone_1.UseVisualStyleBackColor = False
		Me._chkShippingEnabled_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkShippingEnabled_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkShippingEnabled_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkShippingEnabled_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingEnabled.SetIndex(Me._chkShippingEnabled_1, CType(1, Short))
		Me._chkShippingEnabled_1.Location = New System.Drawing.Point(8, 16)
		Me._chkShippingEnabled_1.Name = "_chkShippingEnabled_1"
		Me._chkShippingEnabled_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkShippingEnabled_1.Size = New System.Drawing.Size(73, 17)
		Me._chkShippingEnabled_1.TabIndex = 9
		Me._chkShippingEnabled_1.Text = "Enabled"
		Me._chkShippingEnabled_1.UseVisualStyleBackColor = False
		Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "UPS Web"
		Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_2.Controls.Add(Me._chkShippingEnabled_2)
		Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_2, CType(2, Short))
		Me._fraBase_2.Location = New System.Drawing.Point(8, 48)
		Me._fraBase_2.Name = "_fraBase_2"
		Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_2.Size = New System.Drawing.Size(737, 401)
		Me._fraBase_2.TabIndex = 10
		Me._fraBase_2.TabStop = False
		Me._chkShippingEnabled_2.BackColor = System.Drawing.SystemColors.Control
		Me._chkShippingEnabled_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkShippingEnabled_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkShippingEnabled_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingEnabled.SetIndex(Me._chkShippingEnabled_2, CType(2, Short))
		Me._chkShippingEnabled_2.Location = New System.Drawing.Point(8, 16)
		Me._chkShippingEnabled_2.Name = "_chkShippingEnabled_2"
		Me._chkShippingEnabled_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkShippingEnabled_2.Size = New System.Drawing.Size(73, 17)
		Me._chkShippingEnabled_2.TabIndex = 11
		Me._chkShippingEnabled_2.Text = "Enabled"
		Me._chkShippingEnabled_2.UseVisualStyleBackColor = False
		Me._SSTab1_TabPage3.Controls.Add(Me._fraBase_3)
		Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
		Me._SSTab1_TabPage3.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage3.TabIndex = 3
		Me._SSTab1_TabPage3.Text = "UPS WoldShip"
		Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_3.Controls.Add(Me._chkShippingEnabled_3)
		Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_3, CType(3, Short))
		Me._fraBase_3.Location = New System.Drawing.Point(8, 48)
		Me._fraBase_3.Name = "_fraBase_3"
		Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_3.Size = New System.Drawing.Size(737, 401)
		Me._fraBase_3.TabIndex = 12
		Me._fraBase_3.TabStop = False
		Me._chkShippingEnabled_3.BackColor = System.Drawing.SystemColors.Control
		Me._chkShippingEnabled_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkShippingEnabled_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkShippingEnabled_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkShippingEnabled.SetIndex(Me._chkShippingEnabled_3, CType(3, Short))
		Me._chkShippingEnabled_3.Location = New System.Drawing.Point(8, 16)
		Me._chkShippingEnabled_3.Name = "_chkShippingEnabled_3"
		Me._chkShippingEnabled_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkShippingEnabled_3.Size = New System.Drawing.Size(73, 17)
		Me._chkShippingEnabled_3.TabIndex = 13
		Me._chkShippingEnabled_3.Text = "Enabled"
		Me._chkShippingEnabled_3.UseVisualStyleBackColor = False
		Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
		Me._SSTab1_TabPage4.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage4.TabIndex = 4
		Me._SSTab1_TabPage4.Text = "FedEx"
		Me._SSTab1_TabPage5.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage5.Name = "_SSTab1_TabPage5"
		Me._SSTab1_TabPage5.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage5.TabIndex = 5
		Me._SSTab1_TabPage5.Text = "Tab 5"
		Me._SSTab1_TabPage6.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage6.Name = "_SSTab1_TabPage6"
		Me._SSTab1_TabPage6.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage6.TabIndex = 6
		Me._SSTab1_TabPage6.Text = "Tab 6"
		Me._SSTab1_TabPage7.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage7.Name = "_SSTab1_TabPage7"
		Me._SSTab1_TabPage7.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage7.TabIndex = 7
		Me._SSTab1_TabPage7.Text = "Tab 7"
		Me._SSTab1_TabPage8.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage8.Name = "_SSTab1_TabPage8"
		Me._SSTab1_TabPage8.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage8.TabIndex = 8
		Me._SSTab1_TabPage8.Text = "Tab 8"
		Me._SSTab1_TabPage9.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage9.Name = "_SSTab1_TabPage9"
		Me._SSTab1_TabPage9.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage9.TabIndex = 9
		Me._SSTab1_TabPage9.Text = "Tab 9"
		Me._SSTab1_TabPage10.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage10.Name = "_SSTab1_TabPage10"
		Me._SSTab1_TabPage10.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage10.TabIndex = 10
		Me._SSTab1_TabPage10.Text = "Tab 10"
		Me._SSTab1_TabPage11.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage11.Name = "_SSTab1_TabPage11"
		Me._SSTab1_TabPage11.Size = New System.Drawing.Size(753, 431)
		Me._SSTab1_TabPage11.TabIndex = 11
		Me._SSTab1_TabPage11.Text = "Internal"
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(8, 536)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(625, 17)
		Me.lblCopyRight.TabIndex = 1
		Me.lblCopyRight.Text = "Copyright 2007 LorveTor Corp. Sample Town, ST USA  All Rights Reserved"
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMsg.Location = New System.Drawing.Point(8, 488)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(761, 33)
		Me.lblMsg.TabIndex = 0
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(849, 559)
		Me.Controls.Add(Me.cmdSaveSettings)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.cmdReturn)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.lblCopyRight)
		Me.Controls.Add(Me.lblMsg)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmShipping"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Shipping"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._fraBase_0.ResumeLayout(False)
		Me._fraBase_0.PerformLayout()
		Me._fraShippingType_0.ResumeLayout(False)
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._fraBase_1.ResumeLayout(False)
		Me._fraShippingType_1.ResumeLayout(False)
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._fraBase_2.ResumeLayout(False)
		Me._SSTab1_TabPage3.ResumeLayout(False)
		Me._fraBase_3.ResumeLayout(False)
		CType(Me.chkShippingEnabled, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.chkShippingWriteHeader, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraShippingType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optShippingFileCSV, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optShippingFileNone, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optShippingFileTDT, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtShippingOutFFN, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
	End Sub
#End Region 
End Class
