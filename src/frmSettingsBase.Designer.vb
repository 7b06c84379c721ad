<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettingsBase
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
	Public WithEvents chkSkipIncludeRet As System.Windows.Forms.CheckBox
	Public WithEvents chkCacheDeltaQuery As System.Windows.Forms.CheckBox
	Public WithEvents chkCacheItems As System.Windows.Forms.CheckBox
	Public WithEvents chkCacheCustomers As System.Windows.Forms.CheckBox
	Public WithEvents chkCacheVendors As System.Windows.Forms.CheckBox
	Public WithEvents txtIterationMax As System.Windows.Forms.TextBox
	Public WithEvents _optItemQuery_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optItemQuery_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optItemQuery_2 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_4 As System.Windows.Forms.GroupBox
	Public WithEvents chkBypassItemQuery As System.Windows.Forms.CheckBox
	Public WithEvents chkBypassCustomerQuery As System.Windows.Forms.CheckBox
	Public WithEvents chkBypassVendorQuery As System.Windows.Forms.CheckBox
	Public WithEvents chkCachingEnabled As System.Windows.Forms.CheckBox
	Public WithEvents txtCacheFN As System.Windows.Forms.TextBox
	Public WithEvents _lbl_57 As System.Windows.Forms.Label
	Public WithEvents fraPerformanceLists As System.Windows.Forms.GroupBox
	Public WithEvents cmdCacheTransLoadFromQB As System.Windows.Forms.Button
	Public WithEvents cmdCacheTransRtpLoadFromFile As System.Windows.Forms.Button
	Public WithEvents cmdCacheTransRptWrite As System.Windows.Forms.Button
	Public WithEvents txtIterationMaxTrans As System.Windows.Forms.TextBox
	Public WithEvents chkCacheTransReportEnabled As System.Windows.Forms.CheckBox
	Public WithEvents txtCacheTransDaysBack As System.Windows.Forms.TextBox
	Public WithEvents chkCacheTransReportAutoLoad As System.Windows.Forms.CheckBox
	Public WithEvents dtpCacheTransDaysBack As System.Windows.Forms.DateTimePicker
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents fraCacheTrans As System.Windows.Forms.GroupBox
	Public WithEvents _Frame9_1 As System.Windows.Forms.GroupBox
	Public WithEvents txtDeleteDaysErrLog As System.Windows.Forms.TextBox
	Public WithEvents txtDeleteDaysDebugErr As System.Windows.Forms.TextBox
	Public WithEvents txtDeleteDays As System.Windows.Forms.TextBox
	Public WithEvents _lbl_29 As System.Windows.Forms.Label
	Public WithEvents Frame0 As System.Windows.Forms.GroupBox
	Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents txtLastDateTimeNowLessSecs As System.Windows.Forms.TextBox
	Public WithEvents _txtTimeDiff_1 As System.Windows.Forms.TextBox
	Public WithEvents _txtTimeDiff_20 As System.Windows.Forms.TextBox
	Public WithEvents _lbl_16 As System.Windows.Forms.Label
	Public WithEvents _Label1_1 As System.Windows.Forms.Label
	Public WithEvents _Label1_0 As System.Windows.Forms.Label
	Public WithEvents fraDateTime As System.Windows.Forms.GroupBox
	Public WithEvents _fraBase_1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents chkUseSepFileForNextNos As System.Windows.Forms.CheckBox
	Public WithEvents _fraBase_2 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmdSaveSettings As System.Windows.Forms.Button
	Public WithEvents cmdReturn As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents Frame2 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents Frame9 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents Label1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents fraBase As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents optItemQuery As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents txtTimeDiff As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray

	Friend WithEvents txtTest As System.Windows.Forms.TextBox
	Friend WithEvents chkDontDoItemLens As System.Windows.Forms.CheckBox
	Public WithEvents txtMaxRecSize As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents chkItemsInRepFile As System.Windows.Forms.CheckBox
	Friend WithEvents chkINIRead As System.Windows.Forms.CheckBox
	Friend WithEvents chkQBPOSCertAutoA As System.Windows.Forms.CheckBox
	Friend WithEvents chkSysTrayNotifies As System.Windows.Forms.CheckBox
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Public WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents txtFileRetrySleepSecs As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents txtFileRetryMax As System.Windows.Forms.TextBox
	Friend WithEvents chkUploadDontAllowNeg As System.Windows.Forms.CheckBox
	Public WithEvents grpDoneCtlCleanup As System.Windows.Forms.GroupBox
	Public WithEvents txtDoneCtlCleanupDays2Keep As System.Windows.Forms.TextBox
	Public WithEvents txtDoneCtlCleanupDaysBetween As System.Windows.Forms.TextBox
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents dtpDoneCtlCleanup As System.Windows.Forms.DateTimePicker
	Public WithEvents Label6 As System.Windows.Forms.Label
	Public WithEvents chkInterfaceCachingEnabled As System.Windows.Forms.CheckBox
	Public WithEvents txtDebugErrMaxRetrySec As System.Windows.Forms.TextBox
	Public WithEvents Label9 As System.Windows.Forms.Label
	Public WithEvents txtDebugErrMaxRetryPer As System.Windows.Forms.TextBox
	Public WithEvents Label10 As System.Windows.Forms.Label
	Public WithEvents txtDebugLevel As System.Windows.Forms.TextBox
	Public WithEvents _lbl_90 As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettingsBase))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.chkSkipIncludeRet = New System.Windows.Forms.CheckBox
		Me.chkCacheDeltaQuery = New System.Windows.Forms.CheckBox
		Me.chkCacheItems = New System.Windows.Forms.CheckBox
		Me.chkCacheCustomers = New System.Windows.Forms.CheckBox
		Me.chkCacheVendors = New System.Windows.Forms.CheckBox
		Me._Frame2_4 = New System.Windows.Forms.GroupBox
		Me._optItemQuery_0 = New System.Windows.Forms.RadioButton
		Me._optItemQuery_1 = New System.Windows.Forms.RadioButton
		Me._optItemQuery_2 = New System.Windows.Forms.RadioButton
		Me.chkBypassItemQuery = New System.Windows.Forms.CheckBox
		Me.chkBypassCustomerQuery = New System.Windows.Forms.CheckBox
		Me.chkBypassVendorQuery = New System.Windows.Forms.CheckBox
		Me.chkCachingEnabled = New System.Windows.Forms.CheckBox
		Me.fraCacheTrans = New System.Windows.Forms.GroupBox
		Me.cmdCacheTransLoadFromQB = New System.Windows.Forms.Button
		Me.cmdCacheTransRtpLoadFromFile = New System.Windows.Forms.Button
		Me.cmdCacheTransRptWrite = New System.Windows.Forms.Button
		Me.txtIterationMaxTrans = New System.Windows.Forms.TextBox
		Me.chkCacheTransReportEnabled = New System.Windows.Forms.CheckBox
		Me.txtCacheTransDaysBack = New System.Windows.Forms.TextBox
		Me.chkCacheTransReportAutoLoad = New System.Windows.Forms.CheckBox
		Me.dtpCacheTransDaysBack = New System.Windows.Forms.DateTimePicker
		Me._lbl_0 = New System.Windows.Forms.Label
		Me.Label2 = New System.Windows.Forms.Label
		Me.Frame0 = New System.Windows.Forms.GroupBox
		Me.txtDeleteDaysErrLog = New System.Windows.Forms.TextBox
		Me.txtDeleteDaysDebugErr = New System.Windows.Forms.TextBox
		Me.txtDeleteDays = New System.Windows.Forms.TextBox
		Me._lbl_29 = New System.Windows.Forms.Label
		Me._txtTimeDiff_1 = New System.Windows.Forms.TextBox
		Me._txtTimeDiff_20 = New System.Windows.Forms.TextBox
		Me.txtMaxRecSize = New System.Windows.Forms.TextBox
		Me.grpDoneCtlCleanup = New System.Windows.Forms.GroupBox
		Me.Label8 = New System.Windows.Forms.Label
		Me.dtpDoneCtlCleanup = New System.Windows.Forms.DateTimePicker
		Me.Label6 = New System.Windows.Forms.Label
		Me.txtDoneCtlCleanupDays2Keep = New System.Windows.Forms.TextBox
		Me.txtDoneCtlCleanupDaysBetween = New System.Windows.Forms.TextBox
		Me.Label5 = New System.Windows.Forms.Label
		Me.chkInterfaceCachingEnabled = New System.Windows.Forms.CheckBox
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._fraBase_0 = New System.Windows.Forms.GroupBox
		Me.GroupBox1 = New System.Windows.Forms.GroupBox
		Me.txtDebugErrMaxRetrySec = New System.Windows.Forms.TextBox
		Me.Label9 = New System.Windows.Forms.Label
		Me.txtDebugErrMaxRetryPer = New System.Windows.Forms.TextBox
		Me.Label10 = New System.Windows.Forms.Label
		Me.Label4 = New System.Windows.Forms.Label
		Me.txtFileRetrySleepSecs = New System.Windows.Forms.TextBox
		Me.Label7 = New System.Windows.Forms.Label
		Me.txtFileRetryMax = New System.Windows.Forms.TextBox
		Me.txtTest = New System.Windows.Forms.TextBox
		Me._Frame9_1 = New System.Windows.Forms.GroupBox
		Me.fraPerformanceLists = New System.Windows.Forms.GroupBox
		Me.chkItemsInRepFile = New System.Windows.Forms.CheckBox
		Me.txtIterationMax = New System.Windows.Forms.TextBox
		Me.txtCacheFN = New System.Windows.Forms.TextBox
		Me._lbl_57 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraBase_1 = New System.Windows.Forms.GroupBox
		Me.fraDateTime = New System.Windows.Forms.GroupBox
		Me.txtLastDateTimeNowLessSecs = New System.Windows.Forms.TextBox
		Me._lbl_16 = New System.Windows.Forms.Label
		Me._Label1_1 = New System.Windows.Forms.Label
		Me._Label1_0 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraBase_2 = New System.Windows.Forms.GroupBox
		Me.chkUploadDontAllowNeg = New System.Windows.Forms.CheckBox
		Me.chkSysTrayNotifies = New System.Windows.Forms.CheckBox
		Me.chkQBPOSCertAutoA = New System.Windows.Forms.CheckBox
		Me.Label3 = New System.Windows.Forms.Label
		Me.chkDontDoItemLens = New System.Windows.Forms.CheckBox
		Me.chkUseSepFileForNextNos = New System.Windows.Forms.CheckBox
		Me.cmdSaveSettings = New System.Windows.Forms.Button
		Me.cmdReturn = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.lblMsg = New System.Windows.Forms.Label
		Me.lblCopyRight = New System.Windows.Forms.Label
		Me.Frame2 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame9 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Label1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.optItemQuery = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.txtTimeDiff = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.chkINIRead = New System.Windows.Forms.CheckBox
		Me.txtDebugLevel = New System.Windows.Forms.TextBox
		Me._lbl_90 = New System.Windows.Forms.Label
		Me._Frame2_4.SuspendLayout()
		Me.fraCacheTrans.SuspendLayout()
		Me.Frame0.SuspendLayout()
		Me.grpDoneCtlCleanup.SuspendLayout()
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._fraBase_0.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me._Frame9_1.SuspendLayout()
		Me.fraPerformanceLists.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._fraBase_1.SuspendLayout()
		Me.fraDateTime.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		Me._fraBase_2.SuspendLayout()
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame9, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optItemQuery, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTimeDiff, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'chkSkipIncludeRet
		'
		Me.chkSkipIncludeRet.BackColor = System.Drawing.SystemColors.Control
		Me.chkSkipIncludeRet.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkSkipIncludeRet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkSkipIncludeRet.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkSkipIncludeRet.Location = New System.Drawing.Point(128, 394)
		Me.chkSkipIncludeRet.Name = "chkSkipIncludeRet"
		Me.chkSkipIncludeRet.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkSkipIncludeRet.Size = New System.Drawing.Size(161, 17)
		Me.chkSkipIncludeRet.TabIndex = 48
		Me.chkSkipIncludeRet.Tag = "chkSkipIncludeRet"
		Me.chkSkipIncludeRet.Text = "Skip Include Ret Elements"
		Me.ToolTip1.SetToolTip(Me.chkSkipIncludeRet, "Using this will make Customer Queries faster but no SHIP addresses are returned")
		Me.chkSkipIncludeRet.UseVisualStyleBackColor = False
		'
		'chkCacheDeltaQuery
		'
		Me.chkCacheDeltaQuery.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheDeltaQuery.Checked = True
		Me.chkCacheDeltaQuery.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCacheDeltaQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheDeltaQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheDeltaQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheDeltaQuery.Location = New System.Drawing.Point(184, 109)
		Me.chkCacheDeltaQuery.Name = "chkCacheDeltaQuery"
		Me.chkCacheDeltaQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheDeltaQuery.Size = New System.Drawing.Size(153, 16)
		Me.chkCacheDeltaQuery.TabIndex = 47
		Me.chkCacheDeltaQuery.Tag = "chkCacheDeltaQuery"
		Me.chkCacheDeltaQuery.Text = "Enable Delta Query"
		Me.ToolTip1.SetToolTip(Me.chkCacheDeltaQuery, "Query for additions after the cache file data")
		Me.chkCacheDeltaQuery.UseVisualStyleBackColor = False
		'
		'chkCacheItems
		'
		Me.chkCacheItems.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheItems.Checked = True
		Me.chkCacheItems.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCacheItems.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheItems.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheItems.Location = New System.Drawing.Point(184, 144)
		Me.chkCacheItems.Name = "chkCacheItems"
		Me.chkCacheItems.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheItems.Size = New System.Drawing.Size(89, 16)
		Me.chkCacheItems.TabIndex = 46
		Me.chkCacheItems.Tag = "chkCacheItems"
		Me.chkCacheItems.Text = "Cache Items"
		Me.ToolTip1.SetToolTip(Me.chkCacheItems, "Check Items")
		Me.chkCacheItems.UseVisualStyleBackColor = False
		'
		'chkCacheCustomers
		'
		Me.chkCacheCustomers.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheCustomers.Checked = True
		Me.chkCacheCustomers.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCacheCustomers.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheCustomers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheCustomers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheCustomers.Location = New System.Drawing.Point(184, 128)
		Me.chkCacheCustomers.Name = "chkCacheCustomers"
		Me.chkCacheCustomers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheCustomers.Size = New System.Drawing.Size(113, 16)
		Me.chkCacheCustomers.TabIndex = 45
		Me.chkCacheCustomers.Tag = "chkCacheCustomers"
		Me.chkCacheCustomers.Text = "Cache Customers"
		Me.ToolTip1.SetToolTip(Me.chkCacheCustomers, "Cache Customers")
		Me.chkCacheCustomers.UseVisualStyleBackColor = False
		'
		'chkCacheVendors
		'
		Me.chkCacheVendors.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheVendors.Checked = True
		Me.chkCacheVendors.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkCacheVendors.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheVendors.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheVendors.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheVendors.Location = New System.Drawing.Point(184, 160)
		Me.chkCacheVendors.Name = "chkCacheVendors"
		Me.chkCacheVendors.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheVendors.Size = New System.Drawing.Size(113, 16)
		Me.chkCacheVendors.TabIndex = 44
		Me.chkCacheVendors.Tag = "chkCacheVendors"
		Me.chkCacheVendors.Text = "Cache Vendors"
		Me.ToolTip1.SetToolTip(Me.chkCacheVendors, "Cache Vendors")
		Me.chkCacheVendors.UseVisualStyleBackColor = False
		'
		'_Frame2_4
		'
		Me._Frame2_4.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_4.Controls.Add(Me._optItemQuery_0)
		Me._Frame2_4.Controls.Add(Me._optItemQuery_1)
		Me._Frame2_4.Controls.Add(Me._optItemQuery_2)
		Me._Frame2_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.SetIndex(Me._Frame2_4, CType(4, Short))
		Me._Frame2_4.Location = New System.Drawing.Point(256, 16)
		Me._Frame2_4.Name = "_Frame2_4"
		Me._Frame2_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_4.Size = New System.Drawing.Size(145, 87)
		Me._Frame2_4.TabIndex = 29
		Me._Frame2_4.TabStop = False
		Me._Frame2_4.Text = "Item Lookup"
		Me.ToolTip1.SetToolTip(Me._Frame2_4, "(For Testing Only)")
		Me._Frame2_4.Visible = False
		'
		'_optItemQuery_0
		'
		Me._optItemQuery_0.BackColor = System.Drawing.SystemColors.Control
		Me._optItemQuery_0.Checked = True
		Me._optItemQuery_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optItemQuery_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optItemQuery_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optItemQuery.SetIndex(Me._optItemQuery_0, CType(0, Short))
		Me._optItemQuery_0.Location = New System.Drawing.Point(8, 16)
		Me._optItemQuery_0.Name = "_optItemQuery_0"
		Me._optItemQuery_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optItemQuery_0.Size = New System.Drawing.Size(121, 19)
		Me._optItemQuery_0.TabIndex = 32
		Me._optItemQuery_0.TabStop = True
		Me._optItemQuery_0.Tag = "optItemQuery"
		Me._optItemQuery_0.Text = "Item Query Always"
		Me._optItemQuery_0.UseVisualStyleBackColor = False
		'
		'_optItemQuery_1
		'
		Me._optItemQuery_1.BackColor = System.Drawing.SystemColors.Control
		Me._optItemQuery_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optItemQuery_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optItemQuery_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optItemQuery.SetIndex(Me._optItemQuery_1, CType(1, Short))
		Me._optItemQuery_1.Location = New System.Drawing.Point(8, 32)
		Me._optItemQuery_1.Name = "_optItemQuery_1"
		Me._optItemQuery_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optItemQuery_1.Size = New System.Drawing.Size(113, 19)
		Me._optItemQuery_1.TabIndex = 31
		Me._optItemQuery_1.TabStop = True
		Me._optItemQuery_1.Tag = "optItemQuery"
		Me._optItemQuery_1.Text = "Item Query Never"
		Me._optItemQuery_1.UseVisualStyleBackColor = False
		'
		'_optItemQuery_2
		'
		Me._optItemQuery_2.BackColor = System.Drawing.SystemColors.Control
		Me._optItemQuery_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._optItemQuery_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optItemQuery_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optItemQuery.SetIndex(Me._optItemQuery_2, CType(2, Short))
		Me._optItemQuery_2.Location = New System.Drawing.Point(8, 48)
		Me._optItemQuery_2.Name = "_optItemQuery_2"
		Me._optItemQuery_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optItemQuery_2.Size = New System.Drawing.Size(121, 19)
		Me._optItemQuery_2.TabIndex = 30
		Me._optItemQuery_2.TabStop = True
		Me._optItemQuery_2.Tag = "optItemQuery"
		Me._optItemQuery_2.Text = "Item Query If Bypass"
		Me._optItemQuery_2.UseVisualStyleBackColor = False
		'
		'chkBypassItemQuery
		'
		Me.chkBypassItemQuery.BackColor = System.Drawing.SystemColors.Control
		Me.chkBypassItemQuery.Checked = True
		Me.chkBypassItemQuery.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkBypassItemQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBypassItemQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBypassItemQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBypassItemQuery.Location = New System.Drawing.Point(8, 61)
		Me.chkBypassItemQuery.Name = "chkBypassItemQuery"
		Me.chkBypassItemQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBypassItemQuery.Size = New System.Drawing.Size(153, 29)
		Me.chkBypassItemQuery.TabIndex = 28
		Me.chkBypassItemQuery.Tag = "chkBypassItemQuery"
		Me.chkBypassItemQuery.Text = "Bypass Initial Item Query"
		Me.ToolTip1.SetToolTip(Me.chkBypassItemQuery, "This will bypass the initial Items query - Cannot be used with Matching by Sub-it" & _
				"em")
		Me.chkBypassItemQuery.UseVisualStyleBackColor = False
		'
		'chkBypassCustomerQuery
		'
		Me.chkBypassCustomerQuery.BackColor = System.Drawing.SystemColors.Control
		Me.chkBypassCustomerQuery.Checked = True
		Me.chkBypassCustomerQuery.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkBypassCustomerQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBypassCustomerQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBypassCustomerQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBypassCustomerQuery.Location = New System.Drawing.Point(8, 32)
		Me.chkBypassCustomerQuery.Name = "chkBypassCustomerQuery"
		Me.chkBypassCustomerQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBypassCustomerQuery.Size = New System.Drawing.Size(178, 35)
		Me.chkBypassCustomerQuery.TabIndex = 27
		Me.chkBypassCustomerQuery.Tag = "chkBypassCustomerQuery"
		Me.chkBypassCustomerQuery.Text = "Bypass Initial Customer Query"
		Me.ToolTip1.SetToolTip(Me.chkBypassCustomerQuery, "This will bypass the initial customer query")
		Me.chkBypassCustomerQuery.UseVisualStyleBackColor = False
		'
		'chkBypassVendorQuery
		'
		Me.chkBypassVendorQuery.BackColor = System.Drawing.SystemColors.Control
		Me.chkBypassVendorQuery.Checked = True
		Me.chkBypassVendorQuery.CheckState = System.Windows.Forms.CheckState.Checked
		Me.chkBypassVendorQuery.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkBypassVendorQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkBypassVendorQuery.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkBypassVendorQuery.Location = New System.Drawing.Point(8, 88)
		Me.chkBypassVendorQuery.Name = "chkBypassVendorQuery"
		Me.chkBypassVendorQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkBypassVendorQuery.Size = New System.Drawing.Size(185, 29)
		Me.chkBypassVendorQuery.TabIndex = 26
		Me.chkBypassVendorQuery.Tag = "chkBypassVendorQuery"
		Me.chkBypassVendorQuery.Text = "Bypass Initial Vendor Query"
		Me.ToolTip1.SetToolTip(Me.chkBypassVendorQuery, "This will bypass the initial vendor query")
		Me.chkBypassVendorQuery.UseVisualStyleBackColor = False
		'
		'chkCachingEnabled
		'
		Me.chkCachingEnabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkCachingEnabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCachingEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCachingEnabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCachingEnabled.Location = New System.Drawing.Point(8, 122)
		Me.chkCachingEnabled.Name = "chkCachingEnabled"
		Me.chkCachingEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCachingEnabled.Size = New System.Drawing.Size(153, 16)
		Me.chkCachingEnabled.TabIndex = 25
		Me.chkCachingEnabled.Tag = "chkCachingEnabled"
		Me.chkCachingEnabled.Text = "Caching Enabled (Lists)"
		Me.ToolTip1.SetToolTip(Me.chkCachingEnabled, "Uses a file instead of a QB Query to get intial lists for Customers, Vendors, and" & _
				" Items. (Gold Edition or Better)")
		Me.chkCachingEnabled.UseVisualStyleBackColor = False
		'
		'fraCacheTrans
		'
		Me.fraCacheTrans.BackColor = System.Drawing.SystemColors.Control
		Me.fraCacheTrans.Controls.Add(Me.cmdCacheTransLoadFromQB)
		Me.fraCacheTrans.Controls.Add(Me.cmdCacheTransRtpLoadFromFile)
		Me.fraCacheTrans.Controls.Add(Me.cmdCacheTransRptWrite)
		Me.fraCacheTrans.Controls.Add(Me.txtIterationMaxTrans)
		Me.fraCacheTrans.Controls.Add(Me.chkCacheTransReportEnabled)
		Me.fraCacheTrans.Controls.Add(Me.txtCacheTransDaysBack)
		Me.fraCacheTrans.Controls.Add(Me.chkCacheTransReportAutoLoad)
		Me.fraCacheTrans.Controls.Add(Me.dtpCacheTransDaysBack)
		Me.fraCacheTrans.Controls.Add(Me._lbl_0)
		Me.fraCacheTrans.Controls.Add(Me.Label2)
		Me.fraCacheTrans.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraCacheTrans.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraCacheTrans.Location = New System.Drawing.Point(416, 16)
		Me.fraCacheTrans.Name = "fraCacheTrans"
		Me.fraCacheTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraCacheTrans.Size = New System.Drawing.Size(337, 185)
		Me.fraCacheTrans.TabIndex = 17
		Me.fraCacheTrans.TabStop = False
		Me.fraCacheTrans.Text = "Cache Transactions"
		Me.ToolTip1.SetToolTip(Me.fraCacheTrans, "Controls Caching of Transactions for Rapid Searches (Gold Edition or Better)")
		'
		'cmdCacheTransLoadFromQB
		'
		Me.cmdCacheTransLoadFromQB.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCacheTransLoadFromQB.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCacheTransLoadFromQB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCacheTransLoadFromQB.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCacheTransLoadFromQB.Location = New System.Drawing.Point(240, 21)
		Me.cmdCacheTransLoadFromQB.Name = "cmdCacheTransLoadFromQB"
		Me.cmdCacheTransLoadFromQB.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCacheTransLoadFromQB.Size = New System.Drawing.Size(81, 52)
		Me.cmdCacheTransLoadFromQB.TabIndex = 39
		Me.cmdCacheTransLoadFromQB.Text = "Load Cache Trans From QBPOS"
		Me.ToolTip1.SetToolTip(Me.cmdCacheTransLoadFromQB, "(For Testing Only)")
		Me.cmdCacheTransLoadFromQB.UseVisualStyleBackColor = False
		'
		'cmdCacheTransRtpLoadFromFile
		'
		Me.cmdCacheTransRtpLoadFromFile.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCacheTransRtpLoadFromFile.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCacheTransRtpLoadFromFile.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCacheTransRtpLoadFromFile.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCacheTransRtpLoadFromFile.Location = New System.Drawing.Point(240, 79)
		Me.cmdCacheTransRtpLoadFromFile.Name = "cmdCacheTransRtpLoadFromFile"
		Me.cmdCacheTransRtpLoadFromFile.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCacheTransRtpLoadFromFile.Size = New System.Drawing.Size(81, 58)
		Me.cmdCacheTransRtpLoadFromFile.TabIndex = 38
		Me.cmdCacheTransRtpLoadFromFile.Text = "Load Cache Trans From File"
		Me.ToolTip1.SetToolTip(Me.cmdCacheTransRtpLoadFromFile, "(For Testing Only)")
		Me.cmdCacheTransRtpLoadFromFile.UseVisualStyleBackColor = False
		'
		'cmdCacheTransRptWrite
		'
		Me.cmdCacheTransRptWrite.BackColor = System.Drawing.SystemColors.Control
		Me.cmdCacheTransRptWrite.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCacheTransRptWrite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdCacheTransRptWrite.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdCacheTransRptWrite.Location = New System.Drawing.Point(240, 134)
		Me.cmdCacheTransRptWrite.Name = "cmdCacheTransRptWrite"
		Me.cmdCacheTransRptWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCacheTransRptWrite.Size = New System.Drawing.Size(81, 49)
		Me.cmdCacheTransRptWrite.TabIndex = 37
		Me.cmdCacheTransRptWrite.Text = "Write Cache Trans File"
		Me.ToolTip1.SetToolTip(Me.cmdCacheTransRptWrite, "(For Testing Only)")
		Me.cmdCacheTransRptWrite.UseVisualStyleBackColor = False
		'
		'txtIterationMaxTrans
		'
		Me.txtIterationMaxTrans.AcceptsReturn = True
		Me.txtIterationMaxTrans.BackColor = System.Drawing.SystemColors.Window
		Me.txtIterationMaxTrans.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIterationMaxTrans.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIterationMaxTrans.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIterationMaxTrans.Location = New System.Drawing.Point(56, 140)
		Me.txtIterationMaxTrans.MaxLength = 0
		Me.txtIterationMaxTrans.Name = "txtIterationMaxTrans"
		Me.txtIterationMaxTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIterationMaxTrans.Size = New System.Drawing.Size(41, 20)
		Me.txtIterationMaxTrans.TabIndex = 35
		Me.txtIterationMaxTrans.Tag = "txtIterationMaxTrans"
		Me.txtIterationMaxTrans.Visible = False
		'
		'chkCacheTransReportEnabled
		'
		Me.chkCacheTransReportEnabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheTransReportEnabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheTransReportEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheTransReportEnabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheTransReportEnabled.Location = New System.Drawing.Point(8, 24)
		Me.chkCacheTransReportEnabled.Name = "chkCacheTransReportEnabled"
		Me.chkCacheTransReportEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheTransReportEnabled.Size = New System.Drawing.Size(89, 17)
		Me.chkCacheTransReportEnabled.TabIndex = 21
		Me.chkCacheTransReportEnabled.Tag = "chkCacheTransReportEnabled"
		Me.chkCacheTransReportEnabled.Text = "Enabled"
		Me.ToolTip1.SetToolTip(Me.chkCacheTransReportEnabled, "Will enable use of a Cache for Transanstions ")
		Me.chkCacheTransReportEnabled.UseVisualStyleBackColor = False
		'
		'txtCacheTransDaysBack
		'
		Me.txtCacheTransDaysBack.AcceptsReturn = True
		Me.txtCacheTransDaysBack.BackColor = System.Drawing.SystemColors.Window
		Me.txtCacheTransDaysBack.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCacheTransDaysBack.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCacheTransDaysBack.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCacheTransDaysBack.Location = New System.Drawing.Point(120, 64)
		Me.txtCacheTransDaysBack.MaxLength = 0
		Me.txtCacheTransDaysBack.Name = "txtCacheTransDaysBack"
		Me.txtCacheTransDaysBack.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCacheTransDaysBack.Size = New System.Drawing.Size(41, 20)
		Me.txtCacheTransDaysBack.TabIndex = 20
		Me.txtCacheTransDaysBack.Tag = "txtCacheTransDaysBack"
		Me.txtCacheTransDaysBack.Text = "120"
		Me.ToolTip1.SetToolTip(Me.txtCacheTransDaysBack, "If blank do all")
		'
		'chkCacheTransReportAutoLoad
		'
		Me.chkCacheTransReportAutoLoad.BackColor = System.Drawing.SystemColors.Control
		Me.chkCacheTransReportAutoLoad.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkCacheTransReportAutoLoad.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkCacheTransReportAutoLoad.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkCacheTransReportAutoLoad.Location = New System.Drawing.Point(8, 40)
		Me.chkCacheTransReportAutoLoad.Name = "chkCacheTransReportAutoLoad"
		Me.chkCacheTransReportAutoLoad.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkCacheTransReportAutoLoad.Size = New System.Drawing.Size(137, 17)
		Me.chkCacheTransReportAutoLoad.TabIndex = 18
		Me.chkCacheTransReportAutoLoad.Tag = "chkCacheTransReportAutoLoad"
		Me.chkCacheTransReportAutoLoad.Text = "Auto Load at StartUp"
		Me.ToolTip1.SetToolTip(Me.chkCacheTransReportAutoLoad, "(For Testing Only)")
		Me.chkCacheTransReportAutoLoad.UseVisualStyleBackColor = False
		'
		'dtpCacheTransDaysBack
		'
		Me.dtpCacheTransDaysBack.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me.dtpCacheTransDaysBack.Location = New System.Drawing.Point(120, 88)
		Me.dtpCacheTransDaysBack.Name = "dtpCacheTransDaysBack"
		Me.dtpCacheTransDaysBack.Size = New System.Drawing.Size(105, 20)
		Me.dtpCacheTransDaysBack.TabIndex = 19
		'
		'_lbl_0
		'
		Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
		Me._lbl_0.Location = New System.Drawing.Point(37, 122)
		Me._lbl_0.Name = "_lbl_0"
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.Size = New System.Drawing.Size(108, 15)
		Me._lbl_0.TabIndex = 36
		Me._lbl_0.Text = "Iteration (0 = none)"
		Me._lbl_0.Visible = False
		'
		'Label2
		'
		Me.Label2.BackColor = System.Drawing.SystemColors.Control
		Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label2.Location = New System.Drawing.Point(8, 64)
		Me.Label2.Name = "Label2"
		Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label2.Size = New System.Drawing.Size(97, 25)
		Me.Label2.TabIndex = 22
		Me.Label2.Tag = ""
		Me.Label2.Text = "Days back from Today"
		Me.ToolTip1.SetToolTip(Me.Label2, "Cache will be set from this many days back from today")
		'
		'Frame0
		'
		Me.Frame0.BackColor = System.Drawing.SystemColors.Control
		Me.Frame0.Controls.Add(Me.txtDebugLevel)
		Me.Frame0.Controls.Add(Me._lbl_90)
		Me.Frame0.Controls.Add(Me.txtDeleteDaysErrLog)
		Me.Frame0.Controls.Add(Me.txtDeleteDaysDebugErr)
		Me.Frame0.Controls.Add(Me.txtDeleteDays)
		Me.Frame0.Controls.Add(Me._lbl_29)
		Me.Frame0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame0.Location = New System.Drawing.Point(8, 248)
		Me.Frame0.Name = "Frame0"
		Me.Frame0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame0.Size = New System.Drawing.Size(191, 112)
		Me.Frame0.TabIndex = 7
		Me.Frame0.TabStop = False
		Me.Frame0.Text = "Delete Files after these days"
		Me.ToolTip1.SetToolTip(Me.Frame0, "The files will be deleted after these number of days")
		'
		'txtDeleteDaysErrLog
		'
		Me.txtDeleteDaysErrLog.AcceptsReturn = True
		Me.txtDeleteDaysErrLog.BackColor = System.Drawing.SystemColors.Window
		Me.txtDeleteDaysErrLog.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDeleteDaysErrLog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDeleteDaysErrLog.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDeleteDaysErrLog.Location = New System.Drawing.Point(144, 32)
		Me.txtDeleteDaysErrLog.MaxLength = 0
		Me.txtDeleteDaysErrLog.Name = "txtDeleteDaysErrLog"
		Me.txtDeleteDaysErrLog.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDeleteDaysErrLog.Size = New System.Drawing.Size(25, 20)
		Me.txtDeleteDaysErrLog.TabIndex = 10
		Me.txtDeleteDaysErrLog.Tag = "txtDeleteDaysErrLog"
		Me.txtDeleteDaysErrLog.Text = "30"
		Me.txtDeleteDaysErrLog.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtDeleteDaysDebugErr
		'
		Me.txtDeleteDaysDebugErr.AcceptsReturn = True
		Me.txtDeleteDaysDebugErr.BackColor = System.Drawing.SystemColors.Window
		Me.txtDeleteDaysDebugErr.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDeleteDaysDebugErr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDeleteDaysDebugErr.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDeleteDaysDebugErr.Location = New System.Drawing.Point(104, 32)
		Me.txtDeleteDaysDebugErr.MaxLength = 0
		Me.txtDeleteDaysDebugErr.Name = "txtDeleteDaysDebugErr"
		Me.txtDeleteDaysDebugErr.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDeleteDaysDebugErr.Size = New System.Drawing.Size(25, 20)
		Me.txtDeleteDaysDebugErr.TabIndex = 9
		Me.txtDeleteDaysDebugErr.Tag = "txtDeleteDaysDebugErr"
		Me.txtDeleteDaysDebugErr.Text = "30"
		Me.txtDeleteDaysDebugErr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'txtDeleteDays
		'
		Me.txtDeleteDays.AcceptsReturn = True
		Me.txtDeleteDays.BackColor = System.Drawing.SystemColors.Window
		Me.txtDeleteDays.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDeleteDays.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDeleteDays.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDeleteDays.Location = New System.Drawing.Point(40, 32)
		Me.txtDeleteDays.MaxLength = 0
		Me.txtDeleteDays.Name = "txtDeleteDays"
		Me.txtDeleteDays.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDeleteDays.Size = New System.Drawing.Size(25, 20)
		Me.txtDeleteDays.TabIndex = 8
		Me.txtDeleteDays.Tag = "txtDeleteDays"
		Me.txtDeleteDays.Text = "7"
		Me.txtDeleteDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'_lbl_29
		'
		Me._lbl_29.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_29.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_29.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_29.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_29, CType(29, Short))
		Me._lbl_29.Location = New System.Drawing.Point(8, 16)
		Me._lbl_29.Name = "_lbl_29"
		Me._lbl_29.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_29.Size = New System.Drawing.Size(161, 17)
		Me._lbl_29.TabIndex = 11
		Me._lbl_29.Text = "Transactions             Debug/Err"
		'
		'_txtTimeDiff_1
		'
		Me._txtTimeDiff_1.AcceptsReturn = True
		Me._txtTimeDiff_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtTimeDiff_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTimeDiff_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTimeDiff_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTimeDiff.SetIndex(Me._txtTimeDiff_1, CType(1, Short))
		Me._txtTimeDiff_1.Location = New System.Drawing.Point(16, 64)
		Me._txtTimeDiff_1.MaxLength = 0
		Me._txtTimeDiff_1.Name = "_txtTimeDiff_1"
		Me._txtTimeDiff_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTimeDiff_1.Size = New System.Drawing.Size(33, 20)
		Me._txtTimeDiff_1.TabIndex = 40
		Me._txtTimeDiff_1.Tag = "txtTimeDiff"
		Me.ToolTip1.SetToolTip(Me._txtTimeDiff_1, "GMT Time Difference from local time")
		'
		'_txtTimeDiff_20
		'
		Me._txtTimeDiff_20.AcceptsReturn = True
		Me._txtTimeDiff_20.BackColor = System.Drawing.SystemColors.Window
		Me._txtTimeDiff_20.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtTimeDiff_20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtTimeDiff_20.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtTimeDiff.SetIndex(Me._txtTimeDiff_20, CType(20, Short))
		Me._txtTimeDiff_20.Location = New System.Drawing.Point(16, 32)
		Me._txtTimeDiff_20.MaxLength = 0
		Me._txtTimeDiff_20.Name = "_txtTimeDiff_20"
		Me._txtTimeDiff_20.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtTimeDiff_20.Size = New System.Drawing.Size(33, 20)
		Me._txtTimeDiff_20.TabIndex = 15
		Me._txtTimeDiff_20.Tag = "txtTimeDiff"
		Me._txtTimeDiff_20.Text = "5"
		Me.ToolTip1.SetToolTip(Me._txtTimeDiff_20, "GMT Time Difference from local time")
		'
		'txtMaxRecSize
		'
		Me.txtMaxRecSize.AcceptsReturn = True
		Me.txtMaxRecSize.BackColor = System.Drawing.SystemColors.Window
		Me.txtMaxRecSize.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtMaxRecSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtMaxRecSize.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtMaxRecSize.Location = New System.Drawing.Point(17, 104)
		Me.txtMaxRecSize.MaxLength = 0
		Me.txtMaxRecSize.Name = "txtMaxRecSize"
		Me.txtMaxRecSize.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMaxRecSize.Size = New System.Drawing.Size(52, 20)
		Me.txtMaxRecSize.TabIndex = 52
		Me.txtMaxRecSize.Tag = "txtMaxRecSize"
		Me.txtMaxRecSize.Text = "2000"
		Me.ToolTip1.SetToolTip(Me.txtMaxRecSize, "GMT Time Difference from local time")
		'
		'grpDoneCtlCleanup
		'
		Me.grpDoneCtlCleanup.BackColor = System.Drawing.SystemColors.Control
		Me.grpDoneCtlCleanup.Controls.Add(Me.Label8)
		Me.grpDoneCtlCleanup.Controls.Add(Me.dtpDoneCtlCleanup)
		Me.grpDoneCtlCleanup.Controls.Add(Me.Label6)
		Me.grpDoneCtlCleanup.Controls.Add(Me.txtDoneCtlCleanupDays2Keep)
		Me.grpDoneCtlCleanup.Controls.Add(Me.txtDoneCtlCleanupDaysBetween)
		Me.grpDoneCtlCleanup.Controls.Add(Me.Label5)
		Me.grpDoneCtlCleanup.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grpDoneCtlCleanup.ForeColor = System.Drawing.SystemColors.ControlText
		Me.grpDoneCtlCleanup.Location = New System.Drawing.Point(208, 248)
		Me.grpDoneCtlCleanup.Name = "grpDoneCtlCleanup"
		Me.grpDoneCtlCleanup.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.grpDoneCtlCleanup.Size = New System.Drawing.Size(217, 73)
		Me.grpDoneCtlCleanup.TabIndex = 51
		Me.grpDoneCtlCleanup.TabStop = False
		Me.grpDoneCtlCleanup.Text = "Auto Done Ctl Cleanup"
		Me.ToolTip1.SetToolTip(Me.grpDoneCtlCleanup, "The files will be deleted after these number of days")
		'
		'Label8
		'
		Me.Label8.AutoSize = True
		Me.Label8.BackColor = System.Drawing.SystemColors.Control
		Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label8.Location = New System.Drawing.Point(14, 52)
		Me.Label8.Name = "Label8"
		Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label8.Size = New System.Drawing.Size(28, 14)
		Me.Label8.TabIndex = 21
		Me.Label8.Text = "Last"
		'
		'dtpDoneCtlCleanup
		'
		Me.dtpDoneCtlCleanup.CustomFormat = "yyyy-MM-dd HH:mm:ss"
		Me.dtpDoneCtlCleanup.Format = System.Windows.Forms.DateTimePickerFormat.Custom
		Me.dtpDoneCtlCleanup.Location = New System.Drawing.Point(64, 46)
		Me.dtpDoneCtlCleanup.Name = "dtpDoneCtlCleanup"
		Me.dtpDoneCtlCleanup.Size = New System.Drawing.Size(143, 20)
		Me.dtpDoneCtlCleanup.TabIndex = 20
		Me.dtpDoneCtlCleanup.Value = New Date(2013, 11, 7, 0, 0, 0, 0)
		'
		'Label6
		'
		Me.Label6.AutoSize = True
		Me.Label6.BackColor = System.Drawing.SystemColors.Control
		Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label6.Location = New System.Drawing.Point(133, 16)
		Me.Label6.Name = "Label6"
		Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label6.Size = New System.Drawing.Size(82, 14)
		Me.Label6.TabIndex = 12
		Me.Label6.Text = "Key last # days"
		Me.ToolTip1.SetToolTip(Me.Label6, "Keep only the dates this number of days back older to be deleted")
		'
		'txtDoneCtlCleanupDays2Keep
		'
		Me.txtDoneCtlCleanupDays2Keep.AcceptsReturn = True
		Me.txtDoneCtlCleanupDays2Keep.BackColor = System.Drawing.SystemColors.Window
		Me.txtDoneCtlCleanupDays2Keep.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDoneCtlCleanupDays2Keep.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDoneCtlCleanupDays2Keep.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDoneCtlCleanupDays2Keep.Location = New System.Drawing.Point(144, 29)
		Me.txtDoneCtlCleanupDays2Keep.MaxLength = 0
		Me.txtDoneCtlCleanupDays2Keep.Name = "txtDoneCtlCleanupDays2Keep"
		Me.txtDoneCtlCleanupDays2Keep.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDoneCtlCleanupDays2Keep.Size = New System.Drawing.Size(25, 20)
		Me.txtDoneCtlCleanupDays2Keep.TabIndex = 9
		Me.txtDoneCtlCleanupDays2Keep.Tag = "txtDoneCtlCleanupDays2Keep"
		Me.txtDoneCtlCleanupDays2Keep.Text = "90"
		Me.txtDoneCtlCleanupDays2Keep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.txtDoneCtlCleanupDays2Keep, "Keep only the dates this number of days back older to be deleted")
		'
		'txtDoneCtlCleanupDaysBetween
		'
		Me.txtDoneCtlCleanupDaysBetween.AcceptsReturn = True
		Me.txtDoneCtlCleanupDaysBetween.BackColor = System.Drawing.SystemColors.Window
		Me.txtDoneCtlCleanupDaysBetween.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDoneCtlCleanupDaysBetween.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDoneCtlCleanupDaysBetween.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDoneCtlCleanupDaysBetween.Location = New System.Drawing.Point(33, 29)
		Me.txtDoneCtlCleanupDaysBetween.MaxLength = 0
		Me.txtDoneCtlCleanupDaysBetween.Name = "txtDoneCtlCleanupDaysBetween"
		Me.txtDoneCtlCleanupDaysBetween.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDoneCtlCleanupDaysBetween.Size = New System.Drawing.Size(25, 20)
		Me.txtDoneCtlCleanupDaysBetween.TabIndex = 8
		Me.txtDoneCtlCleanupDaysBetween.Tag = "txtDoneCtlCleanupDaysBetween"
		Me.txtDoneCtlCleanupDaysBetween.Text = "90"
		Me.txtDoneCtlCleanupDaysBetween.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.ToolTip1.SetToolTip(Me.txtDoneCtlCleanupDaysBetween, "Number of days between checking")
		'
		'Label5
		'
		Me.Label5.AutoSize = True
		Me.Label5.BackColor = System.Drawing.SystemColors.Control
		Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label5.Location = New System.Drawing.Point(8, 16)
		Me.Label5.Name = "Label5"
		Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label5.Size = New System.Drawing.Size(114, 14)
		Me.Label5.TabIndex = 11
		Me.Label5.Text = "Cleanup Every # Days"
		Me.ToolTip1.SetToolTip(Me.Label5, "Number of days between checking")
		'
		'chkInterfaceCachingEnabled
		'
		Me.chkInterfaceCachingEnabled.BackColor = System.Drawing.SystemColors.Control
		Me.chkInterfaceCachingEnabled.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkInterfaceCachingEnabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkInterfaceCachingEnabled.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkInterfaceCachingEnabled.Location = New System.Drawing.Point(527, 280)
		Me.chkInterfaceCachingEnabled.Name = "chkInterfaceCachingEnabled"
		Me.chkInterfaceCachingEnabled.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkInterfaceCachingEnabled.Size = New System.Drawing.Size(153, 16)
		Me.chkInterfaceCachingEnabled.TabIndex = 52
		Me.chkInterfaceCachingEnabled.Tag = "chkInterfaceCachingEnabled"
		Me.chkInterfaceCachingEnabled.Text = "Interfacing Caching Enabled (Lists)"
		Me.ToolTip1.SetToolTip(Me.chkInterfaceCachingEnabled, "Uses a file instead of an Interface Query to get intial lists for Customers, Vend" & _
				"ors, and Items. Not all interfaces support this.  (Platinum Edition or Better)")
		Me.chkInterfaceCachingEnabled.UseVisualStyleBackColor = False
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 24)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 2
		Me.SSTab1.Size = New System.Drawing.Size(825, 457)
		Me.SSTab1.TabIndex = 5
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(817, 431)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Performance"
		Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
		'
		'_fraBase_0
		'
		Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_0.Controls.Add(Me.chkInterfaceCachingEnabled)
		Me._fraBase_0.Controls.Add(Me.grpDoneCtlCleanup)
		Me._fraBase_0.Controls.Add(Me.GroupBox1)
		Me._fraBase_0.Controls.Add(Me.txtTest)
		Me._fraBase_0.Controls.Add(Me.chkSkipIncludeRet)
		Me._fraBase_0.Controls.Add(Me._Frame9_1)
		Me._fraBase_0.Controls.Add(Me.Frame0)
		Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
		Me._fraBase_0.Location = New System.Drawing.Point(16, 11)
		Me._fraBase_0.Name = "_fraBase_0"
		Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_0.Size = New System.Drawing.Size(785, 417)
		Me._fraBase_0.TabIndex = 6
		Me._fraBase_0.TabStop = False
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.txtDebugErrMaxRetrySec)
		Me.GroupBox1.Controls.Add(Me.Label9)
		Me.GroupBox1.Controls.Add(Me.txtDebugErrMaxRetryPer)
		Me.GroupBox1.Controls.Add(Me.Label10)
		Me.GroupBox1.Controls.Add(Me.Label4)
		Me.GroupBox1.Controls.Add(Me.txtFileRetrySleepSecs)
		Me.GroupBox1.Controls.Add(Me.Label7)
		Me.GroupBox1.Controls.Add(Me.txtFileRetryMax)
		Me.GroupBox1.Location = New System.Drawing.Point(205, 327)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(556, 66)
		Me.GroupBox1.TabIndex = 50
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Control File Retries"
		'
		'txtDebugErrMaxRetrySec
		'
		Me.txtDebugErrMaxRetrySec.AcceptsReturn = True
		Me.txtDebugErrMaxRetrySec.BackColor = System.Drawing.SystemColors.Window
		Me.txtDebugErrMaxRetrySec.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDebugErrMaxRetrySec.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDebugErrMaxRetrySec.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDebugErrMaxRetrySec.Location = New System.Drawing.Point(525, 37)
		Me.txtDebugErrMaxRetrySec.MaxLength = 0
		Me.txtDebugErrMaxRetrySec.Name = "txtDebugErrMaxRetrySec"
		Me.txtDebugErrMaxRetrySec.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDebugErrMaxRetrySec.Size = New System.Drawing.Size(25, 20)
		Me.txtDebugErrMaxRetrySec.TabIndex = 106
		Me.txtDebugErrMaxRetrySec.Tag = "txtDebugErrMaxRetrySec"
		Me.txtDebugErrMaxRetrySec.Text = "1"
		Me.txtDebugErrMaxRetrySec.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label9
		'
		Me.Label9.AutoSize = True
		Me.Label9.BackColor = System.Drawing.SystemColors.Control
		Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label9.Location = New System.Drawing.Point(382, 19)
		Me.Label9.Name = "Label9"
		Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label9.Size = New System.Drawing.Size(142, 28)
		Me.Label9.TabIndex = 105
		Me.Label9.Text = "Debug File Base " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Time x retry per occurrance"
		'
		'txtDebugErrMaxRetryPer
		'
		Me.txtDebugErrMaxRetryPer.AcceptsReturn = True
		Me.txtDebugErrMaxRetryPer.BackColor = System.Drawing.SystemColors.Window
		Me.txtDebugErrMaxRetryPer.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDebugErrMaxRetryPer.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDebugErrMaxRetryPer.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDebugErrMaxRetryPer.Location = New System.Drawing.Point(339, 37)
		Me.txtDebugErrMaxRetryPer.MaxLength = 0
		Me.txtDebugErrMaxRetryPer.Name = "txtDebugErrMaxRetryPer"
		Me.txtDebugErrMaxRetryPer.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDebugErrMaxRetryPer.Size = New System.Drawing.Size(25, 20)
		Me.txtDebugErrMaxRetryPer.TabIndex = 103
		Me.txtDebugErrMaxRetryPer.Tag = "txtDebugErrMaxRetryPer"
		Me.txtDebugErrMaxRetryPer.Text = "5"
		Me.txtDebugErrMaxRetryPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		'
		'Label10
		'
		Me.Label10.AutoSize = True
		Me.Label10.BackColor = System.Drawing.SystemColors.Control
		Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label10.Location = New System.Drawing.Point(256, 19)
		Me.Label10.Name = "Label10"
		Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label10.Size = New System.Drawing.Size(120, 28)
		Me.Label10.TabIndex = 104
		Me.Label10.Text = "Debug File Max Retries " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Per Occurrance"
		'
		'Label4
		'
		Me.Label4.AutoSize = True
		Me.Label4.BackColor = System.Drawing.SystemColors.Control
		Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label4.Location = New System.Drawing.Point(126, 19)
		Me.Label4.Name = "Label4"
		Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label4.Size = New System.Drawing.Size(110, 14)
		Me.Label4.TabIndex = 102
		Me.Label4.Text = "File Retry Sleep Secs"
		'
		'txtFileRetrySleepSecs
		'
		Me.txtFileRetrySleepSecs.Location = New System.Drawing.Point(129, 39)
		Me.txtFileRetrySleepSecs.Name = "txtFileRetrySleepSecs"
		Me.txtFileRetrySleepSecs.Size = New System.Drawing.Size(56, 20)
		Me.txtFileRetrySleepSecs.TabIndex = 101
		Me.txtFileRetrySleepSecs.Tag = "txtFileRetrySleepSecs"
		Me.txtFileRetrySleepSecs.Text = "10"
		'
		'Label7
		'
		Me.Label7.AutoSize = True
		Me.Label7.BackColor = System.Drawing.SystemColors.Control
		Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label7.Location = New System.Drawing.Point(15, 19)
		Me.Label7.Name = "Label7"
		Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label7.Size = New System.Drawing.Size(83, 14)
		Me.Label7.TabIndex = 100
		Me.Label7.Text = "File Retry Count"
		'
		'txtFileRetryMax
		'
		Me.txtFileRetryMax.Location = New System.Drawing.Point(18, 39)
		Me.txtFileRetryMax.Name = "txtFileRetryMax"
		Me.txtFileRetryMax.Size = New System.Drawing.Size(56, 20)
		Me.txtFileRetryMax.TabIndex = 99
		Me.txtFileRetryMax.Tag = "txtFileRetryMax"
		Me.txtFileRetryMax.Text = "4"
		'
		'txtTest
		'
		Me.txtTest.Location = New System.Drawing.Point(16, 391)
		Me.txtTest.Name = "txtTest"
		Me.txtTest.Size = New System.Drawing.Size(87, 20)
		Me.txtTest.TabIndex = 49
		Me.txtTest.Tag = "txtTest\(For Testing Only)"
		Me.txtTest.Text = "Test"
		'
		'_Frame9_1
		'
		Me._Frame9_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame9_1.Controls.Add(Me.fraPerformanceLists)
		Me._Frame9_1.Controls.Add(Me.fraCacheTrans)
		Me._Frame9_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame9_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame9.SetIndex(Me._Frame9_1, CType(1, Short))
		Me._Frame9_1.Location = New System.Drawing.Point(8, 16)
		Me._Frame9_1.Name = "_Frame9_1"
		Me._Frame9_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame9_1.Size = New System.Drawing.Size(769, 225)
		Me._Frame9_1.TabIndex = 12
		Me._Frame9_1.TabStop = False
		Me._Frame9_1.Text = "Performance Features"
		'
		'fraPerformanceLists
		'
		Me.fraPerformanceLists.BackColor = System.Drawing.SystemColors.Control
		Me.fraPerformanceLists.Controls.Add(Me.chkItemsInRepFile)
		Me.fraPerformanceLists.Controls.Add(Me.chkCacheDeltaQuery)
		Me.fraPerformanceLists.Controls.Add(Me.chkCacheItems)
		Me.fraPerformanceLists.Controls.Add(Me.chkCacheCustomers)
		Me.fraPerformanceLists.Controls.Add(Me.chkCacheVendors)
		Me.fraPerformanceLists.Controls.Add(Me.txtIterationMax)
		Me.fraPerformanceLists.Controls.Add(Me._Frame2_4)
		Me.fraPerformanceLists.Controls.Add(Me.chkBypassItemQuery)
		Me.fraPerformanceLists.Controls.Add(Me.chkBypassCustomerQuery)
		Me.fraPerformanceLists.Controls.Add(Me.chkBypassVendorQuery)
		Me.fraPerformanceLists.Controls.Add(Me.chkCachingEnabled)
		Me.fraPerformanceLists.Controls.Add(Me.txtCacheFN)
		Me.fraPerformanceLists.Controls.Add(Me._lbl_57)
		Me.fraPerformanceLists.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraPerformanceLists.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPerformanceLists.Location = New System.Drawing.Point(8, 16)
		Me.fraPerformanceLists.Name = "fraPerformanceLists"
		Me.fraPerformanceLists.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraPerformanceLists.Size = New System.Drawing.Size(409, 203)
		Me.fraPerformanceLists.TabIndex = 23
		Me.fraPerformanceLists.TabStop = False
		Me.fraPerformanceLists.Text = "QBPOS Lists (i.e. Customers, Items, Vendors)"
		'
		'chkItemsInRepFile
		'
		Me.chkItemsInRepFile.AutoSize = True
		Me.chkItemsInRepFile.Location = New System.Drawing.Point(11, 181)
		Me.chkItemsInRepFile.Name = "chkItemsInRepFile"
		Me.chkItemsInRepFile.Size = New System.Drawing.Size(136, 18)
		Me.chkItemsInRepFile.TabIndex = 48
		Me.chkItemsInRepFile.Tag = "chkItemsInRepFile"
		Me.chkItemsInRepFile.Text = "Check Items In Rep File"
		Me.chkItemsInRepFile.UseVisualStyleBackColor = True
		'
		'txtIterationMax
		'
		Me.txtIterationMax.AcceptsReturn = True
		Me.txtIterationMax.BackColor = System.Drawing.SystemColors.Window
		Me.txtIterationMax.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtIterationMax.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtIterationMax.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtIterationMax.Location = New System.Drawing.Point(209, 37)
		Me.txtIterationMax.MaxLength = 0
		Me.txtIterationMax.Name = "txtIterationMax"
		Me.txtIterationMax.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtIterationMax.Size = New System.Drawing.Size(41, 20)
		Me.txtIterationMax.TabIndex = 33
		Me.txtIterationMax.Tag = "txtIterationMax"
		Me.txtIterationMax.Text = "300"
		'
		'txtCacheFN
		'
		Me.txtCacheFN.AcceptsReturn = True
		Me.txtCacheFN.BackColor = System.Drawing.SystemColors.Window
		Me.txtCacheFN.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtCacheFN.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtCacheFN.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtCacheFN.Location = New System.Drawing.Point(8, 144)
		Me.txtCacheFN.MaxLength = 0
		Me.txtCacheFN.Name = "txtCacheFN"
		Me.txtCacheFN.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtCacheFN.Size = New System.Drawing.Size(161, 20)
		Me.txtCacheFN.TabIndex = 24
		Me.txtCacheFN.Tag = "txtCacheFN"
		Me.txtCacheFN.Text = "LorveTorCache.iif"
		'
		'_lbl_57
		'
		Me._lbl_57.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_57.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_57.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_57.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_57, CType(57, Short))
		Me._lbl_57.Location = New System.Drawing.Point(156, 21)
		Me._lbl_57.Name = "_lbl_57"
		Me._lbl_57.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_57.Size = New System.Drawing.Size(102, 21)
		Me._lbl_57.TabIndex = 34
		Me._lbl_57.Text = "Iteration (0 = none)"
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(817, 431)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Environment / Localization"
		Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
		'
		'_fraBase_1
		'
		Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_1.Controls.Add(Me.fraDateTime)
		Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
		Me._fraBase_1.Location = New System.Drawing.Point(3, 3)
		Me._fraBase_1.Name = "_fraBase_1"
		Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_1.Size = New System.Drawing.Size(811, 425)
		Me._fraBase_1.TabIndex = 13
		Me._fraBase_1.TabStop = False
		'
		'fraDateTime
		'
		Me.fraDateTime.BackColor = System.Drawing.SystemColors.Control
		Me.fraDateTime.Controls.Add(Me.txtLastDateTimeNowLessSecs)
		Me.fraDateTime.Controls.Add(Me._txtTimeDiff_1)
		Me.fraDateTime.Controls.Add(Me._txtTimeDiff_20)
		Me.fraDateTime.Controls.Add(Me._lbl_16)
		Me.fraDateTime.Controls.Add(Me._Label1_1)
		Me.fraDateTime.Controls.Add(Me._Label1_0)
		Me.fraDateTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraDateTime.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraDateTime.Location = New System.Drawing.Point(16, 24)
		Me.fraDateTime.Name = "fraDateTime"
		Me.fraDateTime.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraDateTime.Size = New System.Drawing.Size(209, 153)
		Me.fraDateTime.TabIndex = 14
		Me.fraDateTime.TabStop = False
		Me.fraDateTime.Text = "Date Time"
		'
		'txtLastDateTimeNowLessSecs
		'
		Me.txtLastDateTimeNowLessSecs.AcceptsReturn = True
		Me.txtLastDateTimeNowLessSecs.BackColor = System.Drawing.SystemColors.Window
		Me.txtLastDateTimeNowLessSecs.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtLastDateTimeNowLessSecs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtLastDateTimeNowLessSecs.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtLastDateTimeNowLessSecs.Location = New System.Drawing.Point(104, 96)
		Me.txtLastDateTimeNowLessSecs.MaxLength = 0
		Me.txtLastDateTimeNowLessSecs.Name = "txtLastDateTimeNowLessSecs"
		Me.txtLastDateTimeNowLessSecs.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLastDateTimeNowLessSecs.Size = New System.Drawing.Size(49, 20)
		Me.txtLastDateTimeNowLessSecs.TabIndex = 43
		Me.txtLastDateTimeNowLessSecs.Tag = "txtLastDateTimeNowLessSecs"
		Me.txtLastDateTimeNowLessSecs.Text = "2"
		'
		'_lbl_16
		'
		Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_16, CType(16, Short))
		Me._lbl_16.Location = New System.Drawing.Point(16, 88)
		Me._lbl_16.Name = "_lbl_16"
		Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_16.Size = New System.Drawing.Size(81, 33)
		Me._lbl_16.TabIndex = 42
		Me._lbl_16.Text = "Last Date Time less (seconds) ="
		'
		'_Label1_1
		'
		Me._Label1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_1, CType(1, Short))
		Me._Label1_1.Location = New System.Drawing.Point(64, 64)
		Me._Label1_1.Name = "_Label1_1"
		Me._Label1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_1.Size = New System.Drawing.Size(113, 17)
		Me._Label1_1.TabIndex = 41
		Me._Label1_1.Text = "Store Time Difference"
		'
		'_Label1_0
		'
		Me._Label1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Label1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Label1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Label1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label1.SetIndex(Me._Label1_0, CType(0, Short))
		Me._Label1_0.Location = New System.Drawing.Point(64, 32)
		Me._Label1_0.Name = "_Label1_0"
		Me._Label1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Label1_0.Size = New System.Drawing.Size(113, 17)
		Me._Label1_0.TabIndex = 16
		Me._Label1_0.Text = "GMT Time Difference"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(817, 431)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Misc"
		Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
		'
		'_fraBase_2
		'
		Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_2.Controls.Add(Me.chkUploadDontAllowNeg)
		Me._fraBase_2.Controls.Add(Me.chkSysTrayNotifies)
		Me._fraBase_2.Controls.Add(Me.chkQBPOSCertAutoA)
		Me._fraBase_2.Controls.Add(Me.txtMaxRecSize)
		Me._fraBase_2.Controls.Add(Me.Label3)
		Me._fraBase_2.Controls.Add(Me.chkDontDoItemLens)
		Me._fraBase_2.Controls.Add(Me.chkUseSepFileForNextNos)
		Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_2, CType(2, Short))
		Me._fraBase_2.Location = New System.Drawing.Point(3, 11)
		Me._fraBase_2.Name = "_fraBase_2"
		Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_2.Size = New System.Drawing.Size(811, 420)
		Me._fraBase_2.TabIndex = 49
		Me._fraBase_2.TabStop = False
		'
		'chkUploadDontAllowNeg
		'
		Me.chkUploadDontAllowNeg.AutoSize = True
		Me.chkUploadDontAllowNeg.Location = New System.Drawing.Point(17, 186)
		Me.chkUploadDontAllowNeg.Name = "chkUploadDontAllowNeg"
		Me.chkUploadDontAllowNeg.Size = New System.Drawing.Size(286, 18)
		Me.chkUploadDontAllowNeg.TabIndex = 56
		Me.chkUploadDontAllowNeg.Tag = "chkUploadDontAllowNeg"
		Me.chkUploadDontAllowNeg.Text = "Upload items Exclusions - Don't Allow Negative values"
		Me.chkUploadDontAllowNeg.UseVisualStyleBackColor = True
		'
		'chkSysTrayNotifies
		'
		Me.chkSysTrayNotifies.AutoSize = True
		Me.chkSysTrayNotifies.Location = New System.Drawing.Point(365, 87)
		Me.chkSysTrayNotifies.Name = "chkSysTrayNotifies"
		Me.chkSysTrayNotifies.Size = New System.Drawing.Size(165, 18)
		Me.chkSysTrayNotifies.TabIndex = 55
		Me.chkSysTrayNotifies.Tag = "chkSysTrayNotifies"
		Me.chkSysTrayNotifies.Text = "Update SysTray with activity"
		Me.chkSysTrayNotifies.UseVisualStyleBackColor = True
		Me.chkSysTrayNotifies.Visible = False
		'
		'chkQBPOSCertAutoA
		'
		Me.chkQBPOSCertAutoA.AutoSize = True
		Me.chkQBPOSCertAutoA.Location = New System.Drawing.Point(365, 24)
		Me.chkQBPOSCertAutoA.Name = "chkQBPOSCertAutoA"
		Me.chkQBPOSCertAutoA.Size = New System.Drawing.Size(209, 18)
		Me.chkQBPOSCertAutoA.TabIndex = 54
		Me.chkQBPOSCertAutoA.Tag = "chkQBPOSCertAutoA"
		Me.chkQBPOSCertAutoA.Text = "Auto Answer the Authorization with A"
		Me.chkQBPOSCertAutoA.UseVisualStyleBackColor = True
		Me.chkQBPOSCertAutoA.Visible = False
		'
		'Label3
		'
		Me.Label3.BackColor = System.Drawing.SystemColors.Control
		Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
		Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Label3.Location = New System.Drawing.Point(88, 107)
		Me.Label3.Name = "Label3"
		Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Label3.Size = New System.Drawing.Size(113, 17)
		Me.Label3.TabIndex = 53
		Me.Label3.Text = "Max Record Size"
		'
		'chkDontDoItemLens
		'
		Me.chkDontDoItemLens.AutoSize = True
		Me.chkDontDoItemLens.Location = New System.Drawing.Point(16, 63)
		Me.chkDontDoItemLens.Name = "chkDontDoItemLens"
		Me.chkDontDoItemLens.Size = New System.Drawing.Size(142, 18)
		Me.chkDontDoItemLens.TabIndex = 51
		Me.chkDontDoItemLens.Tag = "chkDontDoItemLens"
		Me.chkDontDoItemLens.Text = "Don't Do Item Len Check"
		Me.chkDontDoItemLens.UseVisualStyleBackColor = True
		Me.chkDontDoItemLens.Visible = False
		'
		'chkUseSepFileForNextNos
		'
		Me.chkUseSepFileForNextNos.BackColor = System.Drawing.SystemColors.Control
		Me.chkUseSepFileForNextNos.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkUseSepFileForNextNos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkUseSepFileForNextNos.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkUseSepFileForNextNos.Location = New System.Drawing.Point(16, 24)
		Me.chkUseSepFileForNextNos.Name = "chkUseSepFileForNextNos"
		Me.chkUseSepFileForNextNos.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkUseSepFileForNextNos.Size = New System.Drawing.Size(185, 17)
		Me.chkUseSepFileForNextNos.TabIndex = 50
		Me.chkUseSepFileForNextNos.Tag = "chkUseSepFileForNextNos"
		Me.chkUseSepFileForNextNos.Text = "Use Separate File for Next #s"
		Me.chkUseSepFileForNextNos.UseVisualStyleBackColor = False
		'
		'cmdSaveSettings
		'
		Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSettings.Location = New System.Drawing.Point(839, 200)
		Me.cmdSaveSettings.Name = "cmdSaveSettings"
		Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveSettings.Size = New System.Drawing.Size(82, 61)
		Me.cmdSaveSettings.TabIndex = 4
		Me.cmdSaveSettings.Text = "Save Settings"
		Me.cmdSaveSettings.UseVisualStyleBackColor = False
		'
		'cmdReturn
		'
		Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReturn.CausesValidation = False
		Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReturn.Location = New System.Drawing.Point(839, 86)
		Me.cmdReturn.Name = "cmdReturn"
		Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReturn.Size = New System.Drawing.Size(82, 62)
		Me.cmdReturn.TabIndex = 3
		Me.cmdReturn.Text = "Return (Don't save Settings)"
		Me.cmdReturn.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(839, 8)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(82, 55)
		Me.cmdClose.TabIndex = 2
		Me.cmdClose.Text = "Close (Save Settings)"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'lblMsg
		'
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.Color.Red
		Me.lblMsg.Location = New System.Drawing.Point(8, 496)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(897, 33)
		Me.lblMsg.TabIndex = 1
		'
		'lblCopyRight
		'
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(8, 552)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(849, 17)
		Me.lblCopyRight.TabIndex = 0
		Me.lblCopyRight.Text = "Label1"
		'
		'chkINIRead
		'
		Me.chkINIRead.AutoSize = True
		Me.chkINIRead.Location = New System.Drawing.Point(658, 23)
		Me.chkINIRead.Name = "chkINIRead"
		Me.chkINIRead.Size = New System.Drawing.Size(79, 18)
		Me.chkINIRead.TabIndex = 6
		Me.chkINIRead.Text = "chkINIREad"
		Me.chkINIRead.UseVisualStyleBackColor = True
		Me.chkINIRead.Visible = False
		'
		'txtDebugLevel
		'
		Me.txtDebugLevel.AcceptsReturn = True
		Me.txtDebugLevel.BackColor = System.Drawing.SystemColors.Window
		Me.txtDebugLevel.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtDebugLevel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtDebugLevel.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtDebugLevel.Location = New System.Drawing.Point(104, 86)
		Me.txtDebugLevel.MaxLength = 0
		Me.txtDebugLevel.Name = "txtDebugLevel"
		Me.txtDebugLevel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtDebugLevel.Size = New System.Drawing.Size(31, 20)
		Me.txtDebugLevel.TabIndex = 27
		Me.txtDebugLevel.Tag = "txtDebugLevel"
		Me.txtDebugLevel.Text = "5"
		Me.ToolTip1.SetToolTip(Me.txtDebugLevel, "(For Testing Only)")
		'
		'_lbl_90
		'
		Me._lbl_90.AutoSize = True
		Me._lbl_90.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_90.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_90.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_90.ForeColor = System.Drawing.SystemColors.ControlText
		Me._lbl_90.Location = New System.Drawing.Point(101, 69)
		Me._lbl_90.Name = "_lbl_90"
		Me._lbl_90.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_90.Size = New System.Drawing.Size(67, 14)
		Me._lbl_90.TabIndex = 28
		Me._lbl_90.Text = "Debug Level"
		'
		'frmSettingsBase
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(928, 582)
		Me.Controls.Add(Me.chkINIRead)
		Me.Controls.Add(Me.SSTab1)
		Me.Controls.Add(Me.cmdSaveSettings)
		Me.Controls.Add(Me.cmdReturn)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.lblMsg)
		Me.Controls.Add(Me.lblCopyRight)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 30)
		Me.Name = "frmSettingsBase"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Basic Settings"
		Me._Frame2_4.ResumeLayout(False)
		Me.fraCacheTrans.ResumeLayout(False)
		Me.fraCacheTrans.PerformLayout()
		Me.Frame0.ResumeLayout(False)
		Me.Frame0.PerformLayout()
		Me.grpDoneCtlCleanup.ResumeLayout(False)
		Me.grpDoneCtlCleanup.PerformLayout()
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._fraBase_0.ResumeLayout(False)
		Me._fraBase_0.PerformLayout()
		Me.GroupBox1.ResumeLayout(False)
		Me.GroupBox1.PerformLayout()
		Me._Frame9_1.ResumeLayout(False)
		Me.fraPerformanceLists.ResumeLayout(False)
		Me.fraPerformanceLists.PerformLayout()
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._fraBase_1.ResumeLayout(False)
		Me.fraDateTime.ResumeLayout(False)
		Me.fraDateTime.PerformLayout()
		Me._SSTab1_TabPage2.ResumeLayout(False)
		Me._fraBase_2.ResumeLayout(False)
		Me._fraBase_2.PerformLayout()
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Frame9, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.optItemQuery, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTimeDiff, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
End Class
