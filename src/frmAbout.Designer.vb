<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
	Public WithEvents cmdHelpSupport As System.Windows.Forms.Button
	Public WithEvents cmdOK As System.Windows.Forms.Button
	Public WithEvents cmdSysInfo As System.Windows.Forms.Button
	Public WithEvents lblCompany As System.Windows.Forms.Label
	Public WithEvents LblCopyright As System.Windows.Forms.Label
	Public WithEvents _Line1_1 As System.Windows.Forms.Label
	Public WithEvents lblDescription As System.Windows.Forms.Label
	Public WithEvents lblTitle As System.Windows.Forms.Label
	Public WithEvents _Line1_0 As System.Windows.Forms.Label
	Public WithEvents lblVersion As System.Windows.Forms.Label
	Public WithEvents lblDisclaimer As System.Windows.Forms.Label
	Public WithEvents Line1 As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpIP = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.labThisWorkStationsIPNo = New System.Windows.Forms.Label
        Me.lblThisWorkStationsIPNoPrev = New System.Windows.Forms.Label
        Me.lblThisWorkStationsIPNo = New System.Windows.Forms.Label
        Me.cmdHelpSupport = New System.Windows.Forms.Button
        Me.cmdOK = New System.Windows.Forms.Button
        Me.cmdSysInfo = New System.Windows.Forms.Button
        Me.lblCompany = New System.Windows.Forms.Label
        Me.LblCopyright = New System.Windows.Forms.Label
        Me._Line1_1 = New System.Windows.Forms.Label
        Me.lblDescription = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me._Line1_0 = New System.Windows.Forms.Label
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblDisclaimer = New System.Windows.Forms.Label
        Me.Line1 = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblWorkingFolder = New System.Windows.Forms.Label
        Me.lblExeFolder = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.grpWindowsReg = New System.Windows.Forms.GroupBox
        Me.txtRegisteredOrg = New System.Windows.Forms.TextBox
        Me.txtRegisteredOwner = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.grpQBPOSInfo = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtQBFinCompany = New System.Windows.Forms.TextBox
        Me.txtQBCompanyPath = New System.Windows.Forms.TextBox
        Me.txtQBVer = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtQBFinCompanyPath = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtQBCompnayName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ssTab1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me._SStab_Addendums = New System.Windows.Forms.TabPage
        Me.Panel5 = New System.Windows.Forms.Panel
        Me._cmdAddendum_21 = New System.Windows.Forms.Button
        Me._cmdAddendum_20 = New System.Windows.Forms.Button
        Me._cmdAddendum_19 = New System.Windows.Forms.Button
        Me._cmdAddendum_18 = New System.Windows.Forms.Button
        Me._cmdAddendum_17 = New System.Windows.Forms.Button
        Me._cmdAddendum_14 = New System.Windows.Forms.Button
        Me._cmdAddendum_16 = New System.Windows.Forms.Button
        Me._cmdAddendum_15 = New System.Windows.Forms.Button
        Me._cmdAddendum_11 = New System.Windows.Forms.Button
        Me._cmdAddendum_13 = New System.Windows.Forms.Button
        Me._cmdAddendum_10 = New System.Windows.Forms.Button
        Me._cmdAddendum_8 = New System.Windows.Forms.Button
        Me._cmdAddendum_9 = New System.Windows.Forms.Button
        Me._cmdAddendum_7 = New System.Windows.Forms.Button
        Me._cmdAddendum_5 = New System.Windows.Forms.Button
        Me._cmdAddendum_6 = New System.Windows.Forms.Button
        Me._cmdAddendum_4 = New System.Windows.Forms.Button
        Me._cmdAddendum_12 = New System.Windows.Forms.Button
        Me._cmdAddendum_3 = New System.Windows.Forms.Button
        Me._cmdAddendum_2 = New System.Windows.Forms.Button
        Me._cmdAddendum_1 = New System.Windows.Forms.Button
        Me._cmdAddendum_0 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblMsg = New System.Windows.Forms.Label
        Me.grpIP.SuspendLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWindowsReg.SuspendLayout()
        Me.grpQBPOSInfo.SuspendLayout()
        Me.ssTab1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me._SStab_Addendums.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpIP
        '
        Me.grpIP.Controls.Add(Me.Label9)
        Me.grpIP.Controls.Add(Me.labThisWorkStationsIPNo)
        Me.grpIP.Controls.Add(Me.lblThisWorkStationsIPNoPrev)
        Me.grpIP.Controls.Add(Me.lblThisWorkStationsIPNo)
        Me.grpIP.Location = New System.Drawing.Point(17, 344)
        Me.grpIP.Name = "grpIP"
        Me.grpIP.Size = New System.Drawing.Size(273, 78)
        Me.grpIP.TabIndex = 71
        Me.grpIP.TabStop = False
        Me.grpIP.Text = "Your IP#"
        Me.ToolTip1.SetToolTip(Me.grpIP, "Your current and prev ip#s - Double Click to copy current into Clipboard for Past" & _
                "ing")
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(127, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(49, 14)
        Me.Label9.TabIndex = 17
        Me.Label9.Tag = "lblThisWorkStationsIPNoPrev"
        Me.Label9.Text = "Previous"
        Me.ToolTip1.SetToolTip(Me.Label9, "Your Previous Workstations IP#. Double Click on it to copy into clipboard then yo" & _
                "u can paste it.")
        '
        'labThisWorkStationsIPNo
        '
        Me.labThisWorkStationsIPNo.AutoSize = True
        Me.labThisWorkStationsIPNo.BackColor = System.Drawing.SystemColors.Control
        Me.labThisWorkStationsIPNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.labThisWorkStationsIPNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labThisWorkStationsIPNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labThisWorkStationsIPNo.Location = New System.Drawing.Point(6, 16)
        Me.labThisWorkStationsIPNo.Name = "labThisWorkStationsIPNo"
        Me.labThisWorkStationsIPNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.labThisWorkStationsIPNo.Size = New System.Drawing.Size(43, 14)
        Me.labThisWorkStationsIPNo.TabIndex = 14
        Me.labThisWorkStationsIPNo.Text = "Current"
        '
        'lblThisWorkStationsIPNoPrev
        '
        Me.lblThisWorkStationsIPNoPrev.AutoSize = True
        Me.lblThisWorkStationsIPNoPrev.BackColor = System.Drawing.SystemColors.Control
        Me.lblThisWorkStationsIPNoPrev.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThisWorkStationsIPNoPrev.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThisWorkStationsIPNoPrev.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThisWorkStationsIPNoPrev.Location = New System.Drawing.Point(127, 34)
        Me.lblThisWorkStationsIPNoPrev.Name = "lblThisWorkStationsIPNoPrev"
        Me.lblThisWorkStationsIPNoPrev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThisWorkStationsIPNoPrev.Size = New System.Drawing.Size(49, 14)
        Me.lblThisWorkStationsIPNoPrev.TabIndex = 16
        Me.lblThisWorkStationsIPNoPrev.Tag = ""
        Me.lblThisWorkStationsIPNoPrev.Text = "Previous"
        Me.ToolTip1.SetToolTip(Me.lblThisWorkStationsIPNoPrev, "Your Previous Workstations IP#. Double Click on it to copy into clipboard then yo" & _
                "u can paste it.")
        '
        'lblThisWorkStationsIPNo
        '
        Me.lblThisWorkStationsIPNo.AutoSize = True
        Me.lblThisWorkStationsIPNo.BackColor = System.Drawing.SystemColors.Control
        Me.lblThisWorkStationsIPNo.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblThisWorkStationsIPNo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblThisWorkStationsIPNo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblThisWorkStationsIPNo.Location = New System.Drawing.Point(6, 34)
        Me.lblThisWorkStationsIPNo.Name = "lblThisWorkStationsIPNo"
        Me.lblThisWorkStationsIPNo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblThisWorkStationsIPNo.Size = New System.Drawing.Size(53, 14)
        Me.lblThisWorkStationsIPNo.TabIndex = 15
        Me.lblThisWorkStationsIPNo.Text = "Your IP#="
        Me.ToolTip1.SetToolTip(Me.lblThisWorkStationsIPNo, "Your Workstations IP#. Double Click on it to copy into clipboard then you can past" & _
                "e it.")
        '
        'cmdHelpSupport
        '
        Me.cmdHelpSupport.BackColor = System.Drawing.SystemColors.Control
        Me.cmdHelpSupport.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdHelpSupport.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdHelpSupport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdHelpSupport.Location = New System.Drawing.Point(10, 213)
        Me.cmdHelpSupport.Name = "cmdHelpSupport"
        Me.cmdHelpSupport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdHelpSupport.Size = New System.Drawing.Size(269, 25)
        Me.cmdHelpSupport.TabIndex = 8
        Me.cmdHelpSupport.Text = "Click Here to go to Support Site"
        Me.cmdHelpSupport.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.LawnGreen
        Me.cmdOK.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdOK.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdOK.Location = New System.Drawing.Point(1072, 12)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOK.Size = New System.Drawing.Size(65, 30)
        Me.cmdOK.TabIndex = 0
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdSysInfo
        '
        Me.cmdSysInfo.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSysInfo.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSysInfo.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSysInfo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSysInfo.Location = New System.Drawing.Point(607, 411)
        Me.cmdSysInfo.Name = "cmdSysInfo"
        Me.cmdSysInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSysInfo.Size = New System.Drawing.Size(83, 23)
        Me.cmdSysInfo.TabIndex = 1
        Me.cmdSysInfo.Text = "&System Info..."
        Me.cmdSysInfo.UseVisualStyleBackColor = False
        Me.cmdSysInfo.Visible = False
        '
        'lblCompany
        '
        Me.lblCompany.BackColor = System.Drawing.SystemColors.Control
        Me.lblCompany.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCompany.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompany.ForeColor = System.Drawing.Color.Red
        Me.lblCompany.Location = New System.Drawing.Point(14, 112)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCompany.Size = New System.Drawing.Size(294, 87)
        Me.lblCompany.TabIndex = 7
        Me.lblCompany.Text = "Company"
        '
        'LblCopyright
        '
        Me.LblCopyright.AutoSize = True
        Me.LblCopyright.BackColor = System.Drawing.SystemColors.Control
        Me.LblCopyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCopyright.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCopyright.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCopyright.Location = New System.Drawing.Point(12, 718)
        Me.LblCopyright.Name = "LblCopyright"
        Me.LblCopyright.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCopyright.Size = New System.Drawing.Size(67, 14)
        Me.LblCopyright.TabIndex = 6
        Me.LblCopyright.Text = "LblCopyright"
        '
        '_Line1_1
        '
        Me._Line1_1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Line1.SetIndex(Me._Line1_1, CType(1, Short))
        Me._Line1_1.Location = New System.Drawing.Point(2, 279)
        Me._Line1_1.Name = "_Line1_1"
        Me._Line1_1.Size = New System.Drawing.Size(564, 12)
        Me._Line1_1.TabIndex = 9
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.Color.Black
        Me.lblDescription.Location = New System.Drawing.Point(14, 76)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(84, 14)
        Me.lblDescription.TabIndex = 2
        Me.lblDescription.Text = "App Description"
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.Black
        Me.lblTitle.Location = New System.Drawing.Point(14, 21)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(242, 32)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "Application Title"
        '
        '_Line1_0
        '
        Me._Line1_0.BackColor = System.Drawing.Color.White
        Me.Line1.SetIndex(Me._Line1_0, CType(0, Short))
        Me._Line1_0.Location = New System.Drawing.Point(2, 88)
        Me._Line1_0.Name = "_Line1_0"
        Me._Line1_0.Size = New System.Drawing.Size(173, 1)
        Me._Line1_0.TabIndex = 10
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(14, 61)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(44, 14)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version"
        '
        'lblDisclaimer
        '
        Me.lblDisclaimer.BackColor = System.Drawing.SystemColors.Control
        Me.lblDisclaimer.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDisclaimer.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisclaimer.ForeColor = System.Drawing.Color.Red
        Me.lblDisclaimer.Location = New System.Drawing.Point(10, 291)
        Me.lblDisclaimer.Name = "lblDisclaimer"
        Me.lblDisclaimer.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDisclaimer.Size = New System.Drawing.Size(561, 23)
        Me.lblDisclaimer.TabIndex = 3
        Me.lblDisclaimer.Text = "Warning: ... This is NOT free sofware and is protected by international Copyright" & _
            " laws."
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 624)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 14)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Working Folder - Double Click below to Explore"
        '
        'lblWorkingFolder
        '
        Me.lblWorkingFolder.AutoSize = True
        Me.lblWorkingFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWorkingFolder.Location = New System.Drawing.Point(12, 638)
        Me.lblWorkingFolder.Name = "lblWorkingFolder"
        Me.lblWorkingFolder.Size = New System.Drawing.Size(96, 16)
        Me.lblWorkingFolder.TabIndex = 12
        Me.lblWorkingFolder.Text = "Working Folder"
        '
        'lblExeFolder
        '
        Me.lblExeFolder.AutoSize = True
        Me.lblExeFolder.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExeFolder.Location = New System.Drawing.Point(11, 686)
        Me.lblExeFolder.Name = "lblExeFolder"
        Me.lblExeFolder.Size = New System.Drawing.Size(96, 16)
        Me.lblExeFolder.TabIndex = 14
        Me.lblExeFolder.Text = "Execute Folder"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 672)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(231, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Execute Folder - Double Click below to Explore"
        '
        'grpWindowsReg
        '
        Me.grpWindowsReg.Controls.Add(Me.txtRegisteredOrg)
        Me.grpWindowsReg.Controls.Add(Me.txtRegisteredOwner)
        Me.grpWindowsReg.Controls.Add(Me.Label4)
        Me.grpWindowsReg.Controls.Add(Me.Label2)
        Me.grpWindowsReg.Location = New System.Drawing.Point(594, 239)
        Me.grpWindowsReg.Name = "grpWindowsReg"
        Me.grpWindowsReg.Size = New System.Drawing.Size(270, 140)
        Me.grpWindowsReg.TabIndex = 15
        Me.grpWindowsReg.TabStop = False
        Me.grpWindowsReg.Text = "Your Windows Registration Info"
        '
        'txtRegisteredOrg
        '
        Me.txtRegisteredOrg.Location = New System.Drawing.Point(13, 105)
        Me.txtRegisteredOrg.Name = "txtRegisteredOrg"
        Me.txtRegisteredOrg.Size = New System.Drawing.Size(191, 20)
        Me.txtRegisteredOrg.TabIndex = 3
        '
        'txtRegisteredOwner
        '
        Me.txtRegisteredOwner.Location = New System.Drawing.Point(13, 40)
        Me.txtRegisteredOwner.Name = "txtRegisteredOwner"
        Me.txtRegisteredOwner.Size = New System.Drawing.Size(191, 20)
        Me.txtRegisteredOwner.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 14)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Organization"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 14)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Owner / Name"
        '
        'grpQBPOSInfo
        '
        Me.grpQBPOSInfo.Controls.Add(Me.Label8)
        Me.grpQBPOSInfo.Controls.Add(Me.txtQBFinCompany)
        Me.grpQBPOSInfo.Controls.Add(Me.txtQBCompanyPath)
        Me.grpQBPOSInfo.Controls.Add(Me.txtQBVer)
        Me.grpQBPOSInfo.Controls.Add(Me.Label7)
        Me.grpQBPOSInfo.Controls.Add(Me.txtQBFinCompanyPath)
        Me.grpQBPOSInfo.Controls.Add(Me.Label6)
        Me.grpQBPOSInfo.Controls.Add(Me.txtQBCompnayName)
        Me.grpQBPOSInfo.Controls.Add(Me.Label5)
        Me.grpQBPOSInfo.Location = New System.Drawing.Point(314, 21)
        Me.grpQBPOSInfo.Name = "grpQBPOSInfo"
        Me.grpQBPOSInfo.Size = New System.Drawing.Size(550, 212)
        Me.grpQBPOSInfo.TabIndex = 16
        Me.grpQBPOSInfo.TabStop = False
        Me.grpQBPOSInfo.Text = "QBPOS Information"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 67)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 14)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "File Name"
        '
        'txtQBFinCompany
        '
        Me.txtQBFinCompany.Location = New System.Drawing.Point(6, 175)
        Me.txtQBFinCompany.Name = "txtQBFinCompany"
        Me.txtQBFinCompany.Size = New System.Drawing.Size(531, 20)
        Me.txtQBFinCompany.TabIndex = 9
        '
        'txtQBCompanyPath
        '
        Me.txtQBCompanyPath.Enabled = False
        Me.txtQBCompanyPath.Location = New System.Drawing.Point(6, 84)
        Me.txtQBCompanyPath.Name = "txtQBCompanyPath"
        Me.txtQBCompanyPath.Size = New System.Drawing.Size(224, 20)
        Me.txtQBCompanyPath.TabIndex = 8
        '
        'txtQBVer
        '
        Me.txtQBVer.Location = New System.Drawing.Point(245, 40)
        Me.txtQBVer.Name = "txtQBVer"
        Me.txtQBVer.Size = New System.Drawing.Size(292, 20)
        Me.txtQBVer.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(242, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(149, 14)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "POS Store / Product / Version"
        '
        'txtQBFinCompanyPath
        '
        Me.txtQBFinCompanyPath.Location = New System.Drawing.Point(6, 149)
        Me.txtQBFinCompanyPath.Name = "txtQBFinCompanyPath"
        Me.txtQBFinCompanyPath.Size = New System.Drawing.Size(531, 20)
        Me.txtQBFinCompanyPath.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 132)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(206, 14)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "QuickBooks Company Linked Path / Name"
        '
        'txtQBCompnayName
        '
        Me.txtQBCompnayName.Location = New System.Drawing.Point(9, 40)
        Me.txtQBCompnayName.Name = "txtQBCompnayName"
        Me.txtQBCompnayName.Size = New System.Drawing.Size(221, 20)
        Me.txtQBCompnayName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(82, 14)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Company Name"
        '
        'ssTab1
        '
        Me.ssTab1.Controls.Add(Me.TabPage1)
        Me.ssTab1.Controls.Add(Me._SStab_Addendums)
        Me.ssTab1.Location = New System.Drawing.Point(12, 12)
        Me.ssTab1.Name = "ssTab1"
        Me.ssTab1.SelectedIndex = 0
        Me.ssTab1.Size = New System.Drawing.Size(1054, 570)
        Me.ssTab1.TabIndex = 17
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 23)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1046, 543)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.grpIP)
        Me.Panel1.Controls.Add(Me.lblTitle)
        Me.Panel1.Controls.Add(Me.grpQBPOSInfo)
        Me.Panel1.Controls.Add(Me.lblDisclaimer)
        Me.Panel1.Controls.Add(Me.grpWindowsReg)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me._Line1_0)
        Me.Panel1.Controls.Add(Me.lblDescription)
        Me.Panel1.Controls.Add(Me._Line1_1)
        Me.Panel1.Controls.Add(Me.cmdHelpSupport)
        Me.Panel1.Controls.Add(Me.cmdSysInfo)
        Me.Panel1.Controls.Add(Me.lblCompany)
        Me.Panel1.Location = New System.Drawing.Point(13, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1022, 515)
        Me.Panel1.TabIndex = 0
        '
        '_SStab_Addendums
        '
        Me._SStab_Addendums.BackColor = System.Drawing.SystemColors.Control
        Me._SStab_Addendums.Controls.Add(Me.Panel5)
        Me._SStab_Addendums.Location = New System.Drawing.Point(4, 23)
        Me._SStab_Addendums.Name = "_SStab_Addendums"
        Me._SStab_Addendums.Padding = New System.Windows.Forms.Padding(3)
        Me._SStab_Addendums.Size = New System.Drawing.Size(1046, 543)
        Me._SStab_Addendums.TabIndex = 1
        Me._SStab_Addendums.Text = "Addendums"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Control
        Me.Panel5.Controls.Add(Me._cmdAddendum_21)
        Me.Panel5.Controls.Add(Me._cmdAddendum_20)
        Me.Panel5.Controls.Add(Me._cmdAddendum_19)
        Me.Panel5.Controls.Add(Me._cmdAddendum_18)
        Me.Panel5.Controls.Add(Me._cmdAddendum_17)
        Me.Panel5.Controls.Add(Me._cmdAddendum_14)
        Me.Panel5.Controls.Add(Me._cmdAddendum_16)
        Me.Panel5.Controls.Add(Me._cmdAddendum_15)
        Me.Panel5.Controls.Add(Me._cmdAddendum_11)
        Me.Panel5.Controls.Add(Me._cmdAddendum_13)
        Me.Panel5.Controls.Add(Me._cmdAddendum_10)
        Me.Panel5.Controls.Add(Me._cmdAddendum_8)
        Me.Panel5.Controls.Add(Me._cmdAddendum_9)
        Me.Panel5.Controls.Add(Me._cmdAddendum_7)
        Me.Panel5.Controls.Add(Me._cmdAddendum_5)
        Me.Panel5.Controls.Add(Me._cmdAddendum_6)
        Me.Panel5.Controls.Add(Me._cmdAddendum_4)
        Me.Panel5.Controls.Add(Me._cmdAddendum_12)
        Me.Panel5.Controls.Add(Me._cmdAddendum_3)
        Me.Panel5.Controls.Add(Me._cmdAddendum_2)
        Me.Panel5.Controls.Add(Me._cmdAddendum_1)
        Me.Panel5.Controls.Add(Me._cmdAddendum_0)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Location = New System.Drawing.Point(8, 6)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1027, 502)
        Me.Panel5.TabIndex = 1
        '
        '_cmdAddendum_21
        '
        Me._cmdAddendum_21.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_21.Location = New System.Drawing.Point(340, 119)
        Me._cmdAddendum_21.Name = "_cmdAddendum_21"
        Me._cmdAddendum_21.Size = New System.Drawing.Size(160, 70)
        Me._cmdAddendum_21.TabIndex = 23
        Me._cmdAddendum_21.Text = "1 Shopping Cart"
        Me._cmdAddendum_21.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_20
        '
        Me._cmdAddendum_20.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_20.Location = New System.Drawing.Point(824, 276)
        Me._cmdAddendum_20.Name = "_cmdAddendum_20"
        Me._cmdAddendum_20.Size = New System.Drawing.Size(160, 70)
        Me._cmdAddendum_20.TabIndex = 21
        Me._cmdAddendum_20.Text = "MobiWork"
        Me._cmdAddendum_20.UseVisualStyleBackColor = True
        Me._cmdAddendum_20.Visible = False
        '
        '_cmdAddendum_19
        '
        Me._cmdAddendum_19.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_19.Location = New System.Drawing.Point(495, 330)
        Me._cmdAddendum_19.Name = "_cmdAddendum_19"
        Me._cmdAddendum_19.Size = New System.Drawing.Size(160, 70)
        Me._cmdAddendum_19.TabIndex = 20
        Me._cmdAddendum_19.Text = "WooCommerce (WordPress)"
        Me._cmdAddendum_19.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_18
        '
        Me._cmdAddendum_18.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_18.Location = New System.Drawing.Point(340, 330)
        Me._cmdAddendum_18.Name = "_cmdAddendum_18"
        Me._cmdAddendum_18.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_18.TabIndex = 19
        Me._cmdAddendum_18.Text = "ProductCart"
        Me._cmdAddendum_18.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_17
        '
        Me._cmdAddendum_17.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_17.Location = New System.Drawing.Point(340, 401)
        Me._cmdAddendum_17.Name = "_cmdAddendum_17"
        Me._cmdAddendum_17.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_17.TabIndex = 18
        Me._cmdAddendum_17.Text = "ShipStation"
        Me._cmdAddendum_17.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_14
        '
        Me._cmdAddendum_14.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_14.Location = New System.Drawing.Point(495, 400)
        Me._cmdAddendum_14.Name = "_cmdAddendum_14"
        Me._cmdAddendum_14.Size = New System.Drawing.Size(160, 70)
        Me._cmdAddendum_14.TabIndex = 17
        Me._cmdAddendum_14.Text = "Yahoo"
        Me._cmdAddendum_14.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_16
        '
        Me._cmdAddendum_16.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_16.Location = New System.Drawing.Point(495, 118)
        Me._cmdAddendum_16.Name = "_cmdAddendum_16"
        Me._cmdAddendum_16.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_16.TabIndex = 16
        Me._cmdAddendum_16.Text = "Shopify"
        Me._cmdAddendum_16.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_15
        '
        Me._cmdAddendum_15.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_15.Location = New System.Drawing.Point(27, 118)
        Me._cmdAddendum_15.Name = "_cmdAddendum_15"
        Me._cmdAddendum_15.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_15.TabIndex = 15
        Me._cmdAddendum_15.Text = "3DCart"
        Me._cmdAddendum_15.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_11
        '
        Me._cmdAddendum_11.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_11.Location = New System.Drawing.Point(340, 188)
        Me._cmdAddendum_11.Name = "_cmdAddendum_11"
        Me._cmdAddendum_11.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_11.TabIndex = 14
        Me._cmdAddendum_11.Text = "Network Solutions"
        Me._cmdAddendum_11.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_13
        '
        Me._cmdAddendum_13.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_13.Location = New System.Drawing.Point(184, 118)
        Me._cmdAddendum_13.Name = "_cmdAddendum_13"
        Me._cmdAddendum_13.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_13.TabIndex = 13
        Me._cmdAddendum_13.Text = "CoreCommerce"
        Me._cmdAddendum_13.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_10
        '
        Me._cmdAddendum_10.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_10.Location = New System.Drawing.Point(340, 259)
        Me._cmdAddendum_10.Name = "_cmdAddendum_10"
        Me._cmdAddendum_10.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_10.TabIndex = 12
        Me._cmdAddendum_10.Text = "Paypal"
        Me._cmdAddendum_10.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_8
        '
        Me._cmdAddendum_8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_8.Location = New System.Drawing.Point(27, 189)
        Me._cmdAddendum_8.Name = "_cmdAddendum_8"
        Me._cmdAddendum_8.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_8.TabIndex = 11
        Me._cmdAddendum_8.Text = "Adobe (Business Catalyst / weltaVio)"
        Me._cmdAddendum_8.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_9
        '
        Me._cmdAddendum_9.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_9.Location = New System.Drawing.Point(184, 402)
        Me._cmdAddendum_9.Name = "_cmdAddendum_9"
        Me._cmdAddendum_9.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_9.TabIndex = 10
        Me._cmdAddendum_9.Text = "Magento"
        Me._cmdAddendum_9.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_7
        '
        Me._cmdAddendum_7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_7.Location = New System.Drawing.Point(184, 189)
        Me._cmdAddendum_7.Name = "_cmdAddendum_7"
        Me._cmdAddendum_7.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_7.TabIndex = 9
        Me._cmdAddendum_7.Text = "Chargify"
        Me._cmdAddendum_7.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_5
        '
        Me._cmdAddendum_5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_5.Location = New System.Drawing.Point(495, 189)
        Me._cmdAddendum_5.Name = "_cmdAddendum_5"
        Me._cmdAddendum_5.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_5.TabIndex = 8
        Me._cmdAddendum_5.Text = "SureDone"
        Me._cmdAddendum_5.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_6
        '
        Me._cmdAddendum_6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_6.Location = New System.Drawing.Point(27, 331)
        Me._cmdAddendum_6.Name = "_cmdAddendum_6"
        Me._cmdAddendum_6.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_6.TabIndex = 7
        Me._cmdAddendum_6.Text = "BigCommerce"
        Me._cmdAddendum_6.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_4
        '
        Me._cmdAddendum_4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_4.Location = New System.Drawing.Point(184, 331)
        Me._cmdAddendum_4.Name = "_cmdAddendum_4"
        Me._cmdAddendum_4.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_4.TabIndex = 6
        Me._cmdAddendum_4.Text = "Infusionsoft"
        Me._cmdAddendum_4.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_12
        '
        Me._cmdAddendum_12.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_12.Location = New System.Drawing.Point(824, 118)
        Me._cmdAddendum_12.Name = "_cmdAddendum_12"
        Me._cmdAddendum_12.Size = New System.Drawing.Size(186, 136)
        Me._cmdAddendum_12.TabIndex = 5
        Me._cmdAddendum_12.Text = "ODBC (Generic Database - osCommerce, Miva, ZenCart, Custom Cart/Databases, etc.)"
        Me._cmdAddendum_12.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_3
        '
        Me._cmdAddendum_3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_3.Location = New System.Drawing.Point(27, 402)
        Me._cmdAddendum_3.Name = "_cmdAddendum_3"
        Me._cmdAddendum_3.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_3.TabIndex = 4
        Me._cmdAddendum_3.Text = "Channel Advisor"
        Me._cmdAddendum_3.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_2
        '
        Me._cmdAddendum_2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_2.Location = New System.Drawing.Point(495, 260)
        Me._cmdAddendum_2.Name = "_cmdAddendum_2"
        Me._cmdAddendum_2.Size = New System.Drawing.Size(160, 70)
        Me._cmdAddendum_2.TabIndex = 3
        Me._cmdAddendum_2.Text = "Volusion"
        Me._cmdAddendum_2.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_1
        '
        Me._cmdAddendum_1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_1.Location = New System.Drawing.Point(184, 260)
        Me._cmdAddendum_1.Name = "_cmdAddendum_1"
        Me._cmdAddendum_1.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_1.TabIndex = 2
        Me._cmdAddendum_1.Text = "eBay"
        Me._cmdAddendum_1.UseVisualStyleBackColor = True
        '
        '_cmdAddendum_0
        '
        Me._cmdAddendum_0.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmdAddendum_0.Location = New System.Drawing.Point(27, 260)
        Me._cmdAddendum_0.Name = "_cmdAddendum_0"
        Me._cmdAddendum_0.Size = New System.Drawing.Size(160, 71)
        Me._cmdAddendum_0.TabIndex = 1
        Me._cmdAddendum_0.Text = "Amazon"
        Me._cmdAddendum_0.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(24, 15)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(906, 90)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = resources.GetString("Label10.Text")
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(9, 585)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(1042, 39)
        Me.lblMsg.TabIndex = 18
        Me.lblMsg.Text = "lblMsg"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.cmdOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.cmdOK
        Me.ClientSize = New System.Drawing.Size(1149, 740)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.ssTab1)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblCopyright)
        Me.Controls.Add(Me.lblExeFolder)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblWorkingFolder)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(156, 129)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About MyApp"
        Me.grpIP.ResumeLayout(False)
        Me.grpIP.PerformLayout()
        CType(Me.Line1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWindowsReg.ResumeLayout(False)
        Me.grpWindowsReg.PerformLayout()
        Me.grpQBPOSInfo.ResumeLayout(False)
        Me.grpQBPOSInfo.PerformLayout()
        Me.ssTab1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me._SStab_Addendums.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblWorkingFolder As System.Windows.Forms.Label
    Friend WithEvents lblExeFolder As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents grpWindowsReg As System.Windows.Forms.GroupBox
    Friend WithEvents txtRegisteredOrg As System.Windows.Forms.TextBox
    Friend WithEvents txtRegisteredOwner As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grpQBPOSInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtQBFinCompanyPath As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtQBCompnayName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtQBVer As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtQBCompanyPath As System.Windows.Forms.TextBox
    Friend WithEvents txtQBFinCompany As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ssTab1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents _SStab_Addendums As System.Windows.Forms.TabPage
    Friend WithEvents grpIP As System.Windows.Forms.GroupBox
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents labThisWorkStationsIPNo As System.Windows.Forms.Label
    Public WithEvents lblThisWorkStationsIPNoPrev As System.Windows.Forms.Label
    Public WithEvents lblThisWorkStationsIPNo As System.Windows.Forms.Label
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents _cmdAddendum_21 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_20 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_19 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_18 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_17 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_14 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_16 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_15 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_11 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_13 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_10 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_8 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_9 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_7 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_5 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_6 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_4 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_12 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_3 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_2 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_1 As System.Windows.Forms.Button
    Friend WithEvents _cmdAddendum_0 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
#End Region
End Class
