Partial Class frmSpecial
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSpecial))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtMergeFileItemId = New System.Windows.Forms.TextBox()
        Me.txtMergeOrderParseSize = New System.Windows.Forms.TextBox()
        Me.txtCartDone = New System.Windows.Forms.TextBox()
        Me.txtDescCrLf = New System.Windows.Forms.TextBox()
        Me.txtCartMore = New System.Windows.Forms.TextBox()
        Me.txtCartCrLf = New System.Windows.Forms.TextBox()
        Me._lbl_21 = New System.Windows.Forms.Label()
        Me._lbl_24 = New System.Windows.Forms.Label()
        Me.fraCustomizationos = New System.Windows.Forms.GroupBox()
        Me.chkCustomQty = New System.Windows.Forms.CheckBox()
        Me.lblCustomQty = New System.Windows.Forms.Label()
        Me._lbl_27 = New System.Windows.Forms.Label()
        Me.chkDontDoQBRetry = New System.Windows.Forms.CheckBox()
        Me.chkCombineDataExts = New System.Windows.Forms.CheckBox()
        Me._chks_0 = New System.Windows.Forms.CheckBox()
        Me.chkWriteErrorTrans = New System.Windows.Forms.CheckBox()
        Me._chks_5 = New System.Windows.Forms.CheckBox()
        Me.chkSQLRemoveQBIFlag = New System.Windows.Forms.CheckBox()
        Me.fraLogin = New System.Windows.Forms.GroupBox()
        Me.txtLogoffScript = New System.Windows.Forms.TextBox()
        Me.txtLoginHtmlID = New System.Windows.Forms.TextBox()
        Me.txtLoginNonHtmlID = New System.Windows.Forms.TextBox()
        Me._lbl_4 = New System.Windows.Forms.Label()
        Me._lbl_5 = New System.Windows.Forms.Label()
        Me._lbl_6 = New System.Windows.Forms.Label()
        Me.Frame12 = New System.Windows.Forms.GroupBox()
        Me._chkListQueryDO_0 = New System.Windows.Forms.CheckBox()
        Me._chkListQueryDO_1 = New System.Windows.Forms.CheckBox()
        Me._chkListQueryDO_2 = New System.Windows.Forms.CheckBox()
        Me._chkListQueryDO_3 = New System.Windows.Forms.CheckBox()
        Me._chkListQueryDO_4 = New System.Windows.Forms.CheckBox()
        Me.chkDisplayInQB = New System.Windows.Forms.CheckBox()
        Me._fraLogin_0 = New System.Windows.Forms.GroupBox()
        Me._txtLoginPasswordKW_0 = New System.Windows.Forms.TextBox()
        Me._txtLoginUserKW_0 = New System.Windows.Forms.TextBox()
        Me._txtLoginNonHtmlID_0 = New System.Windows.Forms.TextBox()
        Me._txtLoginHtmlID_0 = New System.Windows.Forms.TextBox()
        Me._txtLogoffScript_0 = New System.Windows.Forms.TextBox()
        Me._lbl_64 = New System.Windows.Forms.Label()
        Me._lbl_63 = New System.Windows.Forms.Label()
        Me._lbl_62 = New System.Windows.Forms.Label()
        Me._lbl_61 = New System.Windows.Forms.Label()
        Me._lbl_60 = New System.Windows.Forms.Label()
        Me._fraLogin_1 = New System.Windows.Forms.GroupBox()
        Me._txtLoginPasswordKW_ = New System.Windows.Forms.TextBox()
        Me._txtLoginUserKW_1 = New System.Windows.Forms.TextBox()
        Me._txtLoginNonHtmlID_1 = New System.Windows.Forms.TextBox()
        Me._txtLoginHtmlID_1 = New System.Windows.Forms.TextBox()
        Me._txtLogoffScript_1 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._fraLogin_2 = New System.Windows.Forms.GroupBox()
        Me._txtLoginPasswordKW_2 = New System.Windows.Forms.TextBox()
        Me._txtLoginUserKW_2 = New System.Windows.Forms.TextBox()
        Me._txtLoginNonHtmlID_2 = New System.Windows.Forms.TextBox()
        Me._txtLoginHtmlID_2 = New System.Windows.Forms.TextBox()
        Me._txtLogoffScript_2 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me._fraLogin_3 = New System.Windows.Forms.GroupBox()
        Me._txtLoginPasswordKW_3 = New System.Windows.Forms.TextBox()
        Me._txtLoginUserKW_3 = New System.Windows.Forms.TextBox()
        Me._txtLoginNonHtmlID_3 = New System.Windows.Forms.TextBox()
        Me._txtLoginHtmlID_3 = New System.Windows.Forms.TextBox()
        Me._txtLogoffScript_3 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me._fraLogin_4 = New System.Windows.Forms.GroupBox()
        Me._txtLoginPasswordKW_4 = New System.Windows.Forms.TextBox()
        Me._txtLoginUserKW_4 = New System.Windows.Forms.TextBox()
        Me._txtLoginNonHtmlID_4 = New System.Windows.Forms.TextBox()
        Me._txtLoginHtmlID_4 = New System.Windows.Forms.TextBox()
        Me._txtLogoffScript_4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._fraBase_0 = New System.Windows.Forms.GroupBox()
        Me.chkMagentoPaymentInvBug = New System.Windows.Forms.CheckBox()
        Me.chkCreditMemoReverseSign = New System.Windows.Forms.CheckBox()
        Me.chkMakeVisibleDTPBug = New System.Windows.Forms.CheckBox()
        Me.chkMaxSecurityUserPwd = New System.Windows.Forms.CheckBox()
        Me.chkPOSXMLDescLenFix = New System.Windows.Forms.CheckBox()
        Me.chkSysFileObjDontNew = New System.Windows.Forms.CheckBox()
        Me.chkSysFileObjDont = New System.Windows.Forms.CheckBox()
        Me.chkResultsDisplayDisabled = New System.Windows.Forms.CheckBox()
        Me.chkRepTabsDontUpdate = New System.Windows.Forms.CheckBox()
        Me.txtMyKeysTime = New System.Windows.Forms.TextBox()
        Me.txtRepAllSpecChars = New System.Windows.Forms.TextBox()
        Me.chkUseOldCustAddrRtn = New System.Windows.Forms.CheckBox()
        Me.fraWebSpecs = New System.Windows.Forms.GroupBox()
        Me.chkCartCrLftoNLIgnore = New System.Windows.Forms.CheckBox()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me._lbl_23 = New System.Windows.Forms.Label()
        Me._lbl_22 = New System.Windows.Forms.Label()
        Me.chkRepAllSpecChars = New System.Windows.Forms.CheckBox()
        Me.chkRepSpecChars = New System.Windows.Forms.CheckBox()
        Me.Frame4 = New System.Windows.Forms.GroupBox()
        Me.chkDontAskAgainAccountQueryWarning = New System.Windows.Forms.CheckBox()
        Me._chks_1 = New System.Windows.Forms.CheckBox()
        Me.chkAutoMerge = New System.Windows.Forms.CheckBox()
        Me.txtSpecialChars = New System.Windows.Forms.TextBox()
        Me.chkDontUseParseCSV = New System.Windows.Forms.CheckBox()
        Me.chkDontUseWebExitStr = New System.Windows.Forms.CheckBox()
        Me._lbl_3 = New System.Windows.Forms.Label()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me.lblMaxBlankRows = New System.Windows.Forms.Label()
        Me._lbl_26 = New System.Windows.Forms.Label()
        Me._lbl_51 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me._fraBase_1 = New System.Windows.Forms.GroupBox()
        Me.chkPayPalAllowOurs = New System.Windows.Forms.CheckBox()
        Me.txtXMLNoDataString = New System.Windows.Forms.TextBox()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me._fraBase_2 = New System.Windows.Forms.GroupBox()
        Me.chkINIDefaultOFF = New System.Windows.Forms.CheckBox()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.chkSQLAddTop1 = New System.Windows.Forms.CheckBox()
        Me.chkSQLRemoveWhere = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_5 = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_4 = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_3 = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_2 = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_1 = New System.Windows.Forms.CheckBox()
        Me._chkDBLimitAtEnd_0 = New System.Windows.Forms.CheckBox()
        Me._txtDBID_5 = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_5 = New System.Windows.Forms.TextBox()
        Me._txtDBID_4 = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_4 = New System.Windows.Forms.TextBox()
        Me._txtDBID_3 = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_3 = New System.Windows.Forms.TextBox()
        Me._txtDBID_2 = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_2 = New System.Windows.Forms.TextBox()
        Me._txtDBID_1 = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_1 = New System.Windows.Forms.TextBox()
        Me.txtDBFlagNotImported = New System.Windows.Forms.TextBox()
        Me.txtDBFlagImported = New System.Windows.Forms.TextBox()
        Me._txtDBLimit1_0 = New System.Windows.Forms.TextBox()
        Me._txtDBID_0 = New System.Windows.Forms.TextBox()
        Me._lbl_10 = New System.Windows.Forms.Label()
        Me._lbl_9 = New System.Windows.Forms.Label()
        Me._lbl_8 = New System.Windows.Forms.Label()
        Me._lbl_7 = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage3 = New System.Windows.Forms.TabPage()
        Me._fraBase_3 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage4 = New System.Windows.Forms.TabPage()
        Me._fraBase_4 = New System.Windows.Forms.GroupBox()
        Me.txtTab = New System.Windows.Forms.TextBox()
        Me.cmdReturn = New System.Windows.Forms.Button()
        Me.cmdCLose = New System.Windows.Forms.Button()
        Me.chkDBLimitAtEnd = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chkListQueryDO = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.chks = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
        Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.txtDBID = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtDBLimit1 = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.fraCustomizationos.SuspendLayout()
        Me.fraLogin.SuspendLayout()
        Me.Frame12.SuspendLayout()
        Me._fraLogin_0.SuspendLayout()
        Me._fraLogin_1.SuspendLayout()
        Me._fraLogin_2.SuspendLayout()
        Me._fraLogin_3.SuspendLayout()
        Me._fraLogin_4.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._fraBase_0.SuspendLayout()
        Me.fraWebSpecs.SuspendLayout()
        Me.Frame4.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._fraBase_1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        Me._fraBase_2.SuspendLayout()
        Me.Frame1.SuspendLayout()
        Me._SSTab1_TabPage3.SuspendLayout()
        Me._fraBase_3.SuspendLayout()
        Me._SSTab1_TabPage4.SuspendLayout()
        Me._fraBase_4.SuspendLayout()
        CType(Me.chkDBLimitAtEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkListQueryDO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDBLimit1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtMergeFileItemId
        '
        Me.txtMergeFileItemId.AcceptsReturn = True
        Me.txtMergeFileItemId.BackColor = System.Drawing.SystemColors.Window
        Me.txtMergeFileItemId.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMergeFileItemId.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMergeFileItemId.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMergeFileItemId.Location = New System.Drawing.Point(344, 128)
        Me.txtMergeFileItemId.MaxLength = 0
        Me.txtMergeFileItemId.Name = "txtMergeFileItemId"
        Me.txtMergeFileItemId.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMergeFileItemId.Size = New System.Drawing.Size(33, 20)
        Me.txtMergeFileItemId.TabIndex = 42
        Me.txtMergeFileItemId.Tag = "txtMergeFileItemId"
        Me.txtMergeFileItemId.Text = "B"
        Me.ToolTip1.SetToolTip(Me.txtMergeFileItemId, "The identifier to append to order file to create item file name")
        '
        'txtMergeOrderParseSize
        '
        Me.txtMergeOrderParseSize.AcceptsReturn = True
        Me.txtMergeOrderParseSize.BackColor = System.Drawing.SystemColors.Window
        Me.txtMergeOrderParseSize.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMergeOrderParseSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMergeOrderParseSize.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMergeOrderParseSize.Location = New System.Drawing.Point(264, 128)
        Me.txtMergeOrderParseSize.MaxLength = 0
        Me.txtMergeOrderParseSize.Name = "txtMergeOrderParseSize"
        Me.txtMergeOrderParseSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMergeOrderParseSize.Size = New System.Drawing.Size(65, 20)
        Me.txtMergeOrderParseSize.TabIndex = 40
        Me.txtMergeOrderParseSize.Tag = "txtMergeOrderParseSize"
        Me.txtMergeOrderParseSize.Text = "10000"
        Me.ToolTip1.SetToolTip(Me.txtMergeOrderParseSize, "For Merging Files - Size of read block. Zero is read al")
        '
        'txtCartDone
        '
        Me.txtCartDone.AcceptsReturn = True
        Me.txtCartDone.BackColor = System.Drawing.SystemColors.Window
        Me.txtCartDone.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCartDone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCartDone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCartDone.Location = New System.Drawing.Point(16, 128)
        Me.txtCartDone.MaxLength = 0
        Me.txtCartDone.Name = "txtCartDone"
        Me.txtCartDone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCartDone.Size = New System.Drawing.Size(96, 20)
        Me.txtCartDone.TabIndex = 46
        Me.txtCartDone.Tag = "txtCartDone"
        Me.txtCartDone.Text = "Done!"
        Me.ToolTip1.SetToolTip(Me.txtCartDone, "Cart String to Identify More data to come")
        '
        'txtDescCrLf
        '
        Me.txtDescCrLf.AcceptsReturn = True
        Me.txtDescCrLf.BackColor = System.Drawing.SystemColors.Window
        Me.txtDescCrLf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDescCrLf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDescCrLf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDescCrLf.Location = New System.Drawing.Point(136, 40)
        Me.txtDescCrLf.MaxLength = 0
        Me.txtDescCrLf.Name = "txtDescCrLf"
        Me.txtDescCrLf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDescCrLf.Size = New System.Drawing.Size(57, 20)
        Me.txtDescCrLf.TabIndex = 32
        Me.txtDescCrLf.Tag = "txtDescCrLf"
        Me.txtDescCrLf.Text = "<BR>"
        Me.ToolTip1.SetToolTip(Me.txtDescCrLf, "In the Item description this value will be replace by a CR LF")
        '
        'txtCartMore
        '
        Me.txtCartMore.AcceptsReturn = True
        Me.txtCartMore.BackColor = System.Drawing.SystemColors.Window
        Me.txtCartMore.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCartMore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCartMore.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCartMore.Location = New System.Drawing.Point(16, 96)
        Me.txtCartMore.MaxLength = 0
        Me.txtCartMore.Name = "txtCartMore"
        Me.txtCartMore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCartMore.Size = New System.Drawing.Size(96, 20)
        Me.txtCartMore.TabIndex = 31
        Me.txtCartMore.Tag = "txtCartMore"
        Me.txtCartMore.Text = "{more}"
        Me.ToolTip1.SetToolTip(Me.txtCartMore, "Cart String to Identify More data to come")
        '
        'txtCartCrLf
        '
        Me.txtCartCrLf.AcceptsReturn = True
        Me.txtCartCrLf.BackColor = System.Drawing.SystemColors.Window
        Me.txtCartCrLf.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtCartCrLf.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCartCrLf.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtCartCrLf.Location = New System.Drawing.Point(128, 96)
        Me.txtCartCrLf.MaxLength = 0
        Me.txtCartCrLf.Name = "txtCartCrLf"
        Me.txtCartCrLf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCartCrLf.Size = New System.Drawing.Size(57, 20)
        Me.txtCartCrLf.TabIndex = 30
        Me.txtCartCrLf.Tag = "txtCartCrLf"
        Me.txtCartCrLf.Text = "<crlf>"
        Me.ToolTip1.SetToolTip(Me.txtCartCrLf, "When downloading a file this string will be replaced by CrLf")
        '
        '_lbl_21
        '
        Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_21.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_21, CType(21, Short))
        Me._lbl_21.Location = New System.Drawing.Point(16, 16)
        Me._lbl_21.Name = "_lbl_21"
        Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_21.Size = New System.Drawing.Size(89, 25)
        Me._lbl_21.TabIndex = 37
        Me._lbl_21.Text = "Change Downloaded tabs to"
        Me.ToolTip1.SetToolTip(Me._lbl_21, "If the tab char is found in the downloaded record replace it with this string")
        '
        '_lbl_24
        '
        Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_24.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_24, CType(24, Short))
        Me._lbl_24.Location = New System.Drawing.Point(128, 72)
        Me._lbl_24.Name = "_lbl_24"
        Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_24.Size = New System.Drawing.Size(105, 25)
        Me._lbl_24.TabIndex = 34
        Me._lbl_24.Text = "Download CrLf String to separate rows"
        Me.ToolTip1.SetToolTip(Me._lbl_24, "This is value is replace by CrLf for downloaded data")
        '
        'fraCustomizationos
        '
        Me.fraCustomizationos.BackColor = System.Drawing.SystemColors.Control
        Me.fraCustomizationos.Controls.Add(Me.chkCustomQty)
        Me.fraCustomizationos.Controls.Add(Me.lblCustomQty)
        Me.fraCustomizationos.Controls.Add(Me._lbl_27)
        Me.fraCustomizationos.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCustomizationos.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCustomizationos.Location = New System.Drawing.Point(24, 192)
        Me.fraCustomizationos.Name = "fraCustomizationos"
        Me.fraCustomizationos.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCustomizationos.Size = New System.Drawing.Size(265, 49)
        Me.fraCustomizationos.TabIndex = 19
        Me.fraCustomizationos.TabStop = False
        Me.fraCustomizationos.Text = "Customizations"
        Me.ToolTip1.SetToolTip(Me.fraCustomizationos, "Unique Customizations (Pro Version)")
        '
        'chkCustomQty
        '
        Me.chkCustomQty.BackColor = System.Drawing.SystemColors.Control
        Me.chkCustomQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCustomQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCustomQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCustomQty.Location = New System.Drawing.Point(16, 24)
        Me.chkCustomQty.Name = "chkCustomQty"
        Me.chkCustomQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCustomQty.Size = New System.Drawing.Size(81, 19)
        Me.chkCustomQty.TabIndex = 20
        Me.chkCustomQty.Text = "Custom Qty"
        Me.ToolTip1.SetToolTip(Me.chkCustomQty, "Modify Qty/Price (Pro Version)")
        Me.chkCustomQty.UseVisualStyleBackColor = False
        '
        'lblCustomQty
        '
        Me.lblCustomQty.BackColor = System.Drawing.SystemColors.Control
        Me.lblCustomQty.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCustomQty.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCustomQty.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCustomQty.Location = New System.Drawing.Point(168, 24)
        Me.lblCustomQty.Name = "lblCustomQty"
        Me.lblCustomQty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCustomQty.Size = New System.Drawing.Size(25, 17)
        Me.lblCustomQty.TabIndex = 23
        Me.lblCustomQty.Tag = "lblCustomQty"
        Me.lblCustomQty.Text = "10"
        Me.lblCustomQty.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.ToolTip1.SetToolTip(Me.lblCustomQty, "Custom Qty (Pro Version)")
        '
        '_lbl_27
        '
        Me._lbl_27.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_27.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_27.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_27, CType(27, Short))
        Me._lbl_27.Location = New System.Drawing.Point(104, 24)
        Me._lbl_27.Name = "_lbl_27"
        Me._lbl_27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_27.Size = New System.Drawing.Size(57, 17)
        Me._lbl_27.TabIndex = 22
        Me._lbl_27.Text = "by factor of"
        Me.ToolTip1.SetToolTip(Me._lbl_27, "Modify Qty/Price (Pro Version)")
        '
        'chkDontDoQBRetry
        '
        Me.chkDontDoQBRetry.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontDoQBRetry.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontDoQBRetry.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontDoQBRetry.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontDoQBRetry.Location = New System.Drawing.Point(8, 56)
        Me.chkDontDoQBRetry.Name = "chkDontDoQBRetry"
        Me.chkDontDoQBRetry.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontDoQBRetry.Size = New System.Drawing.Size(153, 20)
        Me.chkDontDoQBRetry.TabIndex = 15
        Me.chkDontDoQBRetry.Tag = "chkDontDoQBRetry"
        Me.chkDontDoQBRetry.Text = "Don't Do QB Retry"
        Me.ToolTip1.SetToolTip(Me.chkDontDoQBRetry, "(For Testing Only)")
        Me.chkDontDoQBRetry.UseVisualStyleBackColor = False
        '
        'chkCombineDataExts
        '
        Me.chkCombineDataExts.BackColor = System.Drawing.SystemColors.Control
        Me.chkCombineDataExts.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCombineDataExts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCombineDataExts.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCombineDataExts.Location = New System.Drawing.Point(8, 80)
        Me.chkCombineDataExts.Name = "chkCombineDataExts"
        Me.chkCombineDataExts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCombineDataExts.Size = New System.Drawing.Size(209, 17)
        Me.chkCombineDataExts.TabIndex = 14
        Me.chkCombineDataExts.Tag = "chkCombineDataExts"
        Me.chkCombineDataExts.Text = "Combine Data Extents (custom fields)"
        Me.ToolTip1.SetToolTip(Me.chkCombineDataExts, "(For Testing Only)")
        Me.chkCombineDataExts.UseVisualStyleBackColor = False
        '
        '_chks_0
        '
        Me._chks_0.BackColor = System.Drawing.SystemColors.Control
        Me._chks_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chks_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chks_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chks.SetIndex(Me._chks_0, CType(0, Short))
        Me._chks_0.Location = New System.Drawing.Point(6, 19)
        Me._chks_0.Name = "_chks_0"
        Me._chks_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chks_0.Size = New System.Drawing.Size(121, 17)
        Me._chks_0.TabIndex = 13
        Me._chks_0.Tag = "chks"
        Me._chks_0.Text = "Don't Display Lists"
        Me.ToolTip1.SetToolTip(Me._chks_0, "(For Testing Only)")
        Me._chks_0.UseVisualStyleBackColor = False
        Me._chks_0.Visible = False
        '
        'chkWriteErrorTrans
        '
        Me.chkWriteErrorTrans.BackColor = System.Drawing.SystemColors.Control
        Me.chkWriteErrorTrans.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkWriteErrorTrans.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteErrorTrans.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkWriteErrorTrans.Location = New System.Drawing.Point(264, 88)
        Me.chkWriteErrorTrans.Name = "chkWriteErrorTrans"
        Me.chkWriteErrorTrans.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkWriteErrorTrans.Size = New System.Drawing.Size(200, 18)
        Me.chkWriteErrorTrans.TabIndex = 9
        Me.chkWriteErrorTrans.Tag = "chkWriteErrorTrans"
        Me.chkWriteErrorTrans.Text = "Write Error Trans To Log"
        Me.ToolTip1.SetToolTip(Me.chkWriteErrorTrans, "Transactions with errors will be written to the error file and can be re-imported " &
                "(Silver Edition or Better)")
        Me.chkWriteErrorTrans.UseVisualStyleBackColor = False
        Me.chkWriteErrorTrans.Visible = False
        '
        '_chks_5
        '
        Me._chks_5.BackColor = System.Drawing.SystemColors.Control
        Me._chks_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chks_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chks_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chks.SetIndex(Me._chks_5, CType(5, Short))
        Me._chks_5.Location = New System.Drawing.Point(264, 72)
        Me._chks_5.Name = "_chks_5"
        Me._chks_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chks_5.Size = New System.Drawing.Size(185, 17)
        Me._chks_5.TabIndex = 8
        Me._chks_5.Tag = "chks"
        Me._chks_5.Text = "Don't use included Elements"
        Me.ToolTip1.SetToolTip(Me._chks_5, "Don't use Included Elements (Internal)")
        Me._chks_5.UseVisualStyleBackColor = False
        '
        'chkSQLRemoveQBIFlag
        '
        Me.chkSQLRemoveQBIFlag.BackColor = System.Drawing.SystemColors.Control
        Me.chkSQLRemoveQBIFlag.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSQLRemoveQBIFlag.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSQLRemoveQBIFlag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSQLRemoveQBIFlag.Location = New System.Drawing.Point(40, 192)
        Me.chkSQLRemoveQBIFlag.Name = "chkSQLRemoveQBIFlag"
        Me.chkSQLRemoveQBIFlag.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSQLRemoveQBIFlag.Size = New System.Drawing.Size(449, 25)
        Me.chkSQLRemoveQBIFlag.TabIndex = 96
        Me.chkSQLRemoveQBIFlag.Tag = "chkSQLRemoveQBIFlag"
        Me.chkSQLRemoveQBIFlag.Text = "SQL remove Import Flag for Order/Date Ranges"
        Me.ToolTip1.SetToolTip(Me.chkSQLRemoveQBIFlag, "This will remove the QB Import Flag from download request if order or date ranges " &
                "is specified")
        Me.chkSQLRemoveQBIFlag.UseVisualStyleBackColor = False
        '
        'fraLogin
        '
        Me.fraLogin.BackColor = System.Drawing.SystemColors.Control
        Me.fraLogin.Controls.Add(Me.txtLogoffScript)
        Me.fraLogin.Controls.Add(Me.txtLoginHtmlID)
        Me.fraLogin.Controls.Add(Me.txtLoginNonHtmlID)
        Me.fraLogin.Controls.Add(Me._lbl_4)
        Me.fraLogin.Controls.Add(Me._lbl_5)
        Me.fraLogin.Controls.Add(Me._lbl_6)
        Me.fraLogin.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraLogin.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraLogin.Location = New System.Drawing.Point(376, 40)
        Me.fraLogin.Name = "fraLogin"
        Me.fraLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraLogin.Size = New System.Drawing.Size(305, 137)
        Me.fraLogin.TabIndex = 58
        Me.fraLogin.TabStop = False
        Me.fraLogin.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me.fraLogin, "This section is used to identify the web carts login screen and logoff script")
        '
        'txtLogoffScript
        '
        Me.txtLogoffScript.AcceptsReturn = True
        Me.txtLogoffScript.BackColor = System.Drawing.SystemColors.Window
        Me.txtLogoffScript.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLogoffScript.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogoffScript.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLogoffScript.Location = New System.Drawing.Point(176, 72)
        Me.txtLogoffScript.MaxLength = 0
        Me.txtLogoffScript.Name = "txtLogoffScript"
        Me.txtLogoffScript.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLogoffScript.Size = New System.Drawing.Size(57, 20)
        Me.txtLogoffScript.TabIndex = 61
        Me.txtLogoffScript.Tag = "txtLogoffScript"
        Me.txtLogoffScript.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me.txtLogoffScript, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        'txtLoginHtmlID
        '
        Me.txtLoginHtmlID.AcceptsReturn = True
        Me.txtLoginHtmlID.BackColor = System.Drawing.SystemColors.Window
        Me.txtLoginHtmlID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLoginHtmlID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoginHtmlID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLoginHtmlID.Location = New System.Drawing.Point(8, 32)
        Me.txtLoginHtmlID.MaxLength = 0
        Me.txtLoginHtmlID.Name = "txtLoginHtmlID"
        Me.txtLoginHtmlID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLoginHtmlID.Size = New System.Drawing.Size(193, 20)
        Me.txtLoginHtmlID.TabIndex = 60
        Me.txtLoginHtmlID.Tag = "txtLoginHtmlID"
        Me.txtLoginHtmlID.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me.txtLoginHtmlID, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        'txtLoginNonHtmlID
        '
        Me.txtLoginNonHtmlID.AcceptsReturn = True
        Me.txtLoginNonHtmlID.BackColor = System.Drawing.SystemColors.Window
        Me.txtLoginNonHtmlID.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtLoginNonHtmlID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLoginNonHtmlID.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtLoginNonHtmlID.Location = New System.Drawing.Point(8, 72)
        Me.txtLoginNonHtmlID.MaxLength = 0
        Me.txtLoginNonHtmlID.Name = "txtLoginNonHtmlID"
        Me.txtLoginNonHtmlID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtLoginNonHtmlID.Size = New System.Drawing.Size(97, 20)
        Me.txtLoginNonHtmlID.TabIndex = 59
        Me.txtLoginNonHtmlID.Tag = "txtLoginNonHtmlID"
        Me.txtLoginNonHtmlID.Text = "Login"
        Me.txtLoginNonHtmlID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtLoginNonHtmlID, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_lbl_4
        '
        Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(176, 56)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(73, 17)
        Me._lbl_4.TabIndex = 64
        Me._lbl_4.Text = "Logoff Script"
        '
        '_lbl_5
        '
        Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
        Me._lbl_5.Location = New System.Drawing.Point(8, 16)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(201, 17)
        Me._lbl_5.TabIndex = 63
        Me._lbl_5.Text = "Login Screen HTML Identifier"
        '
        '_lbl_6
        '
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_6, CType(6, Short))
        Me._lbl_6.Location = New System.Drawing.Point(8, 56)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(201, 17)
        Me._lbl_6.TabIndex = 62
        Me._lbl_6.Text = "Login Screen non HTML Identifier"
        '
        'Frame12
        '
        Me.Frame12.BackColor = System.Drawing.SystemColors.Control
        Me.Frame12.Controls.Add(Me._chkListQueryDO_0)
        Me.Frame12.Controls.Add(Me._chkListQueryDO_1)
        Me.Frame12.Controls.Add(Me._chkListQueryDO_2)
        Me.Frame12.Controls.Add(Me._chkListQueryDO_3)
        Me.Frame12.Controls.Add(Me._chkListQueryDO_4)
        Me.Frame12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame12.Location = New System.Drawing.Point(96, 56)
        Me.Frame12.Name = "Frame12"
        Me.Frame12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame12.Size = New System.Drawing.Size(193, 137)
        Me.Frame12.TabIndex = 52
        Me.Frame12.TabStop = False
        Me.Frame12.Text = "Query Before Control"
        Me.ToolTip1.SetToolTip(Me.Frame12, "(For Testing Only)")
        '
        '_chkListQueryDO_0
        '
        Me._chkListQueryDO_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkListQueryDO_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkListQueryDO_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkListQueryDO_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListQueryDO.SetIndex(Me._chkListQueryDO_0, CType(0, Short))
        Me._chkListQueryDO_0.Location = New System.Drawing.Point(8, 16)
        Me._chkListQueryDO_0.Name = "_chkListQueryDO_0"
        Me._chkListQueryDO_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkListQueryDO_0.Size = New System.Drawing.Size(121, 25)
        Me._chkListQueryDO_0.TabIndex = 57
        Me._chkListQueryDO_0.Tag = "chkListQueryDO"
        Me._chkListQueryDO_0.Text = "None"
        Me.ToolTip1.SetToolTip(Me._chkListQueryDO_0, "(For Testing Only)")
        Me._chkListQueryDO_0.UseVisualStyleBackColor = False
        '
        '_chkListQueryDO_1
        '
        Me._chkListQueryDO_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkListQueryDO_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkListQueryDO_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkListQueryDO_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListQueryDO.SetIndex(Me._chkListQueryDO_1, CType(1, Short))
        Me._chkListQueryDO_1.Location = New System.Drawing.Point(8, 32)
        Me._chkListQueryDO_1.Name = "_chkListQueryDO_1"
        Me._chkListQueryDO_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkListQueryDO_1.Size = New System.Drawing.Size(121, 25)
        Me._chkListQueryDO_1.TabIndex = 56
        Me._chkListQueryDO_1.Tag = "chkListQueryDO"
        Me._chkListQueryDO_1.Text = "After Data Ext Add"
        Me.ToolTip1.SetToolTip(Me._chkListQueryDO_1, "(For Testing Only)")
        Me._chkListQueryDO_1.UseVisualStyleBackColor = False
        '
        '_chkListQueryDO_2
        '
        Me._chkListQueryDO_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkListQueryDO_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkListQueryDO_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkListQueryDO_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListQueryDO.SetIndex(Me._chkListQueryDO_2, CType(2, Short))
        Me._chkListQueryDO_2.Location = New System.Drawing.Point(8, 48)
        Me._chkListQueryDO_2.Name = "_chkListQueryDO_2"
        Me._chkListQueryDO_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkListQueryDO_2.Size = New System.Drawing.Size(121, 25)
        Me._chkListQueryDO_2.TabIndex = 55
        Me._chkListQueryDO_2.Tag = "chkListQueryDO"
        Me._chkListQueryDO_2.Text = "After Data Ext Mod"
        Me.ToolTip1.SetToolTip(Me._chkListQueryDO_2, "(For Testing Only)")
        Me._chkListQueryDO_2.UseVisualStyleBackColor = False
        '
        '_chkListQueryDO_3
        '
        Me._chkListQueryDO_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkListQueryDO_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkListQueryDO_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkListQueryDO_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListQueryDO.SetIndex(Me._chkListQueryDO_3, CType(3, Short))
        Me._chkListQueryDO_3.Location = New System.Drawing.Point(8, 72)
        Me._chkListQueryDO_3.Name = "_chkListQueryDO_3"
        Me._chkListQueryDO_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkListQueryDO_3.Size = New System.Drawing.Size(121, 25)
        Me._chkListQueryDO_3.TabIndex = 54
        Me._chkListQueryDO_3.Tag = "chkListQueryDO"
        Me._chkListQueryDO_3.Text = "After All Data Exts"
        Me.ToolTip1.SetToolTip(Me._chkListQueryDO_3, "(For Testing Only)")
        Me._chkListQueryDO_3.UseVisualStyleBackColor = False
        '
        '_chkListQueryDO_4
        '
        Me._chkListQueryDO_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkListQueryDO_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkListQueryDO_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkListQueryDO_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkListQueryDO.SetIndex(Me._chkListQueryDO_4, CType(4, Short))
        Me._chkListQueryDO_4.Location = New System.Drawing.Point(8, 96)
        Me._chkListQueryDO_4.Name = "_chkListQueryDO_4"
        Me._chkListQueryDO_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkListQueryDO_4.Size = New System.Drawing.Size(121, 25)
        Me._chkListQueryDO_4.TabIndex = 53
        Me._chkListQueryDO_4.Tag = "chkListQueryDO"
        Me._chkListQueryDO_4.Text = "Before Item Modify"
        Me.ToolTip1.SetToolTip(Me._chkListQueryDO_4, "(For Testing Only)")
        Me._chkListQueryDO_4.UseVisualStyleBackColor = False
        '
        'chkDisplayInQB
        '
        Me.chkDisplayInQB.BackColor = System.Drawing.SystemColors.Control
        Me.chkDisplayInQB.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDisplayInQB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDisplayInQB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDisplayInQB.Location = New System.Drawing.Point(24, 48)
        Me.chkDisplayInQB.Name = "chkDisplayInQB"
        Me.chkDisplayInQB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDisplayInQB.Size = New System.Drawing.Size(169, 17)
        Me.chkDisplayInQB.TabIndex = 95
        Me.chkDisplayInQB.Tag = "chkDisplayInQB"
        Me.chkDisplayInQB.Text = "Display Report In QB"
        Me.ToolTip1.SetToolTip(Me.chkDisplayInQB, "(for testing only)")
        Me.chkDisplayInQB.UseVisualStyleBackColor = False
        '
        '_fraLogin_0
        '
        Me._fraLogin_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraLogin_0.Controls.Add(Me._txtLoginPasswordKW_0)
        Me._fraLogin_0.Controls.Add(Me._txtLoginUserKW_0)
        Me._fraLogin_0.Controls.Add(Me._txtLoginNonHtmlID_0)
        Me._fraLogin_0.Controls.Add(Me._txtLoginHtmlID_0)
        Me._fraLogin_0.Controls.Add(Me._txtLogoffScript_0)
        Me._fraLogin_0.Controls.Add(Me._lbl_64)
        Me._fraLogin_0.Controls.Add(Me._lbl_63)
        Me._fraLogin_0.Controls.Add(Me._lbl_62)
        Me._fraLogin_0.Controls.Add(Me._lbl_61)
        Me._fraLogin_0.Controls.Add(Me._lbl_60)
        Me._fraLogin_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraLogin_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLogin_0.Location = New System.Drawing.Point(6, 19)
        Me._fraLogin_0.Name = "_fraLogin_0"
        Me._fraLogin_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLogin_0.Size = New System.Drawing.Size(806, 71)
        Me._fraLogin_0.TabIndex = 200
        Me._fraLogin_0.TabStop = False
        Me._fraLogin_0.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me._fraLogin_0, "This section is used to identify the web carts login screen and logoff script (For" &
                " Testing Only)")
        '
        '_txtLoginPasswordKW_0
        '
        Me._txtLoginPasswordKW_0.AcceptsReturn = True
        Me._txtLoginPasswordKW_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginPasswordKW_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginPasswordKW_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginPasswordKW_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginPasswordKW_0.Location = New System.Drawing.Point(647, 33)
        Me._txtLoginPasswordKW_0.MaxLength = 0
        Me._txtLoginPasswordKW_0.Name = "_txtLoginPasswordKW_0"
        Me._txtLoginPasswordKW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginPasswordKW_0.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginPasswordKW_0.TabIndex = 208
        Me._txtLoginPasswordKW_0.Tag = "_txtLoginPasswordKW_0"
        Me._txtLoginPasswordKW_0.Text = "password"
        Me.ToolTip1.SetToolTip(Me._txtLoginPasswordKW_0, "The keyword used on the login for the password")
        '
        '_txtLoginUserKW_0
        '
        Me._txtLoginUserKW_0.AcceptsReturn = True
        Me._txtLoginUserKW_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginUserKW_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginUserKW_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginUserKW_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginUserKW_0.Location = New System.Drawing.Point(509, 32)
        Me._txtLoginUserKW_0.MaxLength = 0
        Me._txtLoginUserKW_0.Name = "_txtLoginUserKW_0"
        Me._txtLoginUserKW_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginUserKW_0.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginUserKW_0.TabIndex = 206
        Me._txtLoginUserKW_0.Tag = "_txtLoginUserKW_0"
        Me._txtLoginUserKW_0.Text = "email_address"
        Me.ToolTip1.SetToolTip(Me._txtLoginUserKW_0, "The kwyword used on the login for for the userid")
        '
        '_txtLoginNonHtmlID_0
        '
        Me._txtLoginNonHtmlID_0.AcceptsReturn = True
        Me._txtLoginNonHtmlID_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginNonHtmlID_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginNonHtmlID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginNonHtmlID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginNonHtmlID_0.Location = New System.Drawing.Point(226, 32)
        Me._txtLoginNonHtmlID_0.MaxLength = 0
        Me._txtLoginNonHtmlID_0.Name = "_txtLoginNonHtmlID_0"
        Me._txtLoginNonHtmlID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginNonHtmlID_0.Size = New System.Drawing.Size(97, 20)
        Me._txtLoginNonHtmlID_0.TabIndex = 202
        Me._txtLoginNonHtmlID_0.Tag = "txtLoginNonHtmlID"
        Me._txtLoginNonHtmlID_0.Text = "Login"
        Me._txtLoginNonHtmlID_0.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._txtLoginNonHtmlID_0, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_txtLoginHtmlID_0
        '
        Me._txtLoginHtmlID_0.AcceptsReturn = True
        Me._txtLoginHtmlID_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginHtmlID_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginHtmlID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginHtmlID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginHtmlID_0.Location = New System.Drawing.Point(8, 32)
        Me._txtLoginHtmlID_0.MaxLength = 0
        Me._txtLoginHtmlID_0.Name = "_txtLoginHtmlID_0"
        Me._txtLoginHtmlID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginHtmlID_0.Size = New System.Drawing.Size(193, 20)
        Me._txtLoginHtmlID_0.TabIndex = 201
        Me._txtLoginHtmlID_0.Tag = "_txtLoginHtmlID_0"
        Me._txtLoginHtmlID_0.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me._txtLoginHtmlID_0, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        '_txtLogoffScript_0
        '
        Me._txtLogoffScript_0.AcceptsReturn = True
        Me._txtLogoffScript_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtLogoffScript_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLogoffScript_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLogoffScript_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLogoffScript_0.Location = New System.Drawing.Point(410, 32)
        Me._txtLogoffScript_0.MaxLength = 0
        Me._txtLogoffScript_0.Name = "_txtLogoffScript_0"
        Me._txtLogoffScript_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLogoffScript_0.Size = New System.Drawing.Size(57, 20)
        Me._txtLogoffScript_0.TabIndex = 200
        Me._txtLogoffScript_0.Tag = "_txtLogoffScript_0"
        Me._txtLogoffScript_0.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me._txtLogoffScript_0, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        '_lbl_64
        '
        Me._lbl_64.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_64.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_64.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_64.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_64.Location = New System.Drawing.Point(647, 17)
        Me._lbl_64.Name = "_lbl_64"
        Me._lbl_64.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_64.Size = New System.Drawing.Size(121, 17)
        Me._lbl_64.TabIndex = 209
        Me._lbl_64.Text = "Login password keyord"
        '
        '_lbl_63
        '
        Me._lbl_63.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_63.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_63.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_63.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_63.Location = New System.Drawing.Point(509, 16)
        Me._lbl_63.Name = "_lbl_63"
        Me._lbl_63.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_63.Size = New System.Drawing.Size(113, 17)
        Me._lbl_63.TabIndex = 207
        Me._lbl_63.Text = "Login user keyord"
        '
        '_lbl_62
        '
        Me._lbl_62.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_62.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_62.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_62.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_62.Location = New System.Drawing.Point(226, 16)
        Me._lbl_62.Name = "_lbl_62"
        Me._lbl_62.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_62.Size = New System.Drawing.Size(169, 17)
        Me._lbl_62.TabIndex = 205
        Me._lbl_62.Text = "Login Screen non HTML Identifier"
        '
        '_lbl_61
        '
        Me._lbl_61.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_61.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_61.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_61.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_61.Location = New System.Drawing.Point(8, 16)
        Me._lbl_61.Name = "_lbl_61"
        Me._lbl_61.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_61.Size = New System.Drawing.Size(201, 17)
        Me._lbl_61.TabIndex = 204
        Me._lbl_61.Text = "Login Screen HTML Identifier"
        '
        '_lbl_60
        '
        Me._lbl_60.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_60.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_60.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_60.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lbl_60.Location = New System.Drawing.Point(410, 16)
        Me._lbl_60.Name = "_lbl_60"
        Me._lbl_60.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_60.Size = New System.Drawing.Size(73, 17)
        Me._lbl_60.TabIndex = 203
        Me._lbl_60.Text = "Logoff Script"
        '
        '_fraLogin_1
        '
        Me._fraLogin_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraLogin_1.Controls.Add(Me._txtLoginPasswordKW_)
        Me._fraLogin_1.Controls.Add(Me._txtLoginUserKW_1)
        Me._fraLogin_1.Controls.Add(Me._txtLoginNonHtmlID_1)
        Me._fraLogin_1.Controls.Add(Me._txtLoginHtmlID_1)
        Me._fraLogin_1.Controls.Add(Me._txtLogoffScript_1)
        Me._fraLogin_1.Controls.Add(Me.Label1)
        Me._fraLogin_1.Controls.Add(Me.Label2)
        Me._fraLogin_1.Controls.Add(Me.Label3)
        Me._fraLogin_1.Controls.Add(Me.Label4)
        Me._fraLogin_1.Controls.Add(Me.Label5)
        Me._fraLogin_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraLogin_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLogin_1.Location = New System.Drawing.Point(6, 109)
        Me._fraLogin_1.Name = "_fraLogin_1"
        Me._fraLogin_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLogin_1.Size = New System.Drawing.Size(806, 71)
        Me._fraLogin_1.TabIndex = 201
        Me._fraLogin_1.TabStop = False
        Me._fraLogin_1.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me._fraLogin_1, "This section is used to identify the web carts login screen and logoff script (For" &
                " Testing Only)")
        '
        '_txtLoginPasswordKW_
        '
        Me._txtLoginPasswordKW_.AcceptsReturn = True
        Me._txtLoginPasswordKW_.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginPasswordKW_.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginPasswordKW_.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginPasswordKW_.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginPasswordKW_.Location = New System.Drawing.Point(647, 33)
        Me._txtLoginPasswordKW_.MaxLength = 0
        Me._txtLoginPasswordKW_.Name = "_txtLoginPasswordKW_"
        Me._txtLoginPasswordKW_.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginPasswordKW_.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginPasswordKW_.TabIndex = 208
        Me._txtLoginPasswordKW_.Tag = "_txtLoginPasswordKW_1"
        Me._txtLoginPasswordKW_.Text = "password"
        Me.ToolTip1.SetToolTip(Me._txtLoginPasswordKW_, "The keyword used on the login for the password")
        '
        '_txtLoginUserKW_1
        '
        Me._txtLoginUserKW_1.AcceptsReturn = True
        Me._txtLoginUserKW_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginUserKW_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginUserKW_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginUserKW_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginUserKW_1.Location = New System.Drawing.Point(509, 32)
        Me._txtLoginUserKW_1.MaxLength = 0
        Me._txtLoginUserKW_1.Name = "_txtLoginUserKW_1"
        Me._txtLoginUserKW_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginUserKW_1.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginUserKW_1.TabIndex = 206
        Me._txtLoginUserKW_1.Tag = "_txtLoginUserKW_1"
        Me._txtLoginUserKW_1.Text = "email_address"
        Me.ToolTip1.SetToolTip(Me._txtLoginUserKW_1, "The kwyword used on the login for for the userid")
        '
        '_txtLoginNonHtmlID_1
        '
        Me._txtLoginNonHtmlID_1.AcceptsReturn = True
        Me._txtLoginNonHtmlID_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginNonHtmlID_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginNonHtmlID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginNonHtmlID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginNonHtmlID_1.Location = New System.Drawing.Point(226, 32)
        Me._txtLoginNonHtmlID_1.MaxLength = 0
        Me._txtLoginNonHtmlID_1.Name = "_txtLoginNonHtmlID_1"
        Me._txtLoginNonHtmlID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginNonHtmlID_1.Size = New System.Drawing.Size(97, 20)
        Me._txtLoginNonHtmlID_1.TabIndex = 202
        Me._txtLoginNonHtmlID_1.Tag = "_txtLoginNonHtmlID_1"
        Me._txtLoginNonHtmlID_1.Text = "Login"
        Me._txtLoginNonHtmlID_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._txtLoginNonHtmlID_1, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_txtLoginHtmlID_1
        '
        Me._txtLoginHtmlID_1.AcceptsReturn = True
        Me._txtLoginHtmlID_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginHtmlID_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginHtmlID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginHtmlID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginHtmlID_1.Location = New System.Drawing.Point(8, 32)
        Me._txtLoginHtmlID_1.MaxLength = 0
        Me._txtLoginHtmlID_1.Name = "_txtLoginHtmlID_1"
        Me._txtLoginHtmlID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginHtmlID_1.Size = New System.Drawing.Size(193, 20)
        Me._txtLoginHtmlID_1.TabIndex = 201
        Me._txtLoginHtmlID_1.Tag = "_txtLoginHtmlID_1"
        Me._txtLoginHtmlID_1.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me._txtLoginHtmlID_1, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        '_txtLogoffScript_1
        '
        Me._txtLogoffScript_1.AcceptsReturn = True
        Me._txtLogoffScript_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtLogoffScript_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLogoffScript_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLogoffScript_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLogoffScript_1.Location = New System.Drawing.Point(410, 32)
        Me._txtLogoffScript_1.MaxLength = 0
        Me._txtLogoffScript_1.Name = "_txtLogoffScript_1"
        Me._txtLogoffScript_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLogoffScript_1.Size = New System.Drawing.Size(57, 20)
        Me._txtLogoffScript_1.TabIndex = 200
        Me._txtLogoffScript_1.Tag = "_txtLogoffScript_1"
        Me._txtLogoffScript_1.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me._txtLogoffScript_1, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Control
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(647, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(121, 17)
        Me.Label1.TabIndex = 209
        Me.Label1.Text = "Login password keyord"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.SystemColors.Control
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(509, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(113, 17)
        Me.Label2.TabIndex = 207
        Me.Label2.Text = "Login user keyord"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(226, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label3.Size = New System.Drawing.Size(169, 17)
        Me.Label3.TabIndex = 205
        Me.Label3.Text = "Login Screen non HTML Identifier"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(8, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(201, 17)
        Me.Label4.TabIndex = 204
        Me.Label4.Text = "Login Screen HTML Identifier"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(410, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(73, 17)
        Me.Label5.TabIndex = 203
        Me.Label5.Text = "Logoff Script"
        '
        '_fraLogin_2
        '
        Me._fraLogin_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraLogin_2.Controls.Add(Me._txtLoginPasswordKW_2)
        Me._fraLogin_2.Controls.Add(Me._txtLoginUserKW_2)
        Me._fraLogin_2.Controls.Add(Me._txtLoginNonHtmlID_2)
        Me._fraLogin_2.Controls.Add(Me._txtLoginHtmlID_2)
        Me._fraLogin_2.Controls.Add(Me._txtLogoffScript_2)
        Me._fraLogin_2.Controls.Add(Me.Label6)
        Me._fraLogin_2.Controls.Add(Me.Label7)
        Me._fraLogin_2.Controls.Add(Me.Label8)
        Me._fraLogin_2.Controls.Add(Me.Label9)
        Me._fraLogin_2.Controls.Add(Me.Label10)
        Me._fraLogin_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraLogin_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLogin_2.Location = New System.Drawing.Point(6, 186)
        Me._fraLogin_2.Name = "_fraLogin_2"
        Me._fraLogin_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLogin_2.Size = New System.Drawing.Size(806, 71)
        Me._fraLogin_2.TabIndex = 202
        Me._fraLogin_2.TabStop = False
        Me._fraLogin_2.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me._fraLogin_2, "This section is used to identify the web carts login screen and logoff script (For" &
                " Testing Only)")
        '
        '_txtLoginPasswordKW_2
        '
        Me._txtLoginPasswordKW_2.AcceptsReturn = True
        Me._txtLoginPasswordKW_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginPasswordKW_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginPasswordKW_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginPasswordKW_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginPasswordKW_2.Location = New System.Drawing.Point(647, 33)
        Me._txtLoginPasswordKW_2.MaxLength = 0
        Me._txtLoginPasswordKW_2.Name = "_txtLoginPasswordKW_2"
        Me._txtLoginPasswordKW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginPasswordKW_2.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginPasswordKW_2.TabIndex = 208
        Me._txtLoginPasswordKW_2.Tag = "_txtLoginPasswordKW_2"
        Me._txtLoginPasswordKW_2.Text = "password"
        Me.ToolTip1.SetToolTip(Me._txtLoginPasswordKW_2, "The keyword used on the login for the password")
        '
        '_txtLoginUserKW_2
        '
        Me._txtLoginUserKW_2.AcceptsReturn = True
        Me._txtLoginUserKW_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginUserKW_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginUserKW_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginUserKW_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginUserKW_2.Location = New System.Drawing.Point(509, 32)
        Me._txtLoginUserKW_2.MaxLength = 0
        Me._txtLoginUserKW_2.Name = "_txtLoginUserKW_2"
        Me._txtLoginUserKW_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginUserKW_2.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginUserKW_2.TabIndex = 206
        Me._txtLoginUserKW_2.Tag = "_txtLoginUserKW_2"
        Me._txtLoginUserKW_2.Text = "email_address"
        Me.ToolTip1.SetToolTip(Me._txtLoginUserKW_2, "The kwyword used on the login for for the userid")
        '
        '_txtLoginNonHtmlID_2
        '
        Me._txtLoginNonHtmlID_2.AcceptsReturn = True
        Me._txtLoginNonHtmlID_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginNonHtmlID_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginNonHtmlID_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginNonHtmlID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginNonHtmlID_2.Location = New System.Drawing.Point(226, 32)
        Me._txtLoginNonHtmlID_2.MaxLength = 0
        Me._txtLoginNonHtmlID_2.Name = "_txtLoginNonHtmlID_2"
        Me._txtLoginNonHtmlID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginNonHtmlID_2.Size = New System.Drawing.Size(97, 20)
        Me._txtLoginNonHtmlID_2.TabIndex = 202
        Me._txtLoginNonHtmlID_2.Tag = "_txtLoginNonHtmlID_2"
        Me._txtLoginNonHtmlID_2.Text = "Login"
        Me._txtLoginNonHtmlID_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._txtLoginNonHtmlID_2, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_txtLoginHtmlID_2
        '
        Me._txtLoginHtmlID_2.AcceptsReturn = True
        Me._txtLoginHtmlID_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginHtmlID_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginHtmlID_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginHtmlID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginHtmlID_2.Location = New System.Drawing.Point(8, 32)
        Me._txtLoginHtmlID_2.MaxLength = 0
        Me._txtLoginHtmlID_2.Name = "_txtLoginHtmlID_2"
        Me._txtLoginHtmlID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginHtmlID_2.Size = New System.Drawing.Size(193, 20)
        Me._txtLoginHtmlID_2.TabIndex = 201
        Me._txtLoginHtmlID_2.Tag = "_txtLoginHtmlID_2"
        Me._txtLoginHtmlID_2.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me._txtLoginHtmlID_2, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        '_txtLogoffScript_2
        '
        Me._txtLogoffScript_2.AcceptsReturn = True
        Me._txtLogoffScript_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtLogoffScript_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLogoffScript_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLogoffScript_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLogoffScript_2.Location = New System.Drawing.Point(410, 32)
        Me._txtLogoffScript_2.MaxLength = 0
        Me._txtLogoffScript_2.Name = "_txtLogoffScript_2"
        Me._txtLogoffScript_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLogoffScript_2.Size = New System.Drawing.Size(57, 20)
        Me._txtLogoffScript_2.TabIndex = 200
        Me._txtLogoffScript_2.Tag = "_txtLogoffScript_2"
        Me._txtLogoffScript_2.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me._txtLogoffScript_2, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(647, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(121, 17)
        Me.Label6.TabIndex = 209
        Me.Label6.Text = "Login password keyord"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.SystemColors.Control
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(509, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(113, 17)
        Me.Label7.TabIndex = 207
        Me.Label7.Text = "Login user keyord"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.SystemColors.Control
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(226, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label8.Size = New System.Drawing.Size(169, 17)
        Me.Label8.TabIndex = 205
        Me.Label8.Text = "Login Screen non HTML Identifier"
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.Control
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(201, 17)
        Me.Label9.TabIndex = 204
        Me.Label9.Text = "Login Screen HTML Identifier"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.Control
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(410, 16)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(73, 17)
        Me.Label10.TabIndex = 203
        Me.Label10.Text = "Logoff Script"
        '
        '_fraLogin_3
        '
        Me._fraLogin_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraLogin_3.Controls.Add(Me._txtLoginPasswordKW_3)
        Me._fraLogin_3.Controls.Add(Me._txtLoginUserKW_3)
        Me._fraLogin_3.Controls.Add(Me._txtLoginNonHtmlID_3)
        Me._fraLogin_3.Controls.Add(Me._txtLoginHtmlID_3)
        Me._fraLogin_3.Controls.Add(Me._txtLogoffScript_3)
        Me._fraLogin_3.Controls.Add(Me.Label11)
        Me._fraLogin_3.Controls.Add(Me.Label12)
        Me._fraLogin_3.Controls.Add(Me.Label13)
        Me._fraLogin_3.Controls.Add(Me.Label14)
        Me._fraLogin_3.Controls.Add(Me.Label15)
        Me._fraLogin_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraLogin_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLogin_3.Location = New System.Drawing.Point(6, 263)
        Me._fraLogin_3.Name = "_fraLogin_3"
        Me._fraLogin_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLogin_3.Size = New System.Drawing.Size(806, 71)
        Me._fraLogin_3.TabIndex = 203
        Me._fraLogin_3.TabStop = False
        Me._fraLogin_3.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me._fraLogin_3, "This section is used to identify the web carts login screen and logoff script (For" &
                " Testing Only)")
        '
        '_txtLoginPasswordKW_3
        '
        Me._txtLoginPasswordKW_3.AcceptsReturn = True
        Me._txtLoginPasswordKW_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginPasswordKW_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginPasswordKW_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginPasswordKW_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginPasswordKW_3.Location = New System.Drawing.Point(647, 33)
        Me._txtLoginPasswordKW_3.MaxLength = 0
        Me._txtLoginPasswordKW_3.Name = "_txtLoginPasswordKW_3"
        Me._txtLoginPasswordKW_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginPasswordKW_3.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginPasswordKW_3.TabIndex = 208
        Me._txtLoginPasswordKW_3.Tag = "_txtLoginPasswordKW_3"
        Me._txtLoginPasswordKW_3.Text = "password"
        Me.ToolTip1.SetToolTip(Me._txtLoginPasswordKW_3, "The keyword used on the login for the password")
        '
        '_txtLoginUserKW_3
        '
        Me._txtLoginUserKW_3.AcceptsReturn = True
        Me._txtLoginUserKW_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginUserKW_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginUserKW_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginUserKW_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginUserKW_3.Location = New System.Drawing.Point(509, 32)
        Me._txtLoginUserKW_3.MaxLength = 0
        Me._txtLoginUserKW_3.Name = "_txtLoginUserKW_3"
        Me._txtLoginUserKW_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginUserKW_3.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginUserKW_3.TabIndex = 206
        Me._txtLoginUserKW_3.Tag = "_txtLoginUserKW_3"
        Me._txtLoginUserKW_3.Text = "email_address"
        Me.ToolTip1.SetToolTip(Me._txtLoginUserKW_3, "The kwyword used on the login for for the userid")
        '
        '_txtLoginNonHtmlID_3
        '
        Me._txtLoginNonHtmlID_3.AcceptsReturn = True
        Me._txtLoginNonHtmlID_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginNonHtmlID_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginNonHtmlID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginNonHtmlID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginNonHtmlID_3.Location = New System.Drawing.Point(226, 32)
        Me._txtLoginNonHtmlID_3.MaxLength = 0
        Me._txtLoginNonHtmlID_3.Name = "_txtLoginNonHtmlID_3"
        Me._txtLoginNonHtmlID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginNonHtmlID_3.Size = New System.Drawing.Size(97, 20)
        Me._txtLoginNonHtmlID_3.TabIndex = 202
        Me._txtLoginNonHtmlID_3.Tag = "_txtLoginNonHtmlID_3"
        Me._txtLoginNonHtmlID_3.Text = "Login"
        Me._txtLoginNonHtmlID_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._txtLoginNonHtmlID_3, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_txtLoginHtmlID_3
        '
        Me._txtLoginHtmlID_3.AcceptsReturn = True
        Me._txtLoginHtmlID_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginHtmlID_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginHtmlID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginHtmlID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginHtmlID_3.Location = New System.Drawing.Point(8, 32)
        Me._txtLoginHtmlID_3.MaxLength = 0
        Me._txtLoginHtmlID_3.Name = "_txtLoginHtmlID_3"
        Me._txtLoginHtmlID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginHtmlID_3.Size = New System.Drawing.Size(193, 20)
        Me._txtLoginHtmlID_3.TabIndex = 201
        Me._txtLoginHtmlID_3.Tag = "_txtLoginHtmlID_3"
        Me._txtLoginHtmlID_3.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me._txtLoginHtmlID_3, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        '_txtLogoffScript_3
        '
        Me._txtLogoffScript_3.AcceptsReturn = True
        Me._txtLogoffScript_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtLogoffScript_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLogoffScript_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLogoffScript_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLogoffScript_3.Location = New System.Drawing.Point(410, 32)
        Me._txtLogoffScript_3.MaxLength = 0
        Me._txtLogoffScript_3.Name = "_txtLogoffScript_3"
        Me._txtLogoffScript_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLogoffScript_3.Size = New System.Drawing.Size(57, 20)
        Me._txtLogoffScript_3.TabIndex = 200
        Me._txtLogoffScript_3.Tag = "_txtLogoffScript_3"
        Me._txtLogoffScript_3.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me._txtLogoffScript_3, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(647, 17)
        Me.Label11.Name = "Label11"
        Me.Label11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label11.Size = New System.Drawing.Size(121, 17)
        Me.Label11.TabIndex = 209
        Me.Label11.Text = "Login password keyord"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(509, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(113, 17)
        Me.Label12.TabIndex = 207
        Me.Label12.Text = "Login user keyord"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(226, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(169, 17)
        Me.Label13.TabIndex = 205
        Me.Label13.Text = "Login Screen non HTML Identifier"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(8, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(201, 17)
        Me.Label14.TabIndex = 204
        Me.Label14.Text = "Login Screen HTML Identifier"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(410, 16)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(73, 17)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Logoff Script"
        '
        '_fraLogin_4
        '
        Me._fraLogin_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraLogin_4.Controls.Add(Me._txtLoginPasswordKW_4)
        Me._fraLogin_4.Controls.Add(Me._txtLoginUserKW_4)
        Me._fraLogin_4.Controls.Add(Me._txtLoginNonHtmlID_4)
        Me._fraLogin_4.Controls.Add(Me._txtLoginHtmlID_4)
        Me._fraLogin_4.Controls.Add(Me._txtLogoffScript_4)
        Me._fraLogin_4.Controls.Add(Me.Label16)
        Me._fraLogin_4.Controls.Add(Me.Label17)
        Me._fraLogin_4.Controls.Add(Me.Label18)
        Me._fraLogin_4.Controls.Add(Me.Label19)
        Me._fraLogin_4.Controls.Add(Me.Label20)
        Me._fraLogin_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraLogin_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me._fraLogin_4.Location = New System.Drawing.Point(6, 340)
        Me._fraLogin_4.Name = "_fraLogin_4"
        Me._fraLogin_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraLogin_4.Size = New System.Drawing.Size(806, 71)
        Me._fraLogin_4.TabIndex = 204
        Me._fraLogin_4.TabStop = False
        Me._fraLogin_4.Text = "Login / Logoff (osCommerce Cre Loaded Only)"
        Me.ToolTip1.SetToolTip(Me._fraLogin_4, "This section is used to identify the web carts login screen and logoff script (For" &
                " Testing Only)")
        '
        '_txtLoginPasswordKW_4
        '
        Me._txtLoginPasswordKW_4.AcceptsReturn = True
        Me._txtLoginPasswordKW_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginPasswordKW_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginPasswordKW_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginPasswordKW_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginPasswordKW_4.Location = New System.Drawing.Point(647, 33)
        Me._txtLoginPasswordKW_4.MaxLength = 0
        Me._txtLoginPasswordKW_4.Name = "_txtLoginPasswordKW_4"
        Me._txtLoginPasswordKW_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginPasswordKW_4.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginPasswordKW_4.TabIndex = 208
        Me._txtLoginPasswordKW_4.Tag = "_txtLoginPasswordKW_4"
        Me._txtLoginPasswordKW_4.Text = "password"
        Me.ToolTip1.SetToolTip(Me._txtLoginPasswordKW_4, "The keyword used on the login for the password")
        '
        '_txtLoginUserKW_4
        '
        Me._txtLoginUserKW_4.AcceptsReturn = True
        Me._txtLoginUserKW_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginUserKW_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginUserKW_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginUserKW_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginUserKW_4.Location = New System.Drawing.Point(509, 32)
        Me._txtLoginUserKW_4.MaxLength = 0
        Me._txtLoginUserKW_4.Name = "_txtLoginUserKW_4"
        Me._txtLoginUserKW_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginUserKW_4.Size = New System.Drawing.Size(121, 20)
        Me._txtLoginUserKW_4.TabIndex = 206
        Me._txtLoginUserKW_4.Tag = "_txtLoginUserKW_4"
        Me._txtLoginUserKW_4.Text = "email_address"
        Me.ToolTip1.SetToolTip(Me._txtLoginUserKW_4, "The kwyword used on the login for for the userid")
        '
        '_txtLoginNonHtmlID_4
        '
        Me._txtLoginNonHtmlID_4.AcceptsReturn = True
        Me._txtLoginNonHtmlID_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginNonHtmlID_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginNonHtmlID_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginNonHtmlID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginNonHtmlID_4.Location = New System.Drawing.Point(226, 32)
        Me._txtLoginNonHtmlID_4.MaxLength = 0
        Me._txtLoginNonHtmlID_4.Name = "_txtLoginNonHtmlID_4"
        Me._txtLoginNonHtmlID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginNonHtmlID_4.Size = New System.Drawing.Size(97, 20)
        Me._txtLoginNonHtmlID_4.TabIndex = 202
        Me._txtLoginNonHtmlID_4.Tag = "_txtLoginNonHtmlID_4"
        Me._txtLoginNonHtmlID_4.Text = "Login"
        Me._txtLoginNonHtmlID_4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me._txtLoginNonHtmlID_4, "If this value is in the non html text with the above HTML ID it is a Login Sceren")
        '
        '_txtLoginHtmlID_4
        '
        Me._txtLoginHtmlID_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtLoginHtmlID_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLoginHtmlID_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLoginHtmlID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLoginHtmlID_4.Location = New System.Drawing.Point(8, 32)
        Me._txtLoginHtmlID_4.MaxLength = 0
        Me._txtLoginHtmlID_4.Name = "_txtLoginHtmlID_4"
        Me._txtLoginHtmlID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLoginHtmlID_4.Size = New System.Drawing.Size(193, 20)
        Me._txtLoginHtmlID_4.TabIndex = 201
        Me._txtLoginHtmlID_4.Tag = "_txtLoginHtmlID_4"
        Me._txtLoginHtmlID_4.Text = "<TABLE"
        Me.ToolTip1.SetToolTip(Me._txtLoginHtmlID_4, "If this value is in the HTML text with the below non HTML ID it is a Login Sceren")
        '
        '_txtLogoffScript_4
        '
        Me._txtLogoffScript_4.AcceptsReturn = True
        Me._txtLogoffScript_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtLogoffScript_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtLogoffScript_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtLogoffScript_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._txtLogoffScript_4.Location = New System.Drawing.Point(410, 32)
        Me._txtLogoffScript_4.MaxLength = 0
        Me._txtLogoffScript_4.Name = "_txtLogoffScript_4"
        Me._txtLogoffScript_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtLogoffScript_4.Size = New System.Drawing.Size(57, 20)
        Me._txtLogoffScript_4.TabIndex = 200
        Me._txtLogoffScript_4.Tag = "_txtLogoffScript_4"
        Me._txtLogoffScript_4.Text = "logoff.php"
        Me.ToolTip1.SetToolTip(Me._txtLogoffScript_4, "Script that is concatenated with the URL to logoff. Prefix with 'www' or http for " &
                "full path and not to use Base URL and Cart Path")
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(647, 17)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(121, 17)
        Me.Label16.TabIndex = 209
        Me.Label16.Text = "Login password keyord"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(509, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(113, 17)
        Me.Label17.TabIndex = 207
        Me.Label17.Text = "Login user keyord"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label18.Location = New System.Drawing.Point(226, 16)
        Me.Label18.Name = "Label18"
        Me.Label18.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label18.Size = New System.Drawing.Size(169, 17)
        Me.Label18.TabIndex = 205
        Me.Label18.Text = "Login Screen non HTML Identifier"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label19.Location = New System.Drawing.Point(8, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label19.Size = New System.Drawing.Size(201, 17)
        Me.Label19.TabIndex = 204
        Me.Label19.Text = "Login Screen HTML Identifier"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label20.Location = New System.Drawing.Point(410, 16)
        Me.Label20.Name = "Label20"
        Me.Label20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label20.Size = New System.Drawing.Size(73, 17)
        Me.Label20.TabIndex = 203
        Me.Label20.Text = "Logoff Script"
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage3)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage4)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(0, 8)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(873, 489)
        Me.SSTab1.TabIndex = 2
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(865, 463)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "Misc"
        Me._SSTab1_TabPage0.UseVisualStyleBackColor = True
        '
        '_fraBase_0
        '
        Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_0.Controls.Add(Me.chkMagentoPaymentInvBug)
        Me._fraBase_0.Controls.Add(Me.chkCreditMemoReverseSign)
        Me._fraBase_0.Controls.Add(Me.chkMakeVisibleDTPBug)
        Me._fraBase_0.Controls.Add(Me.chkMaxSecurityUserPwd)
        Me._fraBase_0.Controls.Add(Me.chkPOSXMLDescLenFix)
        Me._fraBase_0.Controls.Add(Me.chkSysFileObjDontNew)
        Me._fraBase_0.Controls.Add(Me.chkSysFileObjDont)
        Me._fraBase_0.Controls.Add(Me.chkResultsDisplayDisabled)
        Me._fraBase_0.Controls.Add(Me.chkRepTabsDontUpdate)
        Me._fraBase_0.Controls.Add(Me.txtMyKeysTime)
        Me._fraBase_0.Controls.Add(Me.txtRepAllSpecChars)
        Me._fraBase_0.Controls.Add(Me.txtMergeFileItemId)
        Me._fraBase_0.Controls.Add(Me.txtMergeOrderParseSize)
        Me._fraBase_0.Controls.Add(Me.chkUseOldCustAddrRtn)
        Me._fraBase_0.Controls.Add(Me.fraWebSpecs)
        Me._fraBase_0.Controls.Add(Me.fraCustomizationos)
        Me._fraBase_0.Controls.Add(Me.chkRepAllSpecChars)
        Me._fraBase_0.Controls.Add(Me.chkRepSpecChars)
        Me._fraBase_0.Controls.Add(Me.Frame4)
        Me._fraBase_0.Controls.Add(Me.chkWriteErrorTrans)
        Me._fraBase_0.Controls.Add(Me._chks_5)
        Me._fraBase_0.Controls.Add(Me.chkAutoMerge)
        Me._fraBase_0.Controls.Add(Me.txtSpecialChars)
        Me._fraBase_0.Controls.Add(Me.chkDontUseParseCSV)
        Me._fraBase_0.Controls.Add(Me.chkDontUseWebExitStr)
        Me._fraBase_0.Controls.Add(Me._lbl_3)
        Me._fraBase_0.Controls.Add(Me._lbl_0)
        Me._fraBase_0.Controls.Add(Me.lblMaxBlankRows)
        Me._fraBase_0.Controls.Add(Me._lbl_26)
        Me._fraBase_0.Controls.Add(Me._lbl_51)
        Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
        Me._fraBase_0.Location = New System.Drawing.Point(8, 24)
        Me._fraBase_0.Name = "_fraBase_0"
        Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_0.Size = New System.Drawing.Size(841, 449)
        Me._fraBase_0.TabIndex = 3
        Me._fraBase_0.TabStop = False
        Me._fraBase_0.Text = "Frame1"
        '
        'chkMagentoPaymentInvBug
        '
        Me.chkMagentoPaymentInvBug.BackColor = System.Drawing.SystemColors.Control
        Me.chkMagentoPaymentInvBug.Checked = True
        Me.chkMagentoPaymentInvBug.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMagentoPaymentInvBug.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMagentoPaymentInvBug.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMagentoPaymentInvBug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMagentoPaymentInvBug.Location = New System.Drawing.Point(336, 43)
        Me.chkMagentoPaymentInvBug.Name = "chkMagentoPaymentInvBug"
        Me.chkMagentoPaymentInvBug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMagentoPaymentInvBug.Size = New System.Drawing.Size(169, 17)
        Me.chkMagentoPaymentInvBug.TabIndex = 153
        Me.chkMagentoPaymentInvBug.Tag = "chkMagentoPaymentInvBug"
        Me.chkMagentoPaymentInvBug.Text = "chkMagentoPaymentInvBug"
        Me.chkMagentoPaymentInvBug.UseVisualStyleBackColor = False
        '
        'chkCreditMemoReverseSign
        '
        Me.chkCreditMemoReverseSign.BackColor = System.Drawing.SystemColors.Control
        Me.chkCreditMemoReverseSign.Checked = True
        Me.chkCreditMemoReverseSign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkCreditMemoReverseSign.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCreditMemoReverseSign.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreditMemoReverseSign.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCreditMemoReverseSign.Location = New System.Drawing.Point(536, 40)
        Me.chkCreditMemoReverseSign.Name = "chkCreditMemoReverseSign"
        Me.chkCreditMemoReverseSign.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCreditMemoReverseSign.Size = New System.Drawing.Size(153, 17)
        Me.chkCreditMemoReverseSign.TabIndex = 132
        Me.chkCreditMemoReverseSign.Tag = "chkCreditMemoReverseSign"
        Me.chkCreditMemoReverseSign.Text = "CreditMemoReverseSign"
        Me.chkCreditMemoReverseSign.UseVisualStyleBackColor = False
        '
        'chkMakeVisibleDTPBug
        '
        Me.chkMakeVisibleDTPBug.BackColor = System.Drawing.SystemColors.Control
        Me.chkMakeVisibleDTPBug.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMakeVisibleDTPBug.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMakeVisibleDTPBug.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMakeVisibleDTPBug.Location = New System.Drawing.Point(590, 321)
        Me.chkMakeVisibleDTPBug.Name = "chkMakeVisibleDTPBug"
        Me.chkMakeVisibleDTPBug.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMakeVisibleDTPBug.Size = New System.Drawing.Size(193, 17)
        Me.chkMakeVisibleDTPBug.TabIndex = 101
        Me.chkMakeVisibleDTPBug.Tag = "chkMakeVisibleDTPBug"
        Me.chkMakeVisibleDTPBug.Text = "MakeVisibleDTPBug"
        Me.chkMakeVisibleDTPBug.UseVisualStyleBackColor = False
        '
        'chkMaxSecurityUserPwd
        '
        Me.chkMaxSecurityUserPwd.BackColor = System.Drawing.SystemColors.Control
        Me.chkMaxSecurityUserPwd.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkMaxSecurityUserPwd.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaxSecurityUserPwd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkMaxSecurityUserPwd.Location = New System.Drawing.Point(536, 23)
        Me.chkMaxSecurityUserPwd.Name = "chkMaxSecurityUserPwd"
        Me.chkMaxSecurityUserPwd.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMaxSecurityUserPwd.Size = New System.Drawing.Size(201, 17)
        Me.chkMaxSecurityUserPwd.TabIndex = 100
        Me.chkMaxSecurityUserPwd.Tag = "chkMaxSecurityUserPwd"
        Me.chkMaxSecurityUserPwd.Text = "Check User/Pswd if possible"
        Me.chkMaxSecurityUserPwd.UseVisualStyleBackColor = False
        Me.chkMaxSecurityUserPwd.Visible = False
        '
        'chkPOSXMLDescLenFix
        '
        Me.chkPOSXMLDescLenFix.AutoSize = True
        Me.chkPOSXMLDescLenFix.Checked = True
        Me.chkPOSXMLDescLenFix.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkPOSXMLDescLenFix.Location = New System.Drawing.Point(22, 370)
        Me.chkPOSXMLDescLenFix.Name = "chkPOSXMLDescLenFix"
        Me.chkPOSXMLDescLenFix.Size = New System.Drawing.Size(125, 18)
        Me.chkPOSXMLDescLenFix.TabIndex = 99
        Me.chkPOSXMLDescLenFix.Tag = "chkPOSXMLDescLenFix"
        Me.chkPOSXMLDescLenFix.Text = "POSXMLDescLenFix"
        Me.chkPOSXMLDescLenFix.UseVisualStyleBackColor = True
        '
        'chkSysFileObjDontNew
        '
        Me.chkSysFileObjDontNew.BackColor = System.Drawing.SystemColors.Control
        Me.chkSysFileObjDontNew.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSysFileObjDontNew.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSysFileObjDontNew.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSysFileObjDontNew.Location = New System.Drawing.Point(24, 328)
        Me.chkSysFileObjDontNew.Name = "chkSysFileObjDontNew"
        Me.chkSysFileObjDontNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSysFileObjDontNew.Size = New System.Drawing.Size(177, 17)
        Me.chkSysFileObjDontNew.TabIndex = 98
        Me.chkSysFileObjDontNew.Tag = "chkSysFileObjDontNew"
        Me.chkSysFileObjDontNew.Text = "chkSysFileObjDontNew"
        Me.chkSysFileObjDontNew.UseVisualStyleBackColor = False
        '
        'chkSysFileObjDont
        '
        Me.chkSysFileObjDont.BackColor = System.Drawing.SystemColors.Control
        Me.chkSysFileObjDont.Checked = True
        Me.chkSysFileObjDont.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSysFileObjDont.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkSysFileObjDont.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSysFileObjDont.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkSysFileObjDont.Location = New System.Drawing.Point(24, 304)
        Me.chkSysFileObjDont.Name = "chkSysFileObjDont"
        Me.chkSysFileObjDont.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkSysFileObjDont.Size = New System.Drawing.Size(177, 17)
        Me.chkSysFileObjDont.TabIndex = 97
        Me.chkSysFileObjDont.Tag = "chkSysFileObjDont"
        Me.chkSysFileObjDont.Text = "SysFileObjDont"
        Me.chkSysFileObjDont.UseVisualStyleBackColor = False
        '
        'chkResultsDisplayDisabled
        '
        Me.chkResultsDisplayDisabled.BackColor = System.Drawing.SystemColors.Control
        Me.chkResultsDisplayDisabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkResultsDisplayDisabled.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkResultsDisplayDisabled.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkResultsDisplayDisabled.Location = New System.Drawing.Point(600, 288)
        Me.chkResultsDisplayDisabled.Name = "chkResultsDisplayDisabled"
        Me.chkResultsDisplayDisabled.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkResultsDisplayDisabled.Size = New System.Drawing.Size(193, 17)
        Me.chkResultsDisplayDisabled.TabIndex = 93
        Me.chkResultsDisplayDisabled.Tag = "chkResultsDisplayDisabled"
        Me.chkResultsDisplayDisabled.Text = "Results Display Disabled"
        Me.chkResultsDisplayDisabled.UseVisualStyleBackColor = False
        '
        'chkRepTabsDontUpdate
        '
        Me.chkRepTabsDontUpdate.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepTabsDontUpdate.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRepTabsDontUpdate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepTabsDontUpdate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepTabsDontUpdate.Location = New System.Drawing.Point(592, 367)
        Me.chkRepTabsDontUpdate.Name = "chkRepTabsDontUpdate"
        Me.chkRepTabsDontUpdate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRepTabsDontUpdate.Size = New System.Drawing.Size(145, 22)
        Me.chkRepTabsDontUpdate.TabIndex = 92
        Me.chkRepTabsDontUpdate.Tag = "chkRepTabsDontUpdate"
        Me.chkRepTabsDontUpdate.Text = "chkRepTabsDontUpdate"
        Me.chkRepTabsDontUpdate.UseVisualStyleBackColor = False
        '
        'txtMyKeysTime
        '
        Me.txtMyKeysTime.AcceptsReturn = True
        Me.txtMyKeysTime.BackColor = System.Drawing.SystemColors.Window
        Me.txtMyKeysTime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtMyKeysTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMyKeysTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMyKeysTime.Location = New System.Drawing.Point(32, 40)
        Me.txtMyKeysTime.MaxLength = 0
        Me.txtMyKeysTime.Name = "txtMyKeysTime"
        Me.txtMyKeysTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtMyKeysTime.Size = New System.Drawing.Size(41, 20)
        Me.txtMyKeysTime.TabIndex = 49
        Me.txtMyKeysTime.Tag = "txtlMyKeysTime"
        Me.txtMyKeysTime.Text = "50"
        '
        'txtRepAllSpecChars
        '
        Me.txtRepAllSpecChars.AcceptsReturn = True
        Me.txtRepAllSpecChars.BackColor = System.Drawing.SystemColors.Window
        Me.txtRepAllSpecChars.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtRepAllSpecChars.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRepAllSpecChars.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRepAllSpecChars.Location = New System.Drawing.Point(232, 112)
        Me.txtRepAllSpecChars.MaxLength = 0
        Me.txtRepAllSpecChars.Name = "txtRepAllSpecChars"
        Me.txtRepAllSpecChars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtRepAllSpecChars.Size = New System.Drawing.Size(17, 20)
        Me.txtRepAllSpecChars.TabIndex = 48
        Me.txtRepAllSpecChars.Tag = "txtRepAllSpecChars"
        '
        'chkUseOldCustAddrRtn
        '
        Me.chkUseOldCustAddrRtn.BackColor = System.Drawing.SystemColors.Control
        Me.chkUseOldCustAddrRtn.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkUseOldCustAddrRtn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseOldCustAddrRtn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkUseOldCustAddrRtn.Location = New System.Drawing.Point(592, 344)
        Me.chkUseOldCustAddrRtn.Name = "chkUseOldCustAddrRtn"
        Me.chkUseOldCustAddrRtn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseOldCustAddrRtn.Size = New System.Drawing.Size(209, 17)
        Me.chkUseOldCustAddrRtn.TabIndex = 38
        Me.chkUseOldCustAddrRtn.Tag = "chkUseOldCustAddrRtn"
        Me.chkUseOldCustAddrRtn.Text = "Use Old Cust Addr Rtn"
        Me.chkUseOldCustAddrRtn.UseVisualStyleBackColor = False
        '
        'fraWebSpecs
        '
        Me.fraWebSpecs.BackColor = System.Drawing.SystemColors.Control
        Me.fraWebSpecs.Controls.Add(Me.txtCartDone)
        Me.fraWebSpecs.Controls.Add(Me.chkCartCrLftoNLIgnore)
        Me.fraWebSpecs.Controls.Add(Me.txtDescCrLf)
        Me.fraWebSpecs.Controls.Add(Me.txtCartMore)
        Me.fraWebSpecs.Controls.Add(Me.txtCartCrLf)
        Me.fraWebSpecs.Controls.Add(Me.txtTab)
        Me.fraWebSpecs.Controls.Add(Me._lbl_2)
        Me.fraWebSpecs.Controls.Add(Me._lbl_21)
        Me.fraWebSpecs.Controls.Add(Me._lbl_23)
        Me.fraWebSpecs.Controls.Add(Me._lbl_22)
        Me.fraWebSpecs.Controls.Add(Me._lbl_24)
        Me.fraWebSpecs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraWebSpecs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraWebSpecs.Location = New System.Drawing.Point(264, 232)
        Me.fraWebSpecs.Name = "fraWebSpecs"
        Me.fraWebSpecs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraWebSpecs.Size = New System.Drawing.Size(313, 161)
        Me.fraWebSpecs.TabIndex = 29
        Me.fraWebSpecs.TabStop = False
        Me.fraWebSpecs.Text = "Special Characters / Fields"
        '
        'chkCartCrLftoNLIgnore
        '
        Me.chkCartCrLftoNLIgnore.BackColor = System.Drawing.SystemColors.Control
        Me.chkCartCrLftoNLIgnore.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkCartCrLftoNLIgnore.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCartCrLftoNLIgnore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkCartCrLftoNLIgnore.Location = New System.Drawing.Point(136, 120)
        Me.chkCartCrLftoNLIgnore.Name = "chkCartCrLftoNLIgnore"
        Me.chkCartCrLftoNLIgnore.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCartCrLftoNLIgnore.Size = New System.Drawing.Size(153, 17)
        Me.chkCartCrLftoNLIgnore.TabIndex = 45
        Me.chkCartCrLftoNLIgnore.Tag = "chkCartCrLftoNLIgnore"
        Me.chkCartCrLftoNLIgnore.Text = "chkCartCrLftoNLIgnore"
        Me.chkCartCrLftoNLIgnore.UseVisualStyleBackColor = False
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(16, 112)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(89, 17)
        Me._lbl_2.TabIndex = 47
        Me._lbl_2.Text = "Cart Done String"
        '
        '_lbl_23
        '
        Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_23.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_23, CType(23, Short))
        Me._lbl_23.Location = New System.Drawing.Point(112, 16)
        Me._lbl_23.Name = "_lbl_23"
        Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_23.Size = New System.Drawing.Size(129, 17)
        Me._lbl_23.TabIndex = 36
        Me._lbl_23.Text = "Item Desc change to CrLf"
        '
        '_lbl_22
        '
        Me._lbl_22.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_22.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_22.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_22.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_22, CType(22, Short))
        Me._lbl_22.Location = New System.Drawing.Point(16, 80)
        Me._lbl_22.Name = "_lbl_22"
        Me._lbl_22.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_22.Size = New System.Drawing.Size(89, 17)
        Me._lbl_22.TabIndex = 35
        Me._lbl_22.Text = "Cart More String"
        '
        'chkRepAllSpecChars
        '
        Me.chkRepAllSpecChars.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepAllSpecChars.Checked = True
        Me.chkRepAllSpecChars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepAllSpecChars.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRepAllSpecChars.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepAllSpecChars.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepAllSpecChars.Location = New System.Drawing.Point(24, 112)
        Me.chkRepAllSpecChars.Name = "chkRepAllSpecChars"
        Me.chkRepAllSpecChars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRepAllSpecChars.Size = New System.Drawing.Size(193, 17)
        Me.chkRepAllSpecChars.TabIndex = 18
        Me.chkRepAllSpecChars.Tag = "chkRepAllSpecChars"
        Me.chkRepAllSpecChars.Text = "Replace Spec ALL Characters with"
        Me.chkRepAllSpecChars.UseVisualStyleBackColor = False
        '
        'chkRepSpecChars
        '
        Me.chkRepSpecChars.BackColor = System.Drawing.SystemColors.Control
        Me.chkRepSpecChars.Checked = True
        Me.chkRepSpecChars.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRepSpecChars.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkRepSpecChars.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRepSpecChars.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkRepSpecChars.Location = New System.Drawing.Point(24, 88)
        Me.chkRepSpecChars.Name = "chkRepSpecChars"
        Me.chkRepSpecChars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkRepSpecChars.Size = New System.Drawing.Size(153, 18)
        Me.chkRepSpecChars.TabIndex = 17
        Me.chkRepSpecChars.Tag = "chkRepSpecChars"
        Me.chkRepSpecChars.Text = "Replace Spec Characters"
        Me.chkRepSpecChars.UseVisualStyleBackColor = False
        '
        'Frame4
        '
        Me.Frame4.BackColor = System.Drawing.SystemColors.Control
        Me.Frame4.Controls.Add(Me.chkDontAskAgainAccountQueryWarning)
        Me.Frame4.Controls.Add(Me.chkDontDoQBRetry)
        Me.Frame4.Controls.Add(Me.chkCombineDataExts)
        Me.Frame4.Controls.Add(Me._chks_0)
        Me.Frame4.Controls.Add(Me._chks_1)
        Me.Frame4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame4.Location = New System.Drawing.Point(576, 56)
        Me.Frame4.Name = "Frame4"
        Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame4.Size = New System.Drawing.Size(241, 137)
        Me.Frame4.TabIndex = 11
        Me.Frame4.TabStop = False
        Me.Frame4.Visible = False
        '
        'chkDontAskAgainAccountQueryWarning
        '
        Me.chkDontAskAgainAccountQueryWarning.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontAskAgainAccountQueryWarning.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontAskAgainAccountQueryWarning.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontAskAgainAccountQueryWarning.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontAskAgainAccountQueryWarning.Location = New System.Drawing.Point(8, 96)
        Me.chkDontAskAgainAccountQueryWarning.Name = "chkDontAskAgainAccountQueryWarning"
        Me.chkDontAskAgainAccountQueryWarning.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontAskAgainAccountQueryWarning.Size = New System.Drawing.Size(225, 17)
        Me.chkDontAskAgainAccountQueryWarning.TabIndex = 16
        Me.chkDontAskAgainAccountQueryWarning.Tag = "chkDontAskAgainAccountQueryWarning"
        Me.chkDontAskAgainAccountQueryWarning.Text = "Dont Ask Again Account Query Warning"
        Me.chkDontAskAgainAccountQueryWarning.UseVisualStyleBackColor = False
        Me.chkDontAskAgainAccountQueryWarning.Visible = False
        '
        '_chks_1
        '
        Me._chks_1.BackColor = System.Drawing.SystemColors.Control
        Me._chks_1.Checked = True
        Me._chks_1.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chks_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chks_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chks_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chks.SetIndex(Me._chks_1, CType(1, Short))
        Me._chks_1.Location = New System.Drawing.Point(6, 33)
        Me._chks_1.Name = "_chks_1"
        Me._chks_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chks_1.Size = New System.Drawing.Size(201, 17)
        Me._chks_1.TabIndex = 12
        Me._chks_1.Text = "Use standard CrLf (old method)"
        Me._chks_1.UseVisualStyleBackColor = False
        Me._chks_1.Visible = False
        '
        'chkAutoMerge
        '
        Me.chkAutoMerge.BackColor = System.Drawing.SystemColors.Control
        Me.chkAutoMerge.Checked = True
        Me.chkAutoMerge.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoMerge.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkAutoMerge.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAutoMerge.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkAutoMerge.Location = New System.Drawing.Point(568, 200)
        Me.chkAutoMerge.Name = "chkAutoMerge"
        Me.chkAutoMerge.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkAutoMerge.Size = New System.Drawing.Size(113, 17)
        Me.chkAutoMerge.TabIndex = 7
        Me.chkAutoMerge.Tag = "chkAutoMerge"
        Me.chkAutoMerge.Text = "Auto Merge"
        Me.chkAutoMerge.UseVisualStyleBackColor = False
        Me.chkAutoMerge.Visible = False
        '
        'txtSpecialChars
        '
        Me.txtSpecialChars.AcceptsReturn = True
        Me.txtSpecialChars.BackColor = System.Drawing.SystemColors.Window
        Me.txtSpecialChars.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSpecialChars.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSpecialChars.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSpecialChars.Location = New System.Drawing.Point(568, 224)
        Me.txtSpecialChars.MaxLength = 0
        Me.txtSpecialChars.Name = "txtSpecialChars"
        Me.txtSpecialChars.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSpecialChars.Size = New System.Drawing.Size(129, 20)
        Me.txtSpecialChars.TabIndex = 6
        Me.txtSpecialChars.Tag = "txtSpecialChars"
        Me.txtSpecialChars.Text = "-,/\;:_"
        Me.txtSpecialChars.Visible = False
        '
        'chkDontUseParseCSV
        '
        Me.chkDontUseParseCSV.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontUseParseCSV.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontUseParseCSV.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontUseParseCSV.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontUseParseCSV.Location = New System.Drawing.Point(40, 152)
        Me.chkDontUseParseCSV.Name = "chkDontUseParseCSV"
        Me.chkDontUseParseCSV.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontUseParseCSV.Size = New System.Drawing.Size(201, 17)
        Me.chkDontUseParseCSV.TabIndex = 5
        Me.chkDontUseParseCSV.Tag = "chkDontUseParseCSV"
        Me.chkDontUseParseCSV.Text = "Do Not use ParseCSV for tabs"
        Me.chkDontUseParseCSV.UseVisualStyleBackColor = False
        '
        'chkDontUseWebExitStr
        '
        Me.chkDontUseWebExitStr.BackColor = System.Drawing.SystemColors.Control
        Me.chkDontUseWebExitStr.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDontUseWebExitStr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDontUseWebExitStr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDontUseWebExitStr.Location = New System.Drawing.Point(24, 248)
        Me.chkDontUseWebExitStr.Name = "chkDontUseWebExitStr"
        Me.chkDontUseWebExitStr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDontUseWebExitStr.Size = New System.Drawing.Size(249, 17)
        Me.chkDontUseWebExitStr.TabIndex = 4
        Me.chkDontUseWebExitStr.Text = "Don't Use Web Eexit Strings"
        Me.chkDontUseWebExitStr.UseVisualStyleBackColor = False
        '
        '_lbl_3
        '
        Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(40, 24)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(57, 17)
        Me._lbl_3.TabIndex = 50
        Me._lbl_3.Text = "My Keys Time"
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(264, 112)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(137, 17)
        Me._lbl_0.TabIndex = 41
        Me._lbl_0.Text = "MergeOrder Parse Size"
        '
        'lblMaxBlankRows
        '
        Me.lblMaxBlankRows.BackColor = System.Drawing.SystemColors.Control
        Me.lblMaxBlankRows.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMaxBlankRows.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMaxBlankRows.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMaxBlankRows.Location = New System.Drawing.Point(440, 216)
        Me.lblMaxBlankRows.Name = "lblMaxBlankRows"
        Me.lblMaxBlankRows.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMaxBlankRows.Size = New System.Drawing.Size(24, 17)
        Me.lblMaxBlankRows.TabIndex = 28
        Me.lblMaxBlankRows.Tag = "lblMaxBlankRows"
        Me.lblMaxBlankRows.Text = "20"
        Me.lblMaxBlankRows.Visible = False
        '
        '_lbl_26
        '
        Me._lbl_26.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_26.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_26.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_26, CType(26, Short))
        Me._lbl_26.Location = New System.Drawing.Point(440, 184)
        Me._lbl_26.Name = "_lbl_26"
        Me._lbl_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_26.Size = New System.Drawing.Size(57, 25)
        Me._lbl_26.TabIndex = 27
        Me._lbl_26.Text = "Max Blank Rows"
        Me._lbl_26.Visible = False
        '
        '_lbl_51
        '
        Me._lbl_51.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_51.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_51.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_51.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_51, CType(51, Short))
        Me._lbl_51.Location = New System.Drawing.Point(712, 224)
        Me._lbl_51.Name = "_lbl_51"
        Me._lbl_51.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_51.Size = New System.Drawing.Size(113, 17)
        Me._lbl_51.TabIndex = 25
        Me._lbl_51.Text = "txtSpecialChars"
        Me._lbl_51.Visible = False
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(865, 463)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "XML / Soap"
        Me._SSTab1_TabPage1.UseVisualStyleBackColor = True
        '
        '_fraBase_1
        '
        Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_1.Controls.Add(Me.chkPayPalAllowOurs)
        Me._fraBase_1.Controls.Add(Me.txtXMLNoDataString)
        Me._fraBase_1.Controls.Add(Me._lbl_1)
        Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
        Me._fraBase_1.Location = New System.Drawing.Point(24, 32)
        Me._fraBase_1.Name = "_fraBase_1"
        Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_1.Size = New System.Drawing.Size(809, 433)
        Me._fraBase_1.TabIndex = 39
        Me._fraBase_1.TabStop = False
        '
        'chkPayPalAllowOurs
        '
        Me.chkPayPalAllowOurs.AutoSize = True
        Me.chkPayPalAllowOurs.BackColor = System.Drawing.SystemColors.Control
        Me.chkPayPalAllowOurs.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkPayPalAllowOurs.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPayPalAllowOurs.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkPayPalAllowOurs.Location = New System.Drawing.Point(19, 141)
        Me.chkPayPalAllowOurs.Name = "chkPayPalAllowOurs"
        Me.chkPayPalAllowOurs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkPayPalAllowOurs.Size = New System.Drawing.Size(101, 18)
        Me.chkPayPalAllowOurs.TabIndex = 152
        Me.chkPayPalAllowOurs.Tag = "chkPayPalAllowOurs"
        Me.chkPayPalAllowOurs.Text = "PayPalUseOurs"
        Me.chkPayPalAllowOurs.UseVisualStyleBackColor = False
        '
        'txtXMLNoDataString
        '
        Me.txtXMLNoDataString.AcceptsReturn = True
        Me.txtXMLNoDataString.BackColor = System.Drawing.SystemColors.Window
        Me.txtXMLNoDataString.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtXMLNoDataString.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtXMLNoDataString.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtXMLNoDataString.Location = New System.Drawing.Point(16, 56)
        Me.txtXMLNoDataString.MaxLength = 0
        Me.txtXMLNoDataString.Name = "txtXMLNoDataString"
        Me.txtXMLNoDataString.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtXMLNoDataString.Size = New System.Drawing.Size(129, 20)
        Me.txtXMLNoDataString.TabIndex = 44
        Me.txtXMLNoDataString.Tag = "txtXMLNoDataString"
        Me.txtXMLNoDataString.Text = "<ResultData />"
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(16, 32)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(137, 17)
        Me._lbl_1.TabIndex = 43
        Me._lbl_1.Text = "XML No Data String"
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(865, 463)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "DataBase, Misc"
        Me._SSTab1_TabPage2.UseVisualStyleBackColor = True
        '
        '_fraBase_2
        '
        Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_2.Controls.Add(Me.chkSQLRemoveQBIFlag)
        Me._fraBase_2.Controls.Add(Me.chkINIDefaultOFF)
        Me._fraBase_2.Controls.Add(Me.Frame1)
        Me._fraBase_2.Controls.Add(Me.fraLogin)
        Me._fraBase_2.Controls.Add(Me.Frame12)
        Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_2, CType(2, Short))
        Me._fraBase_2.Location = New System.Drawing.Point(8, 32)
        Me._fraBase_2.Name = "_fraBase_2"
        Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_2.Size = New System.Drawing.Size(833, 433)
        Me._fraBase_2.TabIndex = 51
        Me._fraBase_2.TabStop = False
        '
        'chkINIDefaultOFF
        '
        Me.chkINIDefaultOFF.BackColor = System.Drawing.SystemColors.Control
        Me.chkINIDefaultOFF.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkINIDefaultOFF.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkINIDefaultOFF.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkINIDefaultOFF.Location = New System.Drawing.Point(600, 192)
        Me.chkINIDefaultOFF.Name = "chkINIDefaultOFF"
        Me.chkINIDefaultOFF.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkINIDefaultOFF.Size = New System.Drawing.Size(153, 13)
        Me.chkINIDefaultOFF.TabIndex = 94
        Me.chkINIDefaultOFF.Tag = "chkINIDefaultOFF"
        Me.chkINIDefaultOFF.Text = "chkINIDefaultOFF"
        Me.chkINIDefaultOFF.UseVisualStyleBackColor = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.chkSQLAddTop1)
        Me.Frame1.Controls.Add(Me.chkSQLRemoveWhere)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_5)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_4)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_3)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_2)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_1)
        Me.Frame1.Controls.Add(Me._chkDBLimitAtEnd_0)
        Me.Frame1.Controls.Add(Me._txtDBID_5)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_5)
        Me.Frame1.Controls.Add(Me._txtDBID_4)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_4)
        Me.Frame1.Controls.Add(Me._txtDBID_3)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_3)
        Me.Frame1.Controls.Add(Me._txtDBID_2)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_2)
        Me.Frame1.Controls.Add(Me._txtDBID_1)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_1)
        Me.Frame1.Controls.Add(Me.txtDBFlagNotImported)
        Me.Frame1.Controls.Add(Me.txtDBFlagImported)
        Me.Frame1.Controls.Add(Me._txtDBLimit1_0)
        Me.Frame1.Controls.Add(Me._txtDBID_0)
        Me.Frame1.Controls.Add(Me._lbl_10)
        Me.Frame1.Controls.Add(Me._lbl_9)
        Me.Frame1.Controls.Add(Me._lbl_8)
        Me.Frame1.Controls.Add(Me._lbl_7)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(40, 216)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(753, 193)
        Me.Frame1.TabIndex = 65
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "DataBase "
        '
        'chkSQLAddTop1
        '
        Me.chkSQLAddTop1.AutoSize = True
        Me.chkSQLAddTop1.Location = New System.Drawing.Point(336, 111)
        Me.chkSQLAddTop1.Name = "chkSQLAddTop1"
        Me.chkSQLAddTop1.Size = New System.Drawing.Size(182, 18)
        Me.chkSQLAddTop1.TabIndex = 102
        Me.chkSQLAddTop1.Tag = "chkSQLAddTop1"
        Me.chkSQLAddTop1.Text = "Add Top 1 to 2nd SQL statement"
        Me.chkSQLAddTop1.UseVisualStyleBackColor = True
        '
        'chkSQLRemoveWhere
        '
        Me.chkSQLRemoveWhere.AutoSize = True
        Me.chkSQLRemoveWhere.Location = New System.Drawing.Point(336, 87)
        Me.chkSQLRemoveWhere.Name = "chkSQLRemoveWhere"
        Me.chkSQLRemoveWhere.Size = New System.Drawing.Size(220, 18)
        Me.chkSQLRemoveWhere.TabIndex = 101
        Me.chkSQLRemoveWhere.Tag = "chkSQLRemoveWhere"
        Me.chkSQLRemoveWhere.Text = "Remove Where from 2nd SQL statement"
        Me.chkSQLRemoveWhere.UseVisualStyleBackColor = True
        '
        '_chkDBLimitAtEnd_5
        '
        Me._chkDBLimitAtEnd_5.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_5, CType(5, Short))
        Me._chkDBLimitAtEnd_5.Location = New System.Drawing.Point(240, 152)
        Me._chkDBLimitAtEnd_5.Name = "_chkDBLimitAtEnd_5"
        Me._chkDBLimitAtEnd_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_5.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_5.TabIndex = 89
        Me._chkDBLimitAtEnd_5.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_5.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_5.UseVisualStyleBackColor = False
        '
        '_chkDBLimitAtEnd_4
        '
        Me._chkDBLimitAtEnd_4.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_4, CType(4, Short))
        Me._chkDBLimitAtEnd_4.Location = New System.Drawing.Point(240, 128)
        Me._chkDBLimitAtEnd_4.Name = "_chkDBLimitAtEnd_4"
        Me._chkDBLimitAtEnd_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_4.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_4.TabIndex = 88
        Me._chkDBLimitAtEnd_4.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_4.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_4.UseVisualStyleBackColor = False
        '
        '_chkDBLimitAtEnd_3
        '
        Me._chkDBLimitAtEnd_3.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_3, CType(3, Short))
        Me._chkDBLimitAtEnd_3.Location = New System.Drawing.Point(240, 104)
        Me._chkDBLimitAtEnd_3.Name = "_chkDBLimitAtEnd_3"
        Me._chkDBLimitAtEnd_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_3.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_3.TabIndex = 87
        Me._chkDBLimitAtEnd_3.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_3.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_3.UseVisualStyleBackColor = False
        '
        '_chkDBLimitAtEnd_2
        '
        Me._chkDBLimitAtEnd_2.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_2, CType(2, Short))
        Me._chkDBLimitAtEnd_2.Location = New System.Drawing.Point(240, 80)
        Me._chkDBLimitAtEnd_2.Name = "_chkDBLimitAtEnd_2"
        Me._chkDBLimitAtEnd_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_2.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_2.TabIndex = 86
        Me._chkDBLimitAtEnd_2.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_2.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_2.UseVisualStyleBackColor = False
        '
        '_chkDBLimitAtEnd_1
        '
        Me._chkDBLimitAtEnd_1.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_1, CType(1, Short))
        Me._chkDBLimitAtEnd_1.Location = New System.Drawing.Point(240, 56)
        Me._chkDBLimitAtEnd_1.Name = "_chkDBLimitAtEnd_1"
        Me._chkDBLimitAtEnd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_1.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_1.TabIndex = 85
        Me._chkDBLimitAtEnd_1.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_1.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_1.UseVisualStyleBackColor = False
        '
        '_chkDBLimitAtEnd_0
        '
        Me._chkDBLimitAtEnd_0.BackColor = System.Drawing.SystemColors.Control
        Me._chkDBLimitAtEnd_0.Checked = True
        Me._chkDBLimitAtEnd_0.CheckState = System.Windows.Forms.CheckState.Checked
        Me._chkDBLimitAtEnd_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._chkDBLimitAtEnd_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._chkDBLimitAtEnd_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDBLimitAtEnd.SetIndex(Me._chkDBLimitAtEnd_0, CType(0, Short))
        Me._chkDBLimitAtEnd_0.Location = New System.Drawing.Point(240, 32)
        Me._chkDBLimitAtEnd_0.Name = "_chkDBLimitAtEnd_0"
        Me._chkDBLimitAtEnd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._chkDBLimitAtEnd_0.Size = New System.Drawing.Size(17, 17)
        Me._chkDBLimitAtEnd_0.TabIndex = 84
        Me._chkDBLimitAtEnd_0.Tag = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_0.Text = "chkDBLimitAtEnd"
        Me._chkDBLimitAtEnd_0.UseVisualStyleBackColor = False
        '
        '_txtDBID_5
        '
        Me._txtDBID_5.AcceptsReturn = True
        Me._txtDBID_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_5, CType(5, Short))
        Me._txtDBID_5.Location = New System.Drawing.Point(56, 152)
        Me._txtDBID_5.MaxLength = 0
        Me._txtDBID_5.Name = "_txtDBID_5"
        Me._txtDBID_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_5.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_5.TabIndex = 83
        Me._txtDBID_5.Tag = "txtDBID"
        '
        '_txtDBLimit1_5
        '
        Me._txtDBLimit1_5.AcceptsReturn = True
        Me._txtDBLimit1_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_5, CType(5, Short))
        Me._txtDBLimit1_5.Location = New System.Drawing.Point(144, 152)
        Me._txtDBLimit1_5.MaxLength = 0
        Me._txtDBLimit1_5.Name = "_txtDBLimit1_5"
        Me._txtDBLimit1_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_5.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_5.TabIndex = 82
        Me._txtDBLimit1_5.Tag = "txtDBLimit1"
        '
        '_txtDBID_4
        '
        Me._txtDBID_4.AcceptsReturn = True
        Me._txtDBID_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_4, CType(4, Short))
        Me._txtDBID_4.Location = New System.Drawing.Point(56, 128)
        Me._txtDBID_4.MaxLength = 0
        Me._txtDBID_4.Name = "_txtDBID_4"
        Me._txtDBID_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_4.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_4.TabIndex = 81
        Me._txtDBID_4.Tag = "txtDBID"
        '
        '_txtDBLimit1_4
        '
        Me._txtDBLimit1_4.AcceptsReturn = True
        Me._txtDBLimit1_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_4, CType(4, Short))
        Me._txtDBLimit1_4.Location = New System.Drawing.Point(144, 128)
        Me._txtDBLimit1_4.MaxLength = 0
        Me._txtDBLimit1_4.Name = "_txtDBLimit1_4"
        Me._txtDBLimit1_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_4.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_4.TabIndex = 80
        Me._txtDBLimit1_4.Tag = "txtDBLimit1"
        '
        '_txtDBID_3
        '
        Me._txtDBID_3.AcceptsReturn = True
        Me._txtDBID_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_3, CType(3, Short))
        Me._txtDBID_3.Location = New System.Drawing.Point(56, 104)
        Me._txtDBID_3.MaxLength = 0
        Me._txtDBID_3.Name = "_txtDBID_3"
        Me._txtDBID_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_3.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_3.TabIndex = 79
        Me._txtDBID_3.Tag = "txtDBID"
        '
        '_txtDBLimit1_3
        '
        Me._txtDBLimit1_3.AcceptsReturn = True
        Me._txtDBLimit1_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_3, CType(3, Short))
        Me._txtDBLimit1_3.Location = New System.Drawing.Point(144, 104)
        Me._txtDBLimit1_3.MaxLength = 0
        Me._txtDBLimit1_3.Name = "_txtDBLimit1_3"
        Me._txtDBLimit1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_3.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_3.TabIndex = 78
        Me._txtDBLimit1_3.Tag = "txtDBLimit1"
        '
        '_txtDBID_2
        '
        Me._txtDBID_2.AcceptsReturn = True
        Me._txtDBID_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_2, CType(2, Short))
        Me._txtDBID_2.Location = New System.Drawing.Point(56, 80)
        Me._txtDBID_2.MaxLength = 0
        Me._txtDBID_2.Name = "_txtDBID_2"
        Me._txtDBID_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_2.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_2.TabIndex = 77
        Me._txtDBID_2.Tag = "txtDBID"
        Me._txtDBID_2.Text = "{SQL SERVER"
        '
        '_txtDBLimit1_2
        '
        Me._txtDBLimit1_2.AcceptsReturn = True
        Me._txtDBLimit1_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_2, CType(2, Short))
        Me._txtDBLimit1_2.Location = New System.Drawing.Point(144, 80)
        Me._txtDBLimit1_2.MaxLength = 0
        Me._txtDBLimit1_2.Name = "_txtDBLimit1_2"
        Me._txtDBLimit1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_2.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_2.TabIndex = 76
        Me._txtDBLimit1_2.Tag = "txtDBLimit1"
        Me._txtDBLimit1_2.Text = "TOP 1"
        '
        '_txtDBID_1
        '
        Me._txtDBID_1.AcceptsReturn = True
        Me._txtDBID_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_1, CType(1, Short))
        Me._txtDBID_1.Location = New System.Drawing.Point(56, 56)
        Me._txtDBID_1.MaxLength = 0
        Me._txtDBID_1.Name = "_txtDBID_1"
        Me._txtDBID_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_1.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_1.TabIndex = 75
        Me._txtDBID_1.Tag = "txtDBID"
        Me._txtDBID_1.Text = "{MSSQL"
        '
        '_txtDBLimit1_1
        '
        Me._txtDBLimit1_1.AcceptsReturn = True
        Me._txtDBLimit1_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_1, CType(1, Short))
        Me._txtDBLimit1_1.Location = New System.Drawing.Point(144, 56)
        Me._txtDBLimit1_1.MaxLength = 0
        Me._txtDBLimit1_1.Name = "_txtDBLimit1_1"
        Me._txtDBLimit1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_1.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_1.TabIndex = 74
        Me._txtDBLimit1_1.Tag = "txtDBLimit1"
        Me._txtDBLimit1_1.Text = "TOP 1"
        '
        'txtDBFlagNotImported
        '
        Me.txtDBFlagNotImported.AcceptsReturn = True
        Me.txtDBFlagNotImported.BackColor = System.Drawing.SystemColors.Window
        Me.txtDBFlagNotImported.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDBFlagNotImported.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDBFlagNotImported.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBFlagNotImported.Location = New System.Drawing.Point(392, 64)
        Me.txtDBFlagNotImported.MaxLength = 0
        Me.txtDBFlagNotImported.Name = "txtDBFlagNotImported"
        Me.txtDBFlagNotImported.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDBFlagNotImported.Size = New System.Drawing.Size(25, 20)
        Me.txtDBFlagNotImported.TabIndex = 72
        Me.txtDBFlagNotImported.Tag = "txtDBFlagNotImported"
        Me.txtDBFlagNotImported.Text = "0"
        '
        'txtDBFlagImported
        '
        Me.txtDBFlagImported.AcceptsReturn = True
        Me.txtDBFlagImported.BackColor = System.Drawing.SystemColors.Window
        Me.txtDBFlagImported.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDBFlagImported.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDBFlagImported.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBFlagImported.Location = New System.Drawing.Point(344, 64)
        Me.txtDBFlagImported.MaxLength = 0
        Me.txtDBFlagImported.Name = "txtDBFlagImported"
        Me.txtDBFlagImported.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDBFlagImported.Size = New System.Drawing.Size(25, 20)
        Me.txtDBFlagImported.TabIndex = 70
        Me.txtDBFlagImported.Tag = "txtDBFlagImported"
        Me.txtDBFlagImported.Text = "1"
        '
        '_txtDBLimit1_0
        '
        Me._txtDBLimit1_0.AcceptsReturn = True
        Me._txtDBLimit1_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBLimit1_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBLimit1_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBLimit1_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBLimit1.SetIndex(Me._txtDBLimit1_0, CType(0, Short))
        Me._txtDBLimit1_0.Location = New System.Drawing.Point(144, 32)
        Me._txtDBLimit1_0.MaxLength = 0
        Me._txtDBLimit1_0.Name = "_txtDBLimit1_0"
        Me._txtDBLimit1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBLimit1_0.Size = New System.Drawing.Size(81, 20)
        Me._txtDBLimit1_0.TabIndex = 68
        Me._txtDBLimit1_0.Tag = "txtDBLimit1"
        Me._txtDBLimit1_0.Text = "LIMIT 1"
        '
        '_txtDBID_0
        '
        Me._txtDBID_0.AcceptsReturn = True
        Me._txtDBID_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtDBID_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtDBID_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtDBID_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDBID.SetIndex(Me._txtDBID_0, CType(0, Short))
        Me._txtDBID_0.Location = New System.Drawing.Point(56, 32)
        Me._txtDBID_0.MaxLength = 0
        Me._txtDBID_0.Name = "_txtDBID_0"
        Me._txtDBID_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtDBID_0.Size = New System.Drawing.Size(81, 20)
        Me._txtDBID_0.TabIndex = 66
        Me._txtDBID_0.Tag = "txtDBID"
        Me._txtDBID_0.Text = "{MySQL"
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_10, CType(10, Short))
        Me._lbl_10.Location = New System.Drawing.Point(328, 40)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(129, 17)
        Me._lbl_10.TabIndex = 73
        Me._lbl_10.Text = "Imported  Not Imported"
        '
        '_lbl_9
        '
        Me._lbl_9.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_9, CType(9, Short))
        Me._lbl_9.Location = New System.Drawing.Point(344, 24)
        Me._lbl_9.Name = "_lbl_9"
        Me._lbl_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_9.Size = New System.Drawing.Size(97, 17)
        Me._lbl_9.TabIndex = 71
        Me._lbl_9.Text = "Flag Value "
        '
        '_lbl_8
        '
        Me._lbl_8.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_8, CType(8, Short))
        Me._lbl_8.Location = New System.Drawing.Point(144, 16)
        Me._lbl_8.Name = "_lbl_8"
        Me._lbl_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_8.Size = New System.Drawing.Size(145, 17)
        Me._lbl_8.TabIndex = 69
        Me._lbl_8.Text = "LIMIT                  At End"
        '
        '_lbl_7
        '
        Me._lbl_7.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_7, CType(7, Short))
        Me._lbl_7.Location = New System.Drawing.Point(56, 16)
        Me._lbl_7.Name = "_lbl_7"
        Me._lbl_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_7.Size = New System.Drawing.Size(49, 17)
        Me._lbl_7.TabIndex = 67
        Me._lbl_7.Text = "DB ID"
        '
        '_SSTab1_TabPage3
        '
        Me._SSTab1_TabPage3.Controls.Add(Me._fraBase_3)
        Me._SSTab1_TabPage3.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage3.Name = "_SSTab1_TabPage3"
        Me._SSTab1_TabPage3.Size = New System.Drawing.Size(865, 463)
        Me._SSTab1_TabPage3.TabIndex = 3
        Me._SSTab1_TabPage3.Text = "Performance"
        Me._SSTab1_TabPage3.UseVisualStyleBackColor = True
        '
        '_fraBase_3
        '
        Me._fraBase_3.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_3.Controls.Add(Me.chkDisplayInQB)
        Me._fraBase_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_3, CType(3, Short))
        Me._fraBase_3.Location = New System.Drawing.Point(16, 40)
        Me._fraBase_3.Name = "_fraBase_3"
        Me._fraBase_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_3.Size = New System.Drawing.Size(841, 433)
        Me._fraBase_3.TabIndex = 90
        Me._fraBase_3.TabStop = False
        '
        '_SSTab1_TabPage4
        '
        Me._SSTab1_TabPage4.Controls.Add(Me._fraBase_4)
        Me._SSTab1_TabPage4.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage4.Name = "_SSTab1_TabPage4"
        Me._SSTab1_TabPage4.Size = New System.Drawing.Size(865, 463)
        Me._SSTab1_TabPage4.TabIndex = 4
        Me._SSTab1_TabPage4.Text = "Login Ctls"
        Me._SSTab1_TabPage4.UseVisualStyleBackColor = True
        '
        '_fraBase_4
        '
        Me._fraBase_4.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_4.Controls.Add(Me._fraLogin_4)
        Me._fraBase_4.Controls.Add(Me._fraLogin_3)
        Me._fraBase_4.Controls.Add(Me._fraLogin_2)
        Me._fraBase_4.Controls.Add(Me._fraLogin_1)
        Me._fraBase_4.Controls.Add(Me._fraLogin_0)
        Me._fraBase_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_4, CType(4, Short))
        Me._fraBase_4.Location = New System.Drawing.Point(8, 3)
        Me._fraBase_4.Name = "_fraBase_4"
        Me._fraBase_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_4.Size = New System.Drawing.Size(841, 433)
        Me._fraBase_4.TabIndex = 91
        Me._fraBase_4.TabStop = False
        '
        'txtTab
        '
        Me.txtTab.AcceptsReturn = True
        Me.txtTab.BackColor = System.Drawing.SystemColors.Window
        Me.txtTab.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtTab.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTab.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtTab.Location = New System.Drawing.Point(16, 40)
        Me.txtTab.MaxLength = 0
        Me.txtTab.Name = "txtTab"
        Me.txtTab.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtTab.Size = New System.Drawing.Size(81, 20)
        Me.txtTab.TabIndex = 33
        Me.txtTab.Tag = "txtTab"
        Me.txtTab.Text = "@TAB@"
        '
        'cmdReturn
        '
        Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReturn.Location = New System.Drawing.Point(912, 64)
        Me.cmdReturn.Name = "cmdReturn"
        Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReturn.Size = New System.Drawing.Size(65, 41)
        Me.cmdReturn.TabIndex = 1
        Me.cmdReturn.Text = "Return (No Save)"
        Me.cmdReturn.UseVisualStyleBackColor = False
        '
        'cmdCLose
        '
        Me.cmdCLose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCLose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCLose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCLose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCLose.Location = New System.Drawing.Point(912, 16)
        Me.cmdCLose.Name = "cmdCLose"
        Me.cmdCLose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCLose.Size = New System.Drawing.Size(65, 41)
        Me.cmdCLose.TabIndex = 0
        Me.cmdCLose.Text = "Close (Save)"
        Me.cmdCLose.UseVisualStyleBackColor = False
        '
        'frmSpecial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(982, 509)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdReturn)
        Me.Controls.Add(Me.cmdCLose)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmSpecial"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Special Functions"
        Me.fraCustomizationos.ResumeLayout(False)
        Me.fraLogin.ResumeLayout(False)
        Me.fraLogin.PerformLayout()
        Me.Frame12.ResumeLayout(False)
        Me._fraLogin_0.ResumeLayout(False)
        Me._fraLogin_0.PerformLayout()
        Me._fraLogin_1.ResumeLayout(False)
        Me._fraLogin_1.PerformLayout()
        Me._fraLogin_2.ResumeLayout(False)
        Me._fraLogin_2.PerformLayout()
        Me._fraLogin_3.ResumeLayout(False)
        Me._fraLogin_3.PerformLayout()
        Me._fraLogin_4.ResumeLayout(False)
        Me._fraLogin_4.PerformLayout()
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._fraBase_0.ResumeLayout(False)
        Me._fraBase_0.PerformLayout()
        Me.fraWebSpecs.ResumeLayout(False)
        Me.fraWebSpecs.PerformLayout()
        Me.Frame4.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._fraBase_1.ResumeLayout(False)
        Me._fraBase_1.PerformLayout()
        Me._SSTab1_TabPage2.ResumeLayout(False)
        Me._fraBase_2.ResumeLayout(False)
        Me.Frame1.ResumeLayout(False)
        Me.Frame1.PerformLayout()
        Me._SSTab1_TabPage3.ResumeLayout(False)
        Me._fraBase_3.ResumeLayout(False)
        Me._SSTab1_TabPage4.ResumeLayout(False)
        Me._fraBase_4.ResumeLayout(False)
        CType(Me.chkDBLimitAtEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkListQueryDO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDBLimit1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
