Partial Friend Class frmPurchases
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPurchases))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.SSTab1 = New System.Windows.Forms.TabControl
		Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage
		Me._fraBase_0 = New System.Windows.Forms.GroupBox
		Me.grpPOCreateOnQty = New System.Windows.Forms.GroupBox
		Me.txtPOCreateQOH = New System.Windows.Forms.TextBox
		Me.chkPOCreateQOH = New System.Windows.Forms.CheckBox
		Me.Frame7 = New System.Windows.Forms.GroupBox
		Me._chkPOToBePrinted_0 = New System.Windows.Forms.CheckBox
		Me._chkPOToBeEmailed_0 = New System.Windows.Forms.CheckBox
		Me._cboVendor_0 = New System.Windows.Forms.ComboBox
		Me._chkPOShipToCustomer_0 = New System.Windows.Forms.CheckBox
		Me._chkPOuseVendorIfBlank_0 = New System.Windows.Forms.CheckBox
		Me._lbl_0 = New System.Windows.Forms.Label
		Me.Frame6 = New System.Windows.Forms.GroupBox
		Me._cboTemplatePurchases_0 = New System.Windows.Forms.ComboBox
		Me._cboClassPurchases_0 = New System.Windows.Forms.ComboBox
		Me.chkPOShippingExclude = New System.Windows.Forms.CheckBox
		Me._lbl_91 = New System.Windows.Forms.Label
		Me._lbl_92 = New System.Windows.Forms.Label
		Me._Frame5_0 = New System.Windows.Forms.GroupBox
		Me._optPODateBelow_0 = New System.Windows.Forms.RadioButton
		Me._optPODateWebOrder_0 = New System.Windows.Forms.RadioButton
		Me._Frame4_0 = New System.Windows.Forms.GroupBox
		Me._optPOCostUseQBIfZero_0 = New System.Windows.Forms.RadioButton
		Me._Option1_0 = New System.Windows.Forms.RadioButton
		Me._optPOCostIsPrice_0 = New System.Windows.Forms.RadioButton
		Me._Frame3_0 = New System.Windows.Forms.GroupBox
		Me._optPOWhenEndOfDay_0 = New System.Windows.Forms.RadioButton
		Me._optPOWhenOnDemand_0 = New System.Windows.Forms.RadioButton
		Me._optPOWhenEndOfCycle_0 = New System.Windows.Forms.RadioButton
		Me._optPOWhenSalesTrnCreated_0 = New System.Windows.Forms.RadioButton
		Me._Frame2_0 = New System.Windows.Forms.GroupBox
		Me._txtPORefnnNo_0 = New System.Windows.Forms.TextBox
		Me._chkPORefPrefix_0 = New System.Windows.Forms.CheckBox
		Me._txtPORefSuffix_0 = New System.Windows.Forms.TextBox
		Me._chkPORefAddnn_0 = New System.Windows.Forms.CheckBox
		Me._optPORefIsWebPONum_0 = New System.Windows.Forms.RadioButton
		Me._optPORefLeftQBPick_0 = New System.Windows.Forms.RadioButton
		Me._optPORefIsWebNO_0 = New System.Windows.Forms.RadioButton
		Me._lbl_1 = New System.Windows.Forms.Label
		Me._Frame1_0 = New System.Windows.Forms.GroupBox
		Me._fraPOIf_0 = New System.Windows.Forms.GroupBox
		Me._chkPOCFItemExclude_0 = New System.Windows.Forms.CheckBox
		Me._optPOCreateIfCFNone_0 = New System.Windows.Forms.RadioButton
		Me._optPOCreateIfCFNe_0 = New System.Windows.Forms.RadioButton
		Me._optPOCreateIfCF_0 = New System.Windows.Forms.RadioButton
		Me._txtPOCreate_0 = New System.Windows.Forms.TextBox
		Me._cboCFItemPOCreate_0 = New System.Windows.Forms.ComboBox
		Me._chkPODontIfNoVendor_0 = New System.Windows.Forms.CheckBox
		Me._optPOAs1PerVendorPerDownload_0 = New System.Windows.Forms.RadioButton
		Me._optPONone_0 = New System.Windows.Forms.RadioButton
		Me._optPOAs1PerLineItem_0 = New System.Windows.Forms.RadioButton
		Me._optPOAs1PerVendPerOrd_0 = New System.Windows.Forms.RadioButton
		Me._optPOAs1PerOrder_0 = New System.Windows.Forms.RadioButton
		Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage
		Me._fraBase_1 = New System.Windows.Forms.GroupBox
		Me._cboTemplatePurchases_1 = New System.Windows.Forms.ComboBox
		Me._cboClassPurchases_1 = New System.Windows.Forms.ComboBox
		Me._Frame1_1 = New System.Windows.Forms.GroupBox
		Me._optPOAs1PerOrder_1 = New System.Windows.Forms.RadioButton
		Me._optPOAs1PerVendPerOrd_1 = New System.Windows.Forms.RadioButton
		Me._optPOAs1PerLineItem_1 = New System.Windows.Forms.RadioButton
		Me._optPO1PerVendPerRun_1 = New System.Windows.Forms.RadioButton
		Me._optPONone_1 = New System.Windows.Forms.RadioButton
		Me._Frame2_1 = New System.Windows.Forms.GroupBox
		Me._optPORefIsWebNO_1 = New System.Windows.Forms.RadioButton
		Me._optPORefLeftQBPick_1 = New System.Windows.Forms.RadioButton
		Me._optPORefIsWebPONum_1 = New System.Windows.Forms.RadioButton
		Me._chkPORefAddnn_1 = New System.Windows.Forms.CheckBox
		Me._txtPORefSuffix_1 = New System.Windows.Forms.TextBox
		Me._lbl_2 = New System.Windows.Forms.Label
		Me._chkPOToBePrinted_1 = New System.Windows.Forms.CheckBox
		Me._chkPOToBeEmailed_1 = New System.Windows.Forms.CheckBox
		Me._cboVendor_1 = New System.Windows.Forms.ComboBox
		Me._Frame3_1 = New System.Windows.Forms.GroupBox
		Me._optPOWhenSalesTrnCreated_1 = New System.Windows.Forms.RadioButton
		Me._optPOWhenEndOfCycle_1 = New System.Windows.Forms.RadioButton
		Me._optPOWhenOnDemand_1 = New System.Windows.Forms.RadioButton
		Me._Frame4_1 = New System.Windows.Forms.GroupBox
		Me._optPOCostIsPrice_1 = New System.Windows.Forms.RadioButton
		Me._Option1_1 = New System.Windows.Forms.RadioButton
		Me._optPOCostUseQBIfZero_1 = New System.Windows.Forms.RadioButton
		Me._Frame5_1 = New System.Windows.Forms.GroupBox
		Me._optPODateWebOrder_1 = New System.Windows.Forms.RadioButton
		Me._aa_1 = New System.Windows.Forms.RadioButton
		Me._lbl_5 = New System.Windows.Forms.Label
		Me._lbl_4 = New System.Windows.Forms.Label
		Me._lbl_3 = New System.Windows.Forms.Label
		Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage
		Me._fraBase_2 = New System.Windows.Forms.GroupBox
		Me.cmdSaveSettings = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.cmdReturn = New System.Windows.Forms.Button
		Me.lblCopyRight = New System.Windows.Forms.Label
		Me.lblMsg = New System.Windows.Forms.Label
		Me.Frame1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame2 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame3 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame4 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Frame5 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.Option1 = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.aa = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.cboCFItemPOCreate = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cboClassPurchases = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cboTemplatePurchases = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cboVendor = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.chkPOCFItemExclude = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPODontIfNoVendor = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPORefAddnn = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPORefPrefix = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPOShipToCustomer = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPOToBeEmailed = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPOToBePrinted = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.chkPOuseVendorIfBlank = New Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray(Me.components)
		Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.fraPOIf = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.optPO1PerVendPerRun = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOAs1PerLineItem = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOAs1PerOrder = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOAs1PerVendPerOrd = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOAs1PerVendorPerDownload = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOCostIsPrice = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOCostUseQBIfZero = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOCreateIfCF = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOCreateIfCFNe = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOCreateIfCFNone = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPODateBelow = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPODateWebOrder = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPONone = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPORefIsWebNO = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPORefIsWebPONum = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPORefLeftQBPick = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOWhenEndOfCycle = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOWhenEndOfDay = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOWhenOnDemand = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.optPOWhenSalesTrnCreated = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
		Me.txtPOCreate = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtPORefSuffix = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me.txtPORefnnNo = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
		Me._dtpPO_0 = New System.Windows.Forms.DateTimePicker()
		Me._dtpPO_2 = New System.Windows.Forms.DateTimePicker()
		Me._dtpPO_1 = New System.Windows.Forms.DateTimePicker
		Me.SSTab1.SuspendLayout()
		Me._SSTab1_TabPage0.SuspendLayout()
		Me._fraBase_0.SuspendLayout()
		Me.grpPOCreateOnQty.SuspendLayout()
		Me.Frame7.SuspendLayout()
		Me.Frame6.SuspendLayout()
		Me._Frame5_0.SuspendLayout()
		Me._Frame4_0.SuspendLayout()
		Me._Frame3_0.SuspendLayout()
		Me._Frame2_0.SuspendLayout()
		Me._Frame1_0.SuspendLayout()
		Me._fraPOIf_0.SuspendLayout()
		Me._SSTab1_TabPage1.SuspendLayout()
		Me._fraBase_1.SuspendLayout()
		Me._Frame1_1.SuspendLayout()
		Me._Frame2_1.SuspendLayout()
		Me._Frame3_1.SuspendLayout()
		Me._Frame4_1.SuspendLayout()
		Me._Frame5_1.SuspendLayout()
		Me._SSTab1_TabPage2.SuspendLayout()
		CType(Me.Frame1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Frame5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.aa, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboCFItemPOCreate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboClassPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboTemplatePurchases, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboVendor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPOCFItemExclude, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPODontIfNoVendor, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPORefAddnn, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPORefPrefix, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPOShipToCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPOToBeEmailed, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPOToBePrinted, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.chkPOuseVendorIfBlank, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraPOIf, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPO1PerVendPerRun, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOAs1PerLineItem, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOAs1PerOrder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOAs1PerVendPerOrd, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOAs1PerVendorPerDownload, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOCostIsPrice, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOCostUseQBIfZero, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOCreateIfCF, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOCreateIfCFNe, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOCreateIfCFNone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPODateBelow, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPODateWebOrder, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPONone, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPORefIsWebNO, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPORefIsWebPONum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPORefLeftQBPick, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOWhenEndOfCycle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOWhenEndOfDay, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOWhenOnDemand, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.optPOWhenSalesTrnCreated, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPOCreate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPORefSuffix, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPORefnnNo, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'SSTab1
		'
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
		Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
		Me.SSTab1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
		Me.SSTab1.Location = New System.Drawing.Point(8, 16)
		Me.SSTab1.Name = "SSTab1"
		Me.SSTab1.SelectedIndex = 0
		Me.SSTab1.Size = New System.Drawing.Size(833, 505)
		Me.SSTab1.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.SSTab1, "(Gold Edition or Better)")
		'
		'_SSTab1_TabPage0
		'
		Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
		Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
		Me._SSTab1_TabPage0.Size = New System.Drawing.Size(825, 479)
		Me._SSTab1_TabPage0.TabIndex = 0
		Me._SSTab1_TabPage0.Text = "Purchase Orders"
		'
		'_fraBase_0
		'
		Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_0.Controls.Add(Me.grpPOCreateOnQty)
		Me._fraBase_0.Controls.Add(Me.Frame7)
		Me._fraBase_0.Controls.Add(Me.Frame6)
		Me._fraBase_0.Controls.Add(Me._Frame5_0)
		Me._fraBase_0.Controls.Add(Me._Frame4_0)
		Me._fraBase_0.Controls.Add(Me._Frame3_0)
		Me._fraBase_0.Controls.Add(Me._Frame2_0)
		Me._fraBase_0.Controls.Add(Me._Frame1_0)
		Me._fraBase_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
		Me._fraBase_0.Location = New System.Drawing.Point(7, 6)
		Me._fraBase_0.Name = "_fraBase_0"
		Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_0.Size = New System.Drawing.Size(801, 473)
		Me._fraBase_0.TabIndex = 3
		Me._fraBase_0.TabStop = False
		'
		'grpPOCreateOnQty
		'
		Me.grpPOCreateOnQty.Controls.Add(Me.txtPOCreateQOH)
		Me.grpPOCreateOnQty.Controls.Add(Me.chkPOCreateQOH)
		Me.grpPOCreateOnQty.Location = New System.Drawing.Point(274, 297)
		Me.grpPOCreateOnQty.Name = "grpPOCreateOnQty"
		Me.grpPOCreateOnQty.Size = New System.Drawing.Size(206, 146)
		Me.grpPOCreateOnQty.TabIndex = 85
		Me.grpPOCreateOnQty.TabStop = False
		Me.grpPOCreateOnQty.Text = "Create if Quantity"
		Me.ToolTip1.SetToolTip(Me.grpPOCreateOnQty, "(For Testing Only)")
		'
		'txtPOCreateQOH
		'
		Me.txtPOCreateQOH.AcceptsReturn = True
		Me.txtPOCreateQOH.BackColor = System.Drawing.SystemColors.Window
		Me.txtPOCreateQOH.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPOCreateQOH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.txtPOCreateQOH.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPOCreateQOH.Location = New System.Drawing.Point(158, 19)
		Me.txtPOCreateQOH.MaxLength = 0
		Me.txtPOCreateQOH.Name = "txtPOCreateQOH"
		Me.txtPOCreateQOH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPOCreateQOH.Size = New System.Drawing.Size(33, 20)
		Me.txtPOCreateQOH.TabIndex = 95
		Me.txtPOCreateQOH.Tag = "txtPOCreateQOH"
		Me.ToolTip1.SetToolTip(Me.txtPOCreateQOH, "Compare data in this field to the Custom Field")
		'
		'chkPOCreateQOH
		'
		Me.chkPOCreateQOH.AutoSize = True
		Me.chkPOCreateQOH.BackColor = System.Drawing.SystemColors.Control
		Me.chkPOCreateQOH.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPOCreateQOH.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPOCreateQOH.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOCreateQOH.Location = New System.Drawing.Point(14, 19)
		Me.chkPOCreateQOH.Name = "chkPOCreateQOH"
		Me.chkPOCreateQOH.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPOCreateQOH.Size = New System.Drawing.Size(143, 18)
		Me.chkPOCreateQOH.TabIndex = 92
		Me.chkPOCreateQOH.Tag = "chkPOCreateQOH"
		Me.chkPOCreateQOH.Text = "Qty on hand is less than"
		Me.ToolTip1.SetToolTip(Me.chkPOCreateQOH, "Exclude if conditions are meet otherwise include item for PO")
		Me.chkPOCreateQOH.UseVisualStyleBackColor = False
		'
		'Frame7
		'
		Me.Frame7.BackColor = System.Drawing.SystemColors.Control
		Me.Frame7.Controls.Add(Me._chkPOToBePrinted_0)
		Me.Frame7.Controls.Add(Me._chkPOToBeEmailed_0)
		Me.Frame7.Controls.Add(Me._cboVendor_0)
		Me.Frame7.Controls.Add(Me._chkPOShipToCustomer_0)
		Me.Frame7.Controls.Add(Me._chkPOuseVendorIfBlank_0)
		Me.Frame7.Controls.Add(Me._lbl_0)
		Me.Frame7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame7.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame7.Location = New System.Drawing.Point(8, 16)
		Me.Frame7.Name = "Frame7"
		Me.Frame7.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame7.Size = New System.Drawing.Size(257, 105)
		Me.Frame7.TabIndex = 84
		Me.Frame7.TabStop = False
		'
		'_chkPOToBePrinted_0
		'
		Me._chkPOToBePrinted_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOToBePrinted_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOToBePrinted_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOToBePrinted_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOToBePrinted.SetIndex(Me._chkPOToBePrinted_0, CType(0, Short))
		Me._chkPOToBePrinted_0.Location = New System.Drawing.Point(8, 80)
		Me._chkPOToBePrinted_0.Name = "_chkPOToBePrinted_0"
		Me._chkPOToBePrinted_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOToBePrinted_0.Size = New System.Drawing.Size(97, 17)
		Me._chkPOToBePrinted_0.TabIndex = 89
		Me._chkPOToBePrinted_0.Tag = "chkPOToBePrinted"
		Me._chkPOToBePrinted_0.Text = "To Be Printed"
		Me._chkPOToBePrinted_0.UseVisualStyleBackColor = False
		'
		'_chkPOToBeEmailed_0
		'
		Me._chkPOToBeEmailed_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOToBeEmailed_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOToBeEmailed_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOToBeEmailed_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOToBeEmailed.SetIndex(Me._chkPOToBeEmailed_0, CType(0, Short))
		Me._chkPOToBeEmailed_0.Location = New System.Drawing.Point(112, 80)
		Me._chkPOToBeEmailed_0.Name = "_chkPOToBeEmailed_0"
		Me._chkPOToBeEmailed_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOToBeEmailed_0.Size = New System.Drawing.Size(105, 17)
		Me._chkPOToBeEmailed_0.TabIndex = 88
		Me._chkPOToBeEmailed_0.Tag = "chkPOToBeEmailed"
		Me._chkPOToBeEmailed_0.Text = "To Be Emailed"
		Me.ToolTip1.SetToolTip(Me._chkPOToBeEmailed_0, "QB 2007 or later")
		Me._chkPOToBeEmailed_0.UseVisualStyleBackColor = False
		'
		'_cboVendor_0
		'
		Me._cboVendor_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboVendor_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVendor_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVendor_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVendor.SetIndex(Me._cboVendor_0, CType(0, Short))
		Me._cboVendor_0.Location = New System.Drawing.Point(8, 32)
		Me._cboVendor_0.Name = "_cboVendor_0"
		Me._cboVendor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVendor_0.Size = New System.Drawing.Size(249, 22)
		Me._cboVendor_0.TabIndex = 87
		Me._cboVendor_0.Tag = "cboVendor"
		'
		'_chkPOShipToCustomer_0
		'
		Me._chkPOShipToCustomer_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOShipToCustomer_0.Checked = True
		Me._chkPOShipToCustomer_0.CheckState = System.Windows.Forms.CheckState.Checked
		Me._chkPOShipToCustomer_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOShipToCustomer_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOShipToCustomer_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOShipToCustomer.SetIndex(Me._chkPOShipToCustomer_0, CType(0, Short))
		Me._chkPOShipToCustomer_0.Location = New System.Drawing.Point(8, 56)
		Me._chkPOShipToCustomer_0.Name = "_chkPOShipToCustomer_0"
		Me._chkPOShipToCustomer_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOShipToCustomer_0.Size = New System.Drawing.Size(201, 17)
		Me._chkPOShipToCustomer_0.TabIndex = 86
		Me._chkPOShipToCustomer_0.Tag = "chkPOShipToCustomer"
		Me._chkPOShipToCustomer_0.Text = "Ship to is customer (Drop Ship)"
		Me.ToolTip1.SetToolTip(Me._chkPOShipToCustomer_0, "This should be checked for Drop Shipments")
		Me._chkPOShipToCustomer_0.UseVisualStyleBackColor = False
		'
		'_chkPOuseVendorIfBlank_0
		'
		Me._chkPOuseVendorIfBlank_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOuseVendorIfBlank_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOuseVendorIfBlank_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOuseVendorIfBlank_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOuseVendorIfBlank.SetIndex(Me._chkPOuseVendorIfBlank_0, CType(0, Short))
		Me._chkPOuseVendorIfBlank_0.Location = New System.Drawing.Point(112, 16)
		Me._chkPOuseVendorIfBlank_0.Name = "_chkPOuseVendorIfBlank_0"
		Me._chkPOuseVendorIfBlank_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOuseVendorIfBlank_0.Size = New System.Drawing.Size(153, 17)
		Me._chkPOuseVendorIfBlank_0.TabIndex = 85
		Me._chkPOuseVendorIfBlank_0.Tag = "chkPOuseVendorIfBlank"
		Me._chkPOuseVendorIfBlank_0.Text = "Use below if vendor blank"
		Me.ToolTip1.SetToolTip(Me._chkPOuseVendorIfBlank_0, "QB 2007 or later")
		Me._chkPOuseVendorIfBlank_0.UseVisualStyleBackColor = False
		'
		'_lbl_0
		'
		Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
		Me._lbl_0.Location = New System.Drawing.Point(8, 16)
		Me._lbl_0.Name = "_lbl_0"
		Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_0.Size = New System.Drawing.Size(65, 17)
		Me._lbl_0.TabIndex = 90
		Me._lbl_0.Text = "Vendor"
		'
		'Frame6
		'
		Me.Frame6.BackColor = System.Drawing.SystemColors.Control
		Me.Frame6.Controls.Add(Me._cboTemplatePurchases_0)
		Me.Frame6.Controls.Add(Me._cboClassPurchases_0)
		Me.Frame6.Controls.Add(Me.chkPOShippingExclude)
		Me.Frame6.Controls.Add(Me._lbl_91)
		Me.Frame6.Controls.Add(Me._lbl_92)
		Me.Frame6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Frame6.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame6.Location = New System.Drawing.Point(480, 16)
		Me.Frame6.Name = "Frame6"
		Me.Frame6.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Frame6.Size = New System.Drawing.Size(281, 105)
		Me.Frame6.TabIndex = 78
		Me.Frame6.TabStop = False
		'
		'_cboTemplatePurchases_0
		'
		Me._cboTemplatePurchases_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplatePurchases_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplatePurchases_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplatePurchases_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplatePurchases_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTemplatePurchases.SetIndex(Me._cboTemplatePurchases_0, CType(0, Short))
		Me._cboTemplatePurchases_0.Location = New System.Drawing.Point(8, 32)
		Me._cboTemplatePurchases_0.Name = "_cboTemplatePurchases_0"
		Me._cboTemplatePurchases_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplatePurchases_0.Size = New System.Drawing.Size(201, 22)
		Me._cboTemplatePurchases_0.TabIndex = 81
		Me._cboTemplatePurchases_0.Tag = "cboTemplatePurchases"
		'
		'_cboClassPurchases_0
		'
		Me._cboClassPurchases_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboClassPurchases_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboClassPurchases_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboClassPurchases_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboClassPurchases_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboClassPurchases.SetIndex(Me._cboClassPurchases_0, CType(0, Short))
		Me._cboClassPurchases_0.Location = New System.Drawing.Point(8, 72)
		Me._cboClassPurchases_0.Name = "_cboClassPurchases_0"
		Me._cboClassPurchases_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboClassPurchases_0.Size = New System.Drawing.Size(201, 22)
		Me._cboClassPurchases_0.TabIndex = 80
		Me._cboClassPurchases_0.Tag = "cboClassPurchases"
		'
		'chkPOShippingExclude
		'
		Me.chkPOShippingExclude.BackColor = System.Drawing.SystemColors.Control
		Me.chkPOShippingExclude.Cursor = System.Windows.Forms.Cursors.Default
		Me.chkPOShippingExclude.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.chkPOShippingExclude.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOShippingExclude.Location = New System.Drawing.Point(80, 16)
		Me.chkPOShippingExclude.Name = "chkPOShippingExclude"
		Me.chkPOShippingExclude.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.chkPOShippingExclude.Size = New System.Drawing.Size(185, 13)
		Me.chkPOShippingExclude.TabIndex = 79
		Me.chkPOShippingExclude.Tag = "chkPOShippingExclude"
		Me.chkPOShippingExclude.Text = "Exclude Shipping Items"
		Me.ToolTip1.SetToolTip(Me.chkPOShippingExclude, "Exclude the Shipping Items - otherwise it will be included")
		Me.chkPOShippingExclude.UseVisualStyleBackColor = False
		Me.chkPOShippingExclude.Visible = False
		'
		'_lbl_91
		'
		Me._lbl_91.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_91.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_91.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_91.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_91, CType(91, Short))
		Me._lbl_91.Location = New System.Drawing.Point(8, 16)
		Me._lbl_91.Name = "_lbl_91"
		Me._lbl_91.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_91.Size = New System.Drawing.Size(185, 17)
		Me._lbl_91.TabIndex = 83
		Me._lbl_91.Text = "Template"
		'
		'_lbl_92
		'
		Me._lbl_92.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_92.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_92.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_92.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_92, CType(92, Short))
		Me._lbl_92.Location = New System.Drawing.Point(8, 56)
		Me._lbl_92.Name = "_lbl_92"
		Me._lbl_92.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_92.Size = New System.Drawing.Size(185, 17)
		Me._lbl_92.TabIndex = 82
		Me._lbl_92.Text = "Class"
		'
		'_Frame5_0
		'
		Me._Frame5_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_0.Controls.Add(Me._dtpPO_0)
		Me._Frame5_0.Controls.Add(Me._optPODateBelow_0)
		Me._Frame5_0.Controls.Add(Me._optPODateWebOrder_0)
		Me._Frame5_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(Me._Frame5_0, CType(0, Short))
		Me._Frame5_0.Location = New System.Drawing.Point(264, 16)
		Me._Frame5_0.Name = "_Frame5_0"
		Me._Frame5_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_0.Size = New System.Drawing.Size(217, 105)
		Me._Frame5_0.TabIndex = 24
		Me._Frame5_0.TabStop = False
		Me._Frame5_0.Text = "PO Date"
		'
		'_optPODateBelow_0
		'
		Me._optPODateBelow_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPODateBelow_0.Checked = True
		Me._optPODateBelow_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPODateBelow_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPODateBelow_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPODateBelow.SetIndex(Me._optPODateBelow_0, CType(0, Short))
		Me._optPODateBelow_0.Location = New System.Drawing.Point(8, 40)
		Me._optPODateBelow_0.Name = "_optPODateBelow_0"
		Me._optPODateBelow_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPODateBelow_0.Size = New System.Drawing.Size(137, 17)
		Me._optPODateBelow_0.TabIndex = 27
		Me._optPODateBelow_0.TabStop = True
		Me._optPODateBelow_0.Tag = "optPODateBelow"
		Me._optPODateBelow_0.Text = "Date Below (Today)"
		Me._optPODateBelow_0.UseVisualStyleBackColor = False
		'
		'_optPODateWebOrder_0
		'
		Me._optPODateWebOrder_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPODateWebOrder_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPODateWebOrder_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPODateWebOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPODateWebOrder.SetIndex(Me._optPODateWebOrder_0, CType(0, Short))
		Me._optPODateWebOrder_0.Location = New System.Drawing.Point(8, 24)
		Me._optPODateWebOrder_0.Name = "_optPODateWebOrder_0"
		Me._optPODateWebOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPODateWebOrder_0.Size = New System.Drawing.Size(129, 17)
		Me._optPODateWebOrder_0.TabIndex = 26
		Me._optPODateWebOrder_0.TabStop = True
		Me._optPODateWebOrder_0.Tag = "optPODateWebOrder"
		Me._optPODateWebOrder_0.Text = "Web Order Trns Date"
		Me._optPODateWebOrder_0.UseVisualStyleBackColor = False
		'
		'_Frame4_0
		'
		Me._Frame4_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame4_0.Controls.Add(Me._optPOCostUseQBIfZero_0)
		Me._Frame4_0.Controls.Add(Me._Option1_0)
		Me._Frame4_0.Controls.Add(Me._optPOCostIsPrice_0)
		Me._Frame4_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame4_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.SetIndex(Me._Frame4_0, CType(0, Short))
		Me._Frame4_0.Location = New System.Drawing.Point(480, 248)
		Me._Frame4_0.Name = "_Frame4_0"
		Me._Frame4_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame4_0.Size = New System.Drawing.Size(289, 113)
		Me._Frame4_0.TabIndex = 18
		Me._Frame4_0.TabStop = False
		Me._Frame4_0.Text = "Cost is"
		Me.ToolTip1.SetToolTip(Me._Frame4_0, "(For Testing Only)")
		'
		'_optPOCostUseQBIfZero_0
		'
		Me._optPOCostUseQBIfZero_0.AutoSize = True
		Me._optPOCostUseQBIfZero_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCostUseQBIfZero_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCostUseQBIfZero_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCostUseQBIfZero_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCostUseQBIfZero.SetIndex(Me._optPOCostUseQBIfZero_0, CType(0, Short))
		Me._optPOCostUseQBIfZero_0.Location = New System.Drawing.Point(8, 48)
		Me._optPOCostUseQBIfZero_0.Name = "_optPOCostUseQBIfZero_0"
		Me._optPOCostUseQBIfZero_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCostUseQBIfZero_0.Size = New System.Drawing.Size(172, 18)
		Me._optPOCostUseQBIfZero_0.TabIndex = 21
		Me._optPOCostUseQBIfZero_0.TabStop = True
		Me._optPOCostUseQBIfZero_0.Tag = "optPOCostUseQBIfZero"
		Me._optPOCostUseQBIfZero_0.Text = "Use QB if cost is blank or zero"
		Me._optPOCostUseQBIfZero_0.UseVisualStyleBackColor = False
		'
		'_Option1_0
		'
		Me._Option1_0.AutoSize = True
		Me._Option1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_0.Checked = True
		Me._Option1_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.SetIndex(Me._Option1_0, CType(0, Short))
		Me._Option1_0.Location = New System.Drawing.Point(8, 32)
		Me._Option1_0.Name = "_Option1_0"
		Me._Option1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_0.Size = New System.Drawing.Size(51, 18)
		Me._Option1_0.TabIndex = 20
		Me._Option1_0.TabStop = True
		Me._Option1_0.Tag = "optPOCostINQB"
		Me._Option1_0.Text = "In QB"
		Me._Option1_0.UseVisualStyleBackColor = False
		'
		'_optPOCostIsPrice_0
		'
		Me._optPOCostIsPrice_0.AutoSize = True
		Me._optPOCostIsPrice_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCostIsPrice_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCostIsPrice_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCostIsPrice_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCostIsPrice.SetIndex(Me._optPOCostIsPrice_0, CType(0, Short))
		Me._optPOCostIsPrice_0.Location = New System.Drawing.Point(8, 16)
		Me._optPOCostIsPrice_0.Name = "_optPOCostIsPrice_0"
		Me._optPOCostIsPrice_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCostIsPrice_0.Size = New System.Drawing.Size(156, 18)
		Me._optPOCostIsPrice_0.TabIndex = 19
		Me._optPOCostIsPrice_0.TabStop = True
		Me._optPOCostIsPrice_0.Tag = "optPOCostIsPrice"
		Me._optPOCostIsPrice_0.Text = "Cost is Price if no cost field"
		Me._optPOCostIsPrice_0.UseVisualStyleBackColor = False
		'
		'_Frame3_0
		'
		Me._Frame3_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_0.Controls.Add(Me._dtpPO_2)
		Me._Frame3_0.Controls.Add(Me._optPOWhenEndOfDay_0)
		Me._Frame3_0.Controls.Add(Me._optPOWhenOnDemand_0)
		Me._Frame3_0.Controls.Add(Me._optPOWhenEndOfCycle_0)
		Me._Frame3_0.Controls.Add(Me._optPOWhenSalesTrnCreated_0)
		Me._Frame3_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.SetIndex(Me._Frame3_0, CType(0, Short))
		Me._Frame3_0.Location = New System.Drawing.Point(264, 128)
		Me._Frame3_0.Name = "_Frame3_0"
		Me._Frame3_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_0.Size = New System.Drawing.Size(217, 113)
		Me._Frame3_0.TabIndex = 14
		Me._Frame3_0.TabStop = False
		Me._Frame3_0.Text = "When To Create"
		Me.ToolTip1.SetToolTip(Me._Frame3_0, "(For Testing Only)")
		'
		'_optPOWhenEndOfDay_0
		'
		Me._optPOWhenEndOfDay_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenEndOfDay_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenEndOfDay_0.Enabled = False
		Me._optPOWhenEndOfDay_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenEndOfDay_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenEndOfDay.SetIndex(Me._optPOWhenEndOfDay_0, CType(0, Short))
		Me._optPOWhenEndOfDay_0.Location = New System.Drawing.Point(8, 72)
		Me._optPOWhenEndOfDay_0.Name = "_optPOWhenEndOfDay_0"
		Me._optPOWhenEndOfDay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenEndOfDay_0.Size = New System.Drawing.Size(161, 17)
		Me._optPOWhenEndOfDay_0.TabIndex = 65
		Me._optPOWhenEndOfDay_0.TabStop = True
		Me._optPOWhenEndOfDay_0.Tag = "optPOWhenEndOfDay"
		Me._optPOWhenEndOfDay_0.Text = "End of Day (Time Below)"
		Me.ToolTip1.SetToolTip(Me._optPOWhenEndOfDay_0, "Create POs when the Create PO function is activated or End of Program (Enterprise" & _
				" Edition or Better)")
		Me._optPOWhenEndOfDay_0.UseVisualStyleBackColor = False
		'
		'_optPOWhenOnDemand_0
		'
		Me._optPOWhenOnDemand_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenOnDemand_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenOnDemand_0.Enabled = False
		Me._optPOWhenOnDemand_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenOnDemand_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenOnDemand.SetIndex(Me._optPOWhenOnDemand_0, CType(0, Short))
		Me._optPOWhenOnDemand_0.Location = New System.Drawing.Point(8, 56)
		Me._optPOWhenOnDemand_0.Name = "_optPOWhenOnDemand_0"
		Me._optPOWhenOnDemand_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenOnDemand_0.Size = New System.Drawing.Size(105, 17)
		Me._optPOWhenOnDemand_0.TabIndex = 17
		Me._optPOWhenOnDemand_0.TabStop = True
		Me._optPOWhenOnDemand_0.Tag = "optPOWhenOnDemand"
		Me._optPOWhenOnDemand_0.Text = "On demand"
		Me.ToolTip1.SetToolTip(Me._optPOWhenOnDemand_0, "Create POs when the Create PO function is activated or End of Program (Enterprise" & _
				" Edition or Better)")
		Me._optPOWhenOnDemand_0.UseVisualStyleBackColor = False
		'
		'_optPOWhenEndOfCycle_0
		'
		Me._optPOWhenEndOfCycle_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenEndOfCycle_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenEndOfCycle_0.Enabled = False
		Me._optPOWhenEndOfCycle_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenEndOfCycle_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenEndOfCycle.SetIndex(Me._optPOWhenEndOfCycle_0, CType(0, Short))
		Me._optPOWhenEndOfCycle_0.Location = New System.Drawing.Point(8, 40)
		Me._optPOWhenEndOfCycle_0.Name = "_optPOWhenEndOfCycle_0"
		Me._optPOWhenEndOfCycle_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenEndOfCycle_0.Size = New System.Drawing.Size(161, 17)
		Me._optPOWhenEndOfCycle_0.TabIndex = 16
		Me._optPOWhenEndOfCycle_0.TabStop = True
		Me._optPOWhenEndOfCycle_0.Tag = "optPOWhenEndOfCycle"
		Me._optPOWhenEndOfCycle_0.Text = "End of downlaod/import cycle"
		Me.ToolTip1.SetToolTip(Me._optPOWhenEndOfCycle_0, "Create POs at the end of the import cycle (Diamond Edition or Better)")
		Me._optPOWhenEndOfCycle_0.UseVisualStyleBackColor = False
		'
		'_optPOWhenSalesTrnCreated_0
		'
		Me._optPOWhenSalesTrnCreated_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenSalesTrnCreated_0.Checked = True
		Me._optPOWhenSalesTrnCreated_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenSalesTrnCreated_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenSalesTrnCreated_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenSalesTrnCreated.SetIndex(Me._optPOWhenSalesTrnCreated_0, CType(0, Short))
		Me._optPOWhenSalesTrnCreated_0.Location = New System.Drawing.Point(8, 24)
		Me._optPOWhenSalesTrnCreated_0.Name = "_optPOWhenSalesTrnCreated_0"
		Me._optPOWhenSalesTrnCreated_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenSalesTrnCreated_0.Size = New System.Drawing.Size(193, 17)
		Me._optPOWhenSalesTrnCreated_0.TabIndex = 15
		Me._optPOWhenSalesTrnCreated_0.TabStop = True
		Me._optPOWhenSalesTrnCreated_0.Tag = "optPOWhenSalesTrnCreated"
		Me._optPOWhenSalesTrnCreated_0.Text = "After Sales Transaction Is Created"
		Me._optPOWhenSalesTrnCreated_0.UseVisualStyleBackColor = False
		'
		'_Frame2_0
		'
		Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_0.Controls.Add(Me._txtPORefnnNo_0)
		Me._Frame2_0.Controls.Add(Me._chkPORefPrefix_0)
		Me._Frame2_0.Controls.Add(Me._txtPORefSuffix_0)
		Me._Frame2_0.Controls.Add(Me._chkPORefAddnn_0)
		Me._Frame2_0.Controls.Add(Me._optPORefIsWebPONum_0)
		Me._Frame2_0.Controls.Add(Me._optPORefLeftQBPick_0)
		Me._Frame2_0.Controls.Add(Me._optPORefIsWebNO_0)
		Me._Frame2_0.Controls.Add(Me._lbl_1)
		Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.SetIndex(Me._Frame2_0, CType(0, Short))
		Me._Frame2_0.Location = New System.Drawing.Point(480, 128)
		Me._Frame2_0.Name = "_Frame2_0"
		Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_0.Size = New System.Drawing.Size(289, 121)
		Me._Frame2_0.TabIndex = 11
		Me._Frame2_0.TabStop = False
		Me._Frame2_0.Text = "PO Number is:"
		'
		'_txtPORefnnNo_0
		'
		Me._txtPORefnnNo_0.AcceptsReturn = True
		Me._txtPORefnnNo_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPORefnnNo_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPORefnnNo_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPORefnnNo_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPORefnnNo.SetIndex(Me._txtPORefnnNo_0, CType(0, Short))
		Me._txtPORefnnNo_0.Location = New System.Drawing.Point(216, 64)
		Me._txtPORefnnNo_0.MaxLength = 0
		Me._txtPORefnnNo_0.Name = "_txtPORefnnNo_0"
		Me._txtPORefnnNo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPORefnnNo_0.Size = New System.Drawing.Size(25, 20)
		Me._txtPORefnnNo_0.TabIndex = 69
		Me._txtPORefnnNo_0.Tag = "txtPORefnnNo"
		Me._txtPORefnnNo_0.Text = "0"
		'
		'_chkPORefPrefix_0
		'
		Me._chkPORefPrefix_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPORefPrefix_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPORefPrefix_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPORefPrefix_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPORefPrefix.SetIndex(Me._chkPORefPrefix_0, CType(0, Short))
		Me._chkPORefPrefix_0.Location = New System.Drawing.Point(128, 48)
		Me._chkPORefPrefix_0.Name = "_chkPORefPrefix_0"
		Me._chkPORefPrefix_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPORefPrefix_0.Size = New System.Drawing.Size(121, 13)
		Me._chkPORefPrefix_0.TabIndex = 68
		Me._chkPORefPrefix_0.Tag = "chkPORefPrefix"
		Me._chkPORefPrefix_0.Text = "Prefix Do not append"
		Me.ToolTip1.SetToolTip(Me._chkPORefPrefix_0, "Prefix the order with the above")
		Me._chkPORefPrefix_0.UseVisualStyleBackColor = False
		'
		'_txtPORefSuffix_0
		'
		Me._txtPORefSuffix_0.AcceptsReturn = True
		Me._txtPORefSuffix_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPORefSuffix_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPORefSuffix_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPORefSuffix_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPORefSuffix.SetIndex(Me._txtPORefSuffix_0, CType(0, Short))
		Me._txtPORefSuffix_0.Location = New System.Drawing.Point(152, 24)
		Me._txtPORefSuffix_0.MaxLength = 0
		Me._txtPORefSuffix_0.Name = "_txtPORefSuffix_0"
		Me._txtPORefSuffix_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPORefSuffix_0.Size = New System.Drawing.Size(49, 20)
		Me._txtPORefSuffix_0.TabIndex = 29
		Me._txtPORefSuffix_0.Tag = "txtPORefSuffix"
		Me.ToolTip1.SetToolTip(Me._txtPORefSuffix_0, "Add this after the Web Info")
		'
		'_chkPORefAddnn_0
		'
		Me._chkPORefAddnn_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPORefAddnn_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPORefAddnn_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPORefAddnn_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPORefAddnn.SetIndex(Me._chkPORefAddnn_0, CType(0, Short))
		Me._chkPORefAddnn_0.Location = New System.Drawing.Point(64, 64)
		Me._chkPORefAddnn_0.Name = "_chkPORefAddnn_0"
		Me._chkPORefAddnn_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPORefAddnn_0.Size = New System.Drawing.Size(153, 21)
		Me._chkPORefAddnn_0.TabIndex = 28
		Me._chkPORefAddnn_0.Tag = "chkPORefAddnn"
		Me._chkPORefAddnn_0.Text = "Add nnn at end, min digits="
		Me.ToolTip1.SetToolTip(Me._chkPORefAddnn_0, "Add this after if suffix if any (above)")
		Me._chkPORefAddnn_0.UseVisualStyleBackColor = False
		'
		'_optPORefIsWebPONum_0
		'
		Me._optPORefIsWebPONum_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefIsWebPONum_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefIsWebPONum_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefIsWebPONum_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefIsWebPONum.SetIndex(Me._optPORefIsWebPONum_0, CType(0, Short))
		Me._optPORefIsWebPONum_0.Location = New System.Drawing.Point(8, 32)
		Me._optPORefIsWebPONum_0.Name = "_optPORefIsWebPONum_0"
		Me._optPORefIsWebPONum_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefIsWebPONum_0.Size = New System.Drawing.Size(129, 17)
		Me._optPORefIsWebPONum_0.TabIndex = 23
		Me._optPORefIsWebPONum_0.TabStop = True
		Me._optPORefIsWebPONum_0.Tag = "optPORefIsWebPONum"
		Me._optPORefIsWebPONum_0.Text = "Web Order PO Num"
		Me._optPORefIsWebPONum_0.UseVisualStyleBackColor = False
		'
		'_optPORefLeftQBPick_0
		'
		Me._optPORefLeftQBPick_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefLeftQBPick_0.Checked = True
		Me._optPORefLeftQBPick_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefLeftQBPick_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefLeftQBPick_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefLeftQBPick.SetIndex(Me._optPORefLeftQBPick_0, CType(0, Short))
		Me._optPORefLeftQBPick_0.Location = New System.Drawing.Point(8, 48)
		Me._optPORefLeftQBPick_0.Name = "_optPORefLeftQBPick_0"
		Me._optPORefLeftQBPick_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefLeftQBPick_0.Size = New System.Drawing.Size(97, 17)
		Me._optPORefLeftQBPick_0.TabIndex = 13
		Me._optPORefLeftQBPick_0.TabStop = True
		Me._optPORefLeftQBPick_0.Tag = "optPORefLeftQBPick"
		Me._optPORefLeftQBPick_0.Text = "Left QB Pick"
		Me._optPORefLeftQBPick_0.UseVisualStyleBackColor = False
		'
		'_optPORefIsWebNO_0
		'
		Me._optPORefIsWebNO_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefIsWebNO_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefIsWebNO_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefIsWebNO_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefIsWebNO.SetIndex(Me._optPORefIsWebNO_0, CType(0, Short))
		Me._optPORefIsWebNO_0.Location = New System.Drawing.Point(8, 16)
		Me._optPORefIsWebNO_0.Name = "_optPORefIsWebNO_0"
		Me._optPORefIsWebNO_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefIsWebNO_0.Size = New System.Drawing.Size(113, 17)
		Me._optPORefIsWebNO_0.TabIndex = 12
		Me._optPORefIsWebNO_0.TabStop = True
		Me._optPORefIsWebNO_0.Tag = "optPORefIsWebNO"
		Me._optPORefIsWebNO_0.Text = "Web Order No."
		Me._optPORefIsWebNO_0.UseVisualStyleBackColor = False
		'
		'_lbl_1
		'
		Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
		Me._lbl_1.Location = New System.Drawing.Point(152, 8)
		Me._lbl_1.Name = "_lbl_1"
		Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_1.Size = New System.Drawing.Size(113, 17)
		Me._lbl_1.TabIndex = 30
		Me._lbl_1.Text = "Append to Web Order"
		'
		'_Frame1_0
		'
		Me._Frame1_0.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_0.Controls.Add(Me._fraPOIf_0)
		Me._Frame1_0.Controls.Add(Me._chkPODontIfNoVendor_0)
		Me._Frame1_0.Controls.Add(Me._optPOAs1PerVendorPerDownload_0)
		Me._Frame1_0.Controls.Add(Me._optPONone_0)
		Me._Frame1_0.Controls.Add(Me._optPOAs1PerLineItem_0)
		Me._Frame1_0.Controls.Add(Me._optPOAs1PerVendPerOrd_0)
		Me._Frame1_0.Controls.Add(Me._optPOAs1PerOrder_0)
		Me._Frame1_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.SetIndex(Me._Frame1_0, CType(0, Short))
		Me._Frame1_0.Location = New System.Drawing.Point(8, 128)
		Me._Frame1_0.Name = "_Frame1_0"
		Me._Frame1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_0.Size = New System.Drawing.Size(250, 324)
		Me._Frame1_0.TabIndex = 6
		Me._Frame1_0.TabStop = False
		Me._Frame1_0.Text = "POs Created"
		'
		'_fraPOIf_0
		'
		Me._fraPOIf_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraPOIf_0.Controls.Add(Me._chkPOCFItemExclude_0)
		Me._fraPOIf_0.Controls.Add(Me._optPOCreateIfCFNone_0)
		Me._fraPOIf_0.Controls.Add(Me._optPOCreateIfCFNe_0)
		Me._fraPOIf_0.Controls.Add(Me._optPOCreateIfCF_0)
		Me._fraPOIf_0.Controls.Add(Me._txtPOCreate_0)
		Me._fraPOIf_0.Controls.Add(Me._cboCFItemPOCreate_0)
		Me._fraPOIf_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraPOIf_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraPOIf.SetIndex(Me._fraPOIf_0, CType(0, Short))
		Me._fraPOIf_0.Location = New System.Drawing.Point(3, 168)
		Me._fraPOIf_0.Name = "_fraPOIf_0"
		Me._fraPOIf_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraPOIf_0.Size = New System.Drawing.Size(241, 124)
		Me._fraPOIf_0.TabIndex = 72
		Me._fraPOIf_0.TabStop = False
		Me._fraPOIf_0.Text = "Create POs Item line IF item's Custom Flld IS"
		'
		'_chkPOCFItemExclude_0
		'
		Me._chkPOCFItemExclude_0.AutoSize = True
		Me._chkPOCFItemExclude_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOCFItemExclude_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOCFItemExclude_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOCFItemExclude_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOCFItemExclude.SetIndex(Me._chkPOCFItemExclude_0, CType(0, Short))
		Me._chkPOCFItemExclude_0.Location = New System.Drawing.Point(84, 73)
		Me._chkPOCFItemExclude_0.Name = "_chkPOCFItemExclude_0"
		Me._chkPOCFItemExclude_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOCFItemExclude_0.Size = New System.Drawing.Size(135, 18)
		Me._chkPOCFItemExclude_0.TabIndex = 91
		Me._chkPOCFItemExclude_0.Tag = "chkPOCFItemExclude"
		Me._chkPOCFItemExclude_0.Text = "Exclude if criteria meet"
		Me.ToolTip1.SetToolTip(Me._chkPOCFItemExclude_0, "Exclude if conditions are meet otherwise include item for PO")
		Me._chkPOCFItemExclude_0.UseVisualStyleBackColor = False
		'
		'_optPOCreateIfCFNone_0
		'
		Me._optPOCreateIfCFNone_0.AutoSize = True
		Me._optPOCreateIfCFNone_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCreateIfCFNone_0.Checked = True
		Me._optPOCreateIfCFNone_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCreateIfCFNone_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCreateIfCFNone_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCreateIfCFNone.SetIndex(Me._optPOCreateIfCFNone_0, CType(0, Short))
		Me._optPOCreateIfCFNone_0.Location = New System.Drawing.Point(8, 72)
		Me._optPOCreateIfCFNone_0.Name = "_optPOCreateIfCFNone_0"
		Me._optPOCreateIfCFNone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCreateIfCFNone_0.Size = New System.Drawing.Size(50, 18)
		Me._optPOCreateIfCFNone_0.TabIndex = 77
		Me._optPOCreateIfCFNone_0.TabStop = True
		Me._optPOCreateIfCFNone_0.Tag = "optPOCreateIfCFNone"
		Me._optPOCreateIfCFNone_0.Text = "None"
		Me._optPOCreateIfCFNone_0.UseVisualStyleBackColor = False
		'
		'_optPOCreateIfCFNe_0
		'
		Me._optPOCreateIfCFNe_0.AutoSize = True
		Me._optPOCreateIfCFNe_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCreateIfCFNe_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCreateIfCFNe_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCreateIfCFNe_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCreateIfCFNe.SetIndex(Me._optPOCreateIfCFNe_0, CType(0, Short))
		Me._optPOCreateIfCFNe_0.Location = New System.Drawing.Point(84, 40)
		Me._optPOCreateIfCFNe_0.Name = "_optPOCreateIfCFNe_0"
		Me._optPOCreateIfCFNe_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCreateIfCFNe_0.Size = New System.Drawing.Size(43, 20)
		Me._optPOCreateIfCFNe_0.TabIndex = 76
		Me._optPOCreateIfCFNe_0.TabStop = True
		Me._optPOCreateIfCFNe_0.Tag = "optPOCreateIfCFNe"
		Me._optPOCreateIfCFNe_0.Text = "NE"
		Me._optPOCreateIfCFNe_0.UseVisualStyleBackColor = False
		'
		'_optPOCreateIfCF_0
		'
		Me._optPOCreateIfCF_0.AutoSize = True
		Me._optPOCreateIfCF_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCreateIfCF_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCreateIfCF_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCreateIfCF_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCreateIfCF.SetIndex(Me._optPOCreateIfCF_0, CType(0, Short))
		Me._optPOCreateIfCF_0.Location = New System.Drawing.Point(8, 40)
		Me._optPOCreateIfCF_0.Name = "_optPOCreateIfCF_0"
		Me._optPOCreateIfCF_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCreateIfCF_0.Size = New System.Drawing.Size(62, 20)
		Me._optPOCreateIfCF_0.TabIndex = 75
		Me._optPOCreateIfCF_0.TabStop = True
		Me._optPOCreateIfCF_0.Tag = "optPOCreateIfCF"
		Me._optPOCreateIfCF_0.Text = "Equal"
		Me._optPOCreateIfCF_0.UseVisualStyleBackColor = False
		'
		'_txtPOCreate_0
		'
		Me._txtPOCreate_0.AcceptsReturn = True
		Me._txtPOCreate_0.BackColor = System.Drawing.SystemColors.Window
		Me._txtPOCreate_0.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPOCreate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPOCreate_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPOCreate.SetIndex(Me._txtPOCreate_0, CType(0, Short))
		Me._txtPOCreate_0.Location = New System.Drawing.Point(184, 16)
		Me._txtPOCreate_0.MaxLength = 0
		Me._txtPOCreate_0.Name = "_txtPOCreate_0"
		Me._txtPOCreate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPOCreate_0.Size = New System.Drawing.Size(51, 20)
		Me._txtPOCreate_0.TabIndex = 74
		Me._txtPOCreate_0.Tag = "txtPOCreate"
		Me.ToolTip1.SetToolTip(Me._txtPOCreate_0, "Compare data in this field to the Custom Field")
		'
		'_cboCFItemPOCreate_0
		'
		Me._cboCFItemPOCreate_0.BackColor = System.Drawing.SystemColors.Window
		Me._cboCFItemPOCreate_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboCFItemPOCreate_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboCFItemPOCreate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboCFItemPOCreate_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboCFItemPOCreate.SetIndex(Me._cboCFItemPOCreate_0, CType(0, Short))
		Me._cboCFItemPOCreate_0.Location = New System.Drawing.Point(8, 16)
		Me._cboCFItemPOCreate_0.Name = "_cboCFItemPOCreate_0"
		Me._cboCFItemPOCreate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboCFItemPOCreate_0.Size = New System.Drawing.Size(169, 22)
		Me._cboCFItemPOCreate_0.TabIndex = 73
		Me._cboCFItemPOCreate_0.Tag = "cboCFItemPOCreate"
		Me.ToolTip1.SetToolTip(Me._cboCFItemPOCreate_0, "Controls if a PO is to be created for this item or no")
		'
		'_chkPODontIfNoVendor_0
		'
		Me._chkPODontIfNoVendor_0.AutoSize = True
		Me._chkPODontIfNoVendor_0.BackColor = System.Drawing.SystemColors.Control
		Me._chkPODontIfNoVendor_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPODontIfNoVendor_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPODontIfNoVendor_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPODontIfNoVendor.SetIndex(Me._chkPODontIfNoVendor_0, CType(0, Short))
		Me._chkPODontIfNoVendor_0.Location = New System.Drawing.Point(8, 96)
		Me._chkPODontIfNoVendor_0.Name = "_chkPODontIfNoVendor_0"
		Me._chkPODontIfNoVendor_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPODontIfNoVendor_0.Size = New System.Drawing.Size(148, 18)
		Me._chkPODontIfNoVendor_0.TabIndex = 71
		Me._chkPODontIfNoVendor_0.Tag = "chkPODontIfNoVendor"
		Me._chkPODontIfNoVendor_0.Text = "Don't Create If No Vendor"
		Me._chkPODontIfNoVendor_0.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerVendorPerDownload_0
		'
		Me._optPOAs1PerVendorPerDownload_0.AutoSize = True
		Me._optPOAs1PerVendorPerDownload_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerVendorPerDownload_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerVendorPerDownload_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerVendorPerDownload_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerVendorPerDownload.SetIndex(Me._optPOAs1PerVendorPerDownload_0, CType(0, Short))
		Me._optPOAs1PerVendorPerDownload_0.Location = New System.Drawing.Point(8, 64)
		Me._optPOAs1PerVendorPerDownload_0.Name = "_optPOAs1PerVendorPerDownload_0"
		Me._optPOAs1PerVendorPerDownload_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerVendorPerDownload_0.Size = New System.Drawing.Size(176, 18)
		Me._optPOAs1PerVendorPerDownload_0.TabIndex = 70
		Me._optPOAs1PerVendorPerDownload_0.TabStop = True
		Me._optPOAs1PerVendorPerDownload_0.Tag = "optPOAs1PerVendorPerDownload"
		Me._optPOAs1PerVendorPerDownload_0.Text = "1 PO Per Vendor per Download"
		Me.ToolTip1.SetToolTip(Me._optPOAs1PerVendorPerDownload_0, "1 PO per Line Item will be created")
		Me._optPOAs1PerVendorPerDownload_0.UseVisualStyleBackColor = False
		'
		'_optPONone_0
		'
		Me._optPONone_0.AutoSize = True
		Me._optPONone_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPONone_0.Checked = True
		Me._optPONone_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPONone_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPONone_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPONone.SetIndex(Me._optPONone_0, CType(0, Short))
		Me._optPONone_0.Location = New System.Drawing.Point(8, 80)
		Me._optPONone_0.Name = "_optPONone_0"
		Me._optPONone_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPONone_0.Size = New System.Drawing.Size(154, 18)
		Me._optPONone_0.TabIndex = 10
		Me._optPONone_0.TabStop = True
		Me._optPONone_0.Tag = "optPONone"
		Me._optPONone_0.Text = "None - Do NOT create POs"
		Me._optPONone_0.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerLineItem_0
		'
		Me._optPOAs1PerLineItem_0.AutoSize = True
		Me._optPOAs1PerLineItem_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerLineItem_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerLineItem_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerLineItem_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerLineItem.SetIndex(Me._optPOAs1PerLineItem_0, CType(0, Short))
		Me._optPOAs1PerLineItem_0.Location = New System.Drawing.Point(8, 48)
		Me._optPOAs1PerLineItem_0.Name = "_optPOAs1PerLineItem_0"
		Me._optPOAs1PerLineItem_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerLineItem_0.Size = New System.Drawing.Size(162, 18)
		Me._optPOAs1PerLineItem_0.TabIndex = 9
		Me._optPOAs1PerLineItem_0.TabStop = True
		Me._optPOAs1PerLineItem_0.Tag = "optPOAs1PerLineItem"
		Me._optPOAs1PerLineItem_0.Text = "1 PO Per Line Item Per Order"
		Me.ToolTip1.SetToolTip(Me._optPOAs1PerLineItem_0, "1 PO per Line Item will be created")
		Me._optPOAs1PerLineItem_0.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerVendPerOrd_0
		'
		Me._optPOAs1PerVendPerOrd_0.AutoSize = True
		Me._optPOAs1PerVendPerOrd_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerVendPerOrd_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerVendPerOrd_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerVendPerOrd_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerVendPerOrd.SetIndex(Me._optPOAs1PerVendPerOrd_0, CType(0, Short))
		Me._optPOAs1PerVendPerOrd_0.Location = New System.Drawing.Point(8, 32)
		Me._optPOAs1PerVendPerOrd_0.Name = "_optPOAs1PerVendPerOrd_0"
		Me._optPOAs1PerVendPerOrd_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerVendPerOrd_0.Size = New System.Drawing.Size(155, 18)
		Me._optPOAs1PerVendPerOrd_0.TabIndex = 8
		Me._optPOAs1PerVendPerOrd_0.TabStop = True
		Me._optPOAs1PerVendPerOrd_0.Tag = "optPOAs1PerVendPerOrd"
		Me._optPOAs1PerVendPerOrd_0.Text = "1 PO Per Vendor Per Order"
		Me.ToolTip1.SetToolTip(Me._optPOAs1PerVendPerOrd_0, "1 PO for each vendor for each Web Order")
		Me._optPOAs1PerVendPerOrd_0.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerOrder_0
		'
		Me._optPOAs1PerOrder_0.AutoSize = True
		Me._optPOAs1PerOrder_0.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerOrder_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerOrder_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerOrder_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerOrder.SetIndex(Me._optPOAs1PerOrder_0, CType(0, Short))
		Me._optPOAs1PerOrder_0.Location = New System.Drawing.Point(8, 16)
		Me._optPOAs1PerOrder_0.Name = "_optPOAs1PerOrder_0"
		Me._optPOAs1PerOrder_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerOrder_0.Size = New System.Drawing.Size(123, 18)
		Me._optPOAs1PerOrder_0.TabIndex = 7
		Me._optPOAs1PerOrder_0.TabStop = True
		Me._optPOAs1PerOrder_0.Tag = "optPOAs1PerOrder"
		Me._optPOAs1PerOrder_0.Text = "1 PO Per Web Order"
		Me.ToolTip1.SetToolTip(Me._optPOAs1PerOrder_0, "Just 1 PO per web order will be created")
		Me._optPOAs1PerOrder_0.UseVisualStyleBackColor = False
		'
		'_SSTab1_TabPage1
		'
		Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
		Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
		Me._SSTab1_TabPage1.Size = New System.Drawing.Size(825, 479)
		Me._SSTab1_TabPage1.TabIndex = 1
		Me._SSTab1_TabPage1.Text = "Tab 1"
		'
		'_fraBase_1
		'
		Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_1.Controls.Add(Me._cboTemplatePurchases_1)
		Me._fraBase_1.Controls.Add(Me._cboClassPurchases_1)
		Me._fraBase_1.Controls.Add(Me._Frame1_1)
		Me._fraBase_1.Controls.Add(Me._Frame2_1)
		Me._fraBase_1.Controls.Add(Me._chkPOToBePrinted_1)
		Me._fraBase_1.Controls.Add(Me._chkPOToBeEmailed_1)
		Me._fraBase_1.Controls.Add(Me._cboVendor_1)
		Me._fraBase_1.Controls.Add(Me._Frame3_1)
		Me._fraBase_1.Controls.Add(Me._Frame4_1)
		Me._fraBase_1.Controls.Add(Me._Frame5_1)
		Me._fraBase_1.Controls.Add(Me._lbl_5)
		Me._fraBase_1.Controls.Add(Me._lbl_4)
		Me._fraBase_1.Controls.Add(Me._lbl_3)
		Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
		Me._fraBase_1.Location = New System.Drawing.Point(16, 24)
		Me._fraBase_1.Name = "_fraBase_1"
		Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_1.Size = New System.Drawing.Size(801, 353)
		Me._fraBase_1.TabIndex = 31
		Me._fraBase_1.TabStop = False
		'
		'_cboTemplatePurchases_1
		'
		Me._cboTemplatePurchases_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboTemplatePurchases_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboTemplatePurchases_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboTemplatePurchases_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboTemplatePurchases_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboTemplatePurchases.SetIndex(Me._cboTemplatePurchases_1, CType(1, Short))
		Me._cboTemplatePurchases_1.Location = New System.Drawing.Point(504, 32)
		Me._cboTemplatePurchases_1.Name = "_cboTemplatePurchases_1"
		Me._cboTemplatePurchases_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboTemplatePurchases_1.Size = New System.Drawing.Size(201, 22)
		Me._cboTemplatePurchases_1.TabIndex = 61
		Me._cboTemplatePurchases_1.Tag = "cboTemplatePurchases"
		'
		'_cboClassPurchases_1
		'
		Me._cboClassPurchases_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboClassPurchases_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboClassPurchases_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cboClassPurchases_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboClassPurchases_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboClassPurchases.SetIndex(Me._cboClassPurchases_1, CType(1, Short))
		Me._cboClassPurchases_1.Location = New System.Drawing.Point(504, 80)
		Me._cboClassPurchases_1.Name = "_cboClassPurchases_1"
		Me._cboClassPurchases_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboClassPurchases_1.Size = New System.Drawing.Size(201, 22)
		Me._cboClassPurchases_1.TabIndex = 60
		Me._cboClassPurchases_1.Tag = "cboClassPurchases"
		'
		'_Frame1_1
		'
		Me._Frame1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame1_1.Controls.Add(Me._optPOAs1PerOrder_1)
		Me._Frame1_1.Controls.Add(Me._optPOAs1PerVendPerOrd_1)
		Me._Frame1_1.Controls.Add(Me._optPOAs1PerLineItem_1)
		Me._Frame1_1.Controls.Add(Me._optPO1PerVendPerRun_1)
		Me._Frame1_1.Controls.Add(Me._optPONone_1)
		Me._Frame1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame1.SetIndex(Me._Frame1_1, CType(1, Short))
		Me._Frame1_1.Location = New System.Drawing.Point(8, 152)
		Me._Frame1_1.Name = "_Frame1_1"
		Me._Frame1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame1_1.Size = New System.Drawing.Size(257, 153)
		Me._Frame1_1.TabIndex = 54
		Me._Frame1_1.TabStop = False
		Me._Frame1_1.Text = "POs Created"
		'
		'_optPOAs1PerOrder_1
		'
		Me._optPOAs1PerOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerOrder.SetIndex(Me._optPOAs1PerOrder_1, CType(1, Short))
		Me._optPOAs1PerOrder_1.Location = New System.Drawing.Point(8, 16)
		Me._optPOAs1PerOrder_1.Name = "_optPOAs1PerOrder_1"
		Me._optPOAs1PerOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerOrder_1.Size = New System.Drawing.Size(193, 17)
		Me._optPOAs1PerOrder_1.TabIndex = 59
		Me._optPOAs1PerOrder_1.TabStop = True
		Me._optPOAs1PerOrder_1.Tag = "optPOAs1PerOrder"
		Me._optPOAs1PerOrder_1.Text = "1 PO Per Web Order"
		Me._optPOAs1PerOrder_1.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerVendPerOrd_1
		'
		Me._optPOAs1PerVendPerOrd_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerVendPerOrd_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerVendPerOrd_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerVendPerOrd_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerVendPerOrd.SetIndex(Me._optPOAs1PerVendPerOrd_1, CType(1, Short))
		Me._optPOAs1PerVendPerOrd_1.Location = New System.Drawing.Point(8, 32)
		Me._optPOAs1PerVendPerOrd_1.Name = "_optPOAs1PerVendPerOrd_1"
		Me._optPOAs1PerVendPerOrd_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerVendPerOrd_1.Size = New System.Drawing.Size(193, 17)
		Me._optPOAs1PerVendPerOrd_1.TabIndex = 58
		Me._optPOAs1PerVendPerOrd_1.TabStop = True
		Me._optPOAs1PerVendPerOrd_1.Tag = "optPOAs1PerVendPerOrd"
		Me._optPOAs1PerVendPerOrd_1.Text = "1 PO Per Vendor Per Order"
		Me._optPOAs1PerVendPerOrd_1.UseVisualStyleBackColor = False
		'
		'_optPOAs1PerLineItem_1
		'
		Me._optPOAs1PerLineItem_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOAs1PerLineItem_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOAs1PerLineItem_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOAs1PerLineItem_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOAs1PerLineItem.SetIndex(Me._optPOAs1PerLineItem_1, CType(1, Short))
		Me._optPOAs1PerLineItem_1.Location = New System.Drawing.Point(8, 48)
		Me._optPOAs1PerLineItem_1.Name = "_optPOAs1PerLineItem_1"
		Me._optPOAs1PerLineItem_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOAs1PerLineItem_1.Size = New System.Drawing.Size(193, 17)
		Me._optPOAs1PerLineItem_1.TabIndex = 57
		Me._optPOAs1PerLineItem_1.TabStop = True
		Me._optPOAs1PerLineItem_1.Tag = "optPOAs1PerLineItem"
		Me._optPOAs1PerLineItem_1.Text = "1 PO Per Line Item Per Order"
		Me._optPOAs1PerLineItem_1.UseVisualStyleBackColor = False
		'
		'_optPO1PerVendPerRun_1
		'
		Me._optPO1PerVendPerRun_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPO1PerVendPerRun_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPO1PerVendPerRun_1.Enabled = False
		Me._optPO1PerVendPerRun_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPO1PerVendPerRun_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPO1PerVendPerRun.SetIndex(Me._optPO1PerVendPerRun_1, CType(1, Short))
		Me._optPO1PerVendPerRun_1.Location = New System.Drawing.Point(8, 64)
		Me._optPO1PerVendPerRun_1.Name = "_optPO1PerVendPerRun_1"
		Me._optPO1PerVendPerRun_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPO1PerVendPerRun_1.Size = New System.Drawing.Size(193, 17)
		Me._optPO1PerVendPerRun_1.TabIndex = 56
		Me._optPO1PerVendPerRun_1.TabStop = True
		Me._optPO1PerVendPerRun_1.Tag = "optPO1PerVendPerRun"
		Me._optPO1PerVendPerRun_1.Text = "1 PO Per Vendor Per Run "
		Me.ToolTip1.SetToolTip(Me._optPO1PerVendPerRun_1, "(Diamond Edition or Better)")
		Me._optPO1PerVendPerRun_1.UseVisualStyleBackColor = False
		'
		'_optPONone_1
		'
		Me._optPONone_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPONone_1.Checked = True
		Me._optPONone_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPONone_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPONone_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPONone.SetIndex(Me._optPONone_1, CType(1, Short))
		Me._optPONone_1.Location = New System.Drawing.Point(8, 104)
		Me._optPONone_1.Name = "_optPONone_1"
		Me._optPONone_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPONone_1.Size = New System.Drawing.Size(193, 17)
		Me._optPONone_1.TabIndex = 55
		Me._optPONone_1.TabStop = True
		Me._optPONone_1.Tag = "optPONone"
		Me._optPONone_1.Text = "None - Do NOT create POs"
		Me._optPONone_1.UseVisualStyleBackColor = False
		'
		'_Frame2_1
		'
		Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame2_1.Controls.Add(Me._optPORefIsWebNO_1)
		Me._Frame2_1.Controls.Add(Me._optPORefLeftQBPick_1)
		Me._Frame2_1.Controls.Add(Me._optPORefIsWebPONum_1)
		Me._Frame2_1.Controls.Add(Me._chkPORefAddnn_1)
		Me._Frame2_1.Controls.Add(Me._txtPORefSuffix_1)
		Me._Frame2_1.Controls.Add(Me._lbl_2)
		Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame2.SetIndex(Me._Frame2_1, CType(1, Short))
		Me._Frame2_1.Location = New System.Drawing.Point(480, 152)
		Me._Frame2_1.Name = "_Frame2_1"
		Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame2_1.Size = New System.Drawing.Size(289, 81)
		Me._Frame2_1.TabIndex = 47
		Me._Frame2_1.TabStop = False
		Me._Frame2_1.Text = "PO Number is:"
		'
		'_optPORefIsWebNO_1
		'
		Me._optPORefIsWebNO_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefIsWebNO_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefIsWebNO_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefIsWebNO_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefIsWebNO.SetIndex(Me._optPORefIsWebNO_1, CType(1, Short))
		Me._optPORefIsWebNO_1.Location = New System.Drawing.Point(8, 16)
		Me._optPORefIsWebNO_1.Name = "_optPORefIsWebNO_1"
		Me._optPORefIsWebNO_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefIsWebNO_1.Size = New System.Drawing.Size(113, 17)
		Me._optPORefIsWebNO_1.TabIndex = 52
		Me._optPORefIsWebNO_1.TabStop = True
		Me._optPORefIsWebNO_1.Tag = "optPORefIsWebNO"
		Me._optPORefIsWebNO_1.Text = "Web Order No."
		Me._optPORefIsWebNO_1.UseVisualStyleBackColor = False
		'
		'_optPORefLeftQBPick_1
		'
		Me._optPORefLeftQBPick_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefLeftQBPick_1.Checked = True
		Me._optPORefLeftQBPick_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefLeftQBPick_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefLeftQBPick_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefLeftQBPick.SetIndex(Me._optPORefLeftQBPick_1, CType(1, Short))
		Me._optPORefLeftQBPick_1.Location = New System.Drawing.Point(8, 48)
		Me._optPORefLeftQBPick_1.Name = "_optPORefLeftQBPick_1"
		Me._optPORefLeftQBPick_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefLeftQBPick_1.Size = New System.Drawing.Size(97, 17)
		Me._optPORefLeftQBPick_1.TabIndex = 51
		Me._optPORefLeftQBPick_1.TabStop = True
		Me._optPORefLeftQBPick_1.Tag = "optPORefLeftQBPick"
		Me._optPORefLeftQBPick_1.Text = "Left QB Pick"
		Me._optPORefLeftQBPick_1.UseVisualStyleBackColor = False
		'
		'_optPORefIsWebPONum_1
		'
		Me._optPORefIsWebPONum_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPORefIsWebPONum_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPORefIsWebPONum_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPORefIsWebPONum_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPORefIsWebPONum.SetIndex(Me._optPORefIsWebPONum_1, CType(1, Short))
		Me._optPORefIsWebPONum_1.Location = New System.Drawing.Point(8, 32)
		Me._optPORefIsWebPONum_1.Name = "_optPORefIsWebPONum_1"
		Me._optPORefIsWebPONum_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPORefIsWebPONum_1.Size = New System.Drawing.Size(129, 17)
		Me._optPORefIsWebPONum_1.TabIndex = 50
		Me._optPORefIsWebPONum_1.TabStop = True
		Me._optPORefIsWebPONum_1.Tag = "optPORefIsWebPONum"
		Me._optPORefIsWebPONum_1.Text = "Web Order PO Num"
		Me._optPORefIsWebPONum_1.UseVisualStyleBackColor = False
		'
		'_chkPORefAddnn_1
		'
		Me._chkPORefAddnn_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkPORefAddnn_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPORefAddnn_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPORefAddnn_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPORefAddnn.SetIndex(Me._chkPORefAddnn_1, CType(1, Short))
		Me._chkPORefAddnn_1.Location = New System.Drawing.Point(176, 48)
		Me._chkPORefAddnn_1.Name = "_chkPORefAddnn_1"
		Me._chkPORefAddnn_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPORefAddnn_1.Size = New System.Drawing.Size(105, 13)
		Me._chkPORefAddnn_1.TabIndex = 49
		Me._chkPORefAddnn_1.Tag = "chkPORefAddnn"
		Me._chkPORefAddnn_1.Text = "Add nnn at end"
		Me.ToolTip1.SetToolTip(Me._chkPORefAddnn_1, "Add this after if suffix if any (above)")
		Me._chkPORefAddnn_1.UseVisualStyleBackColor = False
		'
		'_txtPORefSuffix_1
		'
		Me._txtPORefSuffix_1.AcceptsReturn = True
		Me._txtPORefSuffix_1.BackColor = System.Drawing.SystemColors.Window
		Me._txtPORefSuffix_1.Cursor = System.Windows.Forms.Cursors.IBeam
		Me._txtPORefSuffix_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._txtPORefSuffix_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.txtPORefSuffix.SetIndex(Me._txtPORefSuffix_1, CType(1, Short))
		Me._txtPORefSuffix_1.Location = New System.Drawing.Point(176, 24)
		Me._txtPORefSuffix_1.MaxLength = 0
		Me._txtPORefSuffix_1.Name = "_txtPORefSuffix_1"
		Me._txtPORefSuffix_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._txtPORefSuffix_1.Size = New System.Drawing.Size(49, 20)
		Me._txtPORefSuffix_1.TabIndex = 48
		Me._txtPORefSuffix_1.Tag = "txtPORefSuffix"
		Me.ToolTip1.SetToolTip(Me._txtPORefSuffix_1, "Add this after the Web Info")
		'
		'_lbl_2
		'
		Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
		Me._lbl_2.Location = New System.Drawing.Point(168, 8)
		Me._lbl_2.Name = "_lbl_2"
		Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_2.Size = New System.Drawing.Size(113, 17)
		Me._lbl_2.TabIndex = 53
		Me._lbl_2.Text = "Add suffix to Web Info"
		'
		'_chkPOToBePrinted_1
		'
		Me._chkPOToBePrinted_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOToBePrinted_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOToBePrinted_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOToBePrinted_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOToBePrinted.SetIndex(Me._chkPOToBePrinted_1, CType(1, Short))
		Me._chkPOToBePrinted_1.Location = New System.Drawing.Point(8, 80)
		Me._chkPOToBePrinted_1.Name = "_chkPOToBePrinted_1"
		Me._chkPOToBePrinted_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOToBePrinted_1.Size = New System.Drawing.Size(121, 17)
		Me._chkPOToBePrinted_1.TabIndex = 46
		Me._chkPOToBePrinted_1.Tag = "chkPOToBePrinted"
		Me._chkPOToBePrinted_1.Text = "To Be Printed"
		Me._chkPOToBePrinted_1.UseVisualStyleBackColor = False
		'
		'_chkPOToBeEmailed_1
		'
		Me._chkPOToBeEmailed_1.BackColor = System.Drawing.SystemColors.Control
		Me._chkPOToBeEmailed_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._chkPOToBeEmailed_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._chkPOToBeEmailed_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.chkPOToBeEmailed.SetIndex(Me._chkPOToBeEmailed_1, CType(1, Short))
		Me._chkPOToBeEmailed_1.Location = New System.Drawing.Point(8, 96)
		Me._chkPOToBeEmailed_1.Name = "_chkPOToBeEmailed_1"
		Me._chkPOToBeEmailed_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._chkPOToBeEmailed_1.Size = New System.Drawing.Size(121, 17)
		Me._chkPOToBeEmailed_1.TabIndex = 45
		Me._chkPOToBeEmailed_1.Tag = "chkPOToBeEmailed"
		Me._chkPOToBeEmailed_1.Text = "To Be Emailed"
		Me.ToolTip1.SetToolTip(Me._chkPOToBeEmailed_1, "QB 2007 or later")
		Me._chkPOToBeEmailed_1.UseVisualStyleBackColor = False
		'
		'_cboVendor_1
		'
		Me._cboVendor_1.BackColor = System.Drawing.SystemColors.Window
		Me._cboVendor_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cboVendor_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cboVendor_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cboVendor.SetIndex(Me._cboVendor_1, CType(1, Short))
		Me._cboVendor_1.Location = New System.Drawing.Point(8, 40)
		Me._cboVendor_1.Name = "_cboVendor_1"
		Me._cboVendor_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cboVendor_1.Size = New System.Drawing.Size(257, 22)
		Me._cboVendor_1.TabIndex = 44
		Me._cboVendor_1.Tag = "cboVendor"
		'
		'_Frame3_1
		'
		Me._Frame3_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame3_1.Controls.Add(Me._optPOWhenSalesTrnCreated_1)
		Me._Frame3_1.Controls.Add(Me._optPOWhenEndOfCycle_1)
		Me._Frame3_1.Controls.Add(Me._optPOWhenOnDemand_1)
		Me._Frame3_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame3_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame3.SetIndex(Me._Frame3_1, CType(1, Short))
		Me._Frame3_1.Location = New System.Drawing.Point(264, 152)
		Me._Frame3_1.Name = "_Frame3_1"
		Me._Frame3_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame3_1.Size = New System.Drawing.Size(217, 153)
		Me._Frame3_1.TabIndex = 40
		Me._Frame3_1.TabStop = False
		Me._Frame3_1.Text = "When To Create"
		'
		'_optPOWhenSalesTrnCreated_1
		'
		Me._optPOWhenSalesTrnCreated_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenSalesTrnCreated_1.Checked = True
		Me._optPOWhenSalesTrnCreated_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenSalesTrnCreated_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenSalesTrnCreated_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenSalesTrnCreated.SetIndex(Me._optPOWhenSalesTrnCreated_1, CType(1, Short))
		Me._optPOWhenSalesTrnCreated_1.Location = New System.Drawing.Point(8, 24)
		Me._optPOWhenSalesTrnCreated_1.Name = "_optPOWhenSalesTrnCreated_1"
		Me._optPOWhenSalesTrnCreated_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenSalesTrnCreated_1.Size = New System.Drawing.Size(193, 17)
		Me._optPOWhenSalesTrnCreated_1.TabIndex = 43
		Me._optPOWhenSalesTrnCreated_1.TabStop = True
		Me._optPOWhenSalesTrnCreated_1.Tag = "optPOWhenSalesTrnCreated"
		Me._optPOWhenSalesTrnCreated_1.Text = "After Sales Transaction Is Created"
		Me._optPOWhenSalesTrnCreated_1.UseVisualStyleBackColor = False
		'
		'_optPOWhenEndOfCycle_1
		'
		Me._optPOWhenEndOfCycle_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenEndOfCycle_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenEndOfCycle_1.Enabled = False
		Me._optPOWhenEndOfCycle_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenEndOfCycle_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenEndOfCycle.SetIndex(Me._optPOWhenEndOfCycle_1, CType(1, Short))
		Me._optPOWhenEndOfCycle_1.Location = New System.Drawing.Point(8, 40)
		Me._optPOWhenEndOfCycle_1.Name = "_optPOWhenEndOfCycle_1"
		Me._optPOWhenEndOfCycle_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenEndOfCycle_1.Size = New System.Drawing.Size(161, 17)
		Me._optPOWhenEndOfCycle_1.TabIndex = 42
		Me._optPOWhenEndOfCycle_1.TabStop = True
		Me._optPOWhenEndOfCycle_1.Tag = "optPOWhenEndOfCycle"
		Me._optPOWhenEndOfCycle_1.Text = "End of downlaod/import cycle"
		Me._optPOWhenEndOfCycle_1.UseVisualStyleBackColor = False
		'
		'_optPOWhenOnDemand_1
		'
		Me._optPOWhenOnDemand_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOWhenOnDemand_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOWhenOnDemand_1.Enabled = False
		Me._optPOWhenOnDemand_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOWhenOnDemand_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOWhenOnDemand.SetIndex(Me._optPOWhenOnDemand_1, CType(1, Short))
		Me._optPOWhenOnDemand_1.Location = New System.Drawing.Point(8, 56)
		Me._optPOWhenOnDemand_1.Name = "_optPOWhenOnDemand_1"
		Me._optPOWhenOnDemand_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOWhenOnDemand_1.Size = New System.Drawing.Size(105, 17)
		Me._optPOWhenOnDemand_1.TabIndex = 41
		Me._optPOWhenOnDemand_1.TabStop = True
		Me._optPOWhenOnDemand_1.Tag = "optPOWhenOnDemand"
		Me._optPOWhenOnDemand_1.Text = "On demand"
		Me._optPOWhenOnDemand_1.UseVisualStyleBackColor = False
		'
		'_Frame4_1
		'
		Me._Frame4_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame4_1.Controls.Add(Me._optPOCostIsPrice_1)
		Me._Frame4_1.Controls.Add(Me._Option1_1)
		Me._Frame4_1.Controls.Add(Me._optPOCostUseQBIfZero_1)
		Me._Frame4_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame4_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame4.SetIndex(Me._Frame4_1, CType(1, Short))
		Me._Frame4_1.Location = New System.Drawing.Point(480, 232)
		Me._Frame4_1.Name = "_Frame4_1"
		Me._Frame4_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame4_1.Size = New System.Drawing.Size(289, 73)
		Me._Frame4_1.TabIndex = 36
		Me._Frame4_1.TabStop = False
		Me._Frame4_1.Text = "Cost is"
		'
		'_optPOCostIsPrice_1
		'
		Me._optPOCostIsPrice_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCostIsPrice_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCostIsPrice_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCostIsPrice_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCostIsPrice.SetIndex(Me._optPOCostIsPrice_1, CType(1, Short))
		Me._optPOCostIsPrice_1.Location = New System.Drawing.Point(8, 16)
		Me._optPOCostIsPrice_1.Name = "_optPOCostIsPrice_1"
		Me._optPOCostIsPrice_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCostIsPrice_1.Size = New System.Drawing.Size(161, 13)
		Me._optPOCostIsPrice_1.TabIndex = 39
		Me._optPOCostIsPrice_1.TabStop = True
		Me._optPOCostIsPrice_1.Tag = "optPOCostIsPrice"
		Me._optPOCostIsPrice_1.Text = "Cost is Price if no cost field"
		Me._optPOCostIsPrice_1.UseVisualStyleBackColor = False
		'
		'_Option1_1
		'
		Me._Option1_1.BackColor = System.Drawing.SystemColors.Control
		Me._Option1_1.Checked = True
		Me._Option1_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._Option1_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Option1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Option1.SetIndex(Me._Option1_1, CType(1, Short))
		Me._Option1_1.Location = New System.Drawing.Point(8, 32)
		Me._Option1_1.Name = "_Option1_1"
		Me._Option1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Option1_1.Size = New System.Drawing.Size(81, 13)
		Me._Option1_1.TabIndex = 38
		Me._Option1_1.TabStop = True
		Me._Option1_1.Tag = "optPOCostINQB"
		Me._Option1_1.Text = "In QB"
		Me._Option1_1.UseVisualStyleBackColor = False
		'
		'_optPOCostUseQBIfZero_1
		'
		Me._optPOCostUseQBIfZero_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPOCostUseQBIfZero_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPOCostUseQBIfZero_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPOCostUseQBIfZero_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPOCostUseQBIfZero.SetIndex(Me._optPOCostUseQBIfZero_1, CType(1, Short))
		Me._optPOCostUseQBIfZero_1.Location = New System.Drawing.Point(8, 48)
		Me._optPOCostUseQBIfZero_1.Name = "_optPOCostUseQBIfZero_1"
		Me._optPOCostUseQBIfZero_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPOCostUseQBIfZero_1.Size = New System.Drawing.Size(169, 13)
		Me._optPOCostUseQBIfZero_1.TabIndex = 37
		Me._optPOCostUseQBIfZero_1.TabStop = True
		Me._optPOCostUseQBIfZero_1.Tag = "optPOCostUseQBIfZero"
		Me._optPOCostUseQBIfZero_1.Text = "Use QB if cost is blank or zero"
		Me._optPOCostUseQBIfZero_1.UseVisualStyleBackColor = False
		'
		'_Frame5_1
		'
		Me._Frame5_1.BackColor = System.Drawing.SystemColors.Control
		Me._Frame5_1.Controls.Add(Me._dtpPO_1)
		Me._Frame5_1.Controls.Add(Me._optPODateWebOrder_1)
		Me._Frame5_1.Controls.Add(Me._aa_1)
		Me._Frame5_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._Frame5_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.Frame5.SetIndex(Me._Frame5_1, CType(1, Short))
		Me._Frame5_1.Location = New System.Drawing.Point(272, 24)
		Me._Frame5_1.Name = "_Frame5_1"
		Me._Frame5_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._Frame5_1.Size = New System.Drawing.Size(209, 113)
		Me._Frame5_1.TabIndex = 32
		Me._Frame5_1.TabStop = False
		Me._Frame5_1.Text = "PO Date"
		'
		'_optPODateWebOrder_1
		'
		Me._optPODateWebOrder_1.BackColor = System.Drawing.SystemColors.Control
		Me._optPODateWebOrder_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._optPODateWebOrder_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._optPODateWebOrder_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.optPODateWebOrder.SetIndex(Me._optPODateWebOrder_1, CType(1, Short))
		Me._optPODateWebOrder_1.Location = New System.Drawing.Point(8, 24)
		Me._optPODateWebOrder_1.Name = "_optPODateWebOrder_1"
		Me._optPODateWebOrder_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._optPODateWebOrder_1.Size = New System.Drawing.Size(129, 17)
		Me._optPODateWebOrder_1.TabIndex = 34
		Me._optPODateWebOrder_1.TabStop = True
		Me._optPODateWebOrder_1.Tag = "optPODateWebOrder"
		Me._optPODateWebOrder_1.Text = "Web Order Trns Date"
		Me._optPODateWebOrder_1.UseVisualStyleBackColor = False
		'
		'_aa_1
		'
		Me._aa_1.BackColor = System.Drawing.SystemColors.Control
		Me._aa_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._aa_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._aa_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.aa.SetIndex(Me._aa_1, CType(1, Short))
		Me._aa_1.Location = New System.Drawing.Point(8, 40)
		Me._aa_1.Name = "_aa_1"
		Me._aa_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._aa_1.Size = New System.Drawing.Size(81, 17)
		Me._aa_1.TabIndex = 33
		Me._aa_1.TabStop = True
		Me._aa_1.Tag = "optPODateBelow"
		Me._aa_1.Text = "Date Below"
		Me._aa_1.UseVisualStyleBackColor = False
		'
		'_lbl_5
		'
		Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
		Me._lbl_5.Location = New System.Drawing.Point(504, 16)
		Me._lbl_5.Name = "_lbl_5"
		Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_5.Size = New System.Drawing.Size(185, 17)
		Me._lbl_5.TabIndex = 64
		Me._lbl_5.Text = "Template"
		'
		'_lbl_4
		'
		Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
		Me._lbl_4.Location = New System.Drawing.Point(504, 64)
		Me._lbl_4.Name = "_lbl_4"
		Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_4.Size = New System.Drawing.Size(185, 17)
		Me._lbl_4.TabIndex = 63
		Me._lbl_4.Text = "Class"
		'
		'_lbl_3
		'
		Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
		Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lbl_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
		Me._lbl_3.Location = New System.Drawing.Point(8, 24)
		Me._lbl_3.Name = "_lbl_3"
		Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lbl_3.Size = New System.Drawing.Size(177, 17)
		Me._lbl_3.TabIndex = 62
		Me._lbl_3.Text = "Use Vendor"
		'
		'_SSTab1_TabPage2
		'
		Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
		Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
		Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
		Me._SSTab1_TabPage2.Size = New System.Drawing.Size(825, 479)
		Me._SSTab1_TabPage2.TabIndex = 2
		Me._SSTab1_TabPage2.Text = "Tab 2"
		'
		'_fraBase_2
		'
		Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraBase.SetIndex(Me._fraBase_2, CType(2, Short))
		Me._fraBase_2.Location = New System.Drawing.Point(8, 32)
		Me._fraBase_2.Name = "_fraBase_2"
		Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraBase_2.Size = New System.Drawing.Size(809, 337)
		Me._fraBase_2.TabIndex = 67
		Me._fraBase_2.TabStop = False
		'
		'cmdSaveSettings
		'
		Me.cmdSaveSettings.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSaveSettings.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSaveSettings.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSaveSettings.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSaveSettings.Location = New System.Drawing.Point(848, 192)
		Me.cmdSaveSettings.Name = "cmdSaveSettings"
		Me.cmdSaveSettings.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveSettings.Size = New System.Drawing.Size(81, 49)
		Me.cmdSaveSettings.TabIndex = 22
		Me.cmdSaveSettings.Text = "Save Settings"
		Me.cmdSaveSettings.UseVisualStyleBackColor = False
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(848, 32)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(81, 49)
		Me.cmdClose.TabIndex = 5
		Me.cmdClose.Text = "Close and Save Settings"
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'cmdReturn
		'
		Me.cmdReturn.BackColor = System.Drawing.SystemColors.Control
		Me.cmdReturn.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdReturn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdReturn.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdReturn.Location = New System.Drawing.Point(848, 112)
		Me.cmdReturn.Name = "cmdReturn"
		Me.cmdReturn.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdReturn.Size = New System.Drawing.Size(81, 49)
		Me.cmdReturn.TabIndex = 4
		Me.cmdReturn.Text = "Return (no Save)"
		Me.cmdReturn.UseVisualStyleBackColor = False
		'
		'lblCopyRight
		'
		Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
		Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCopyRight.Location = New System.Drawing.Point(16, 568)
		Me.lblCopyRight.Name = "lblCopyRight"
		Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblCopyRight.Size = New System.Drawing.Size(761, 17)
		Me.lblCopyRight.TabIndex = 2
		Me.lblCopyRight.Text = "Label1"
		'
		'lblMsg
		'
		Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
		Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMsg.ForeColor = System.Drawing.Color.Red
		Me.lblMsg.Location = New System.Drawing.Point(8, 528)
		Me.lblMsg.Name = "lblMsg"
		Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMsg.Size = New System.Drawing.Size(937, 25)
		Me.lblMsg.TabIndex = 1
		'
		'_dtpPO_0
		'
		Me._dtpPO_0.Format = DateTimePickerFormat.[Short]
		Me._dtpPO_0.Location = New System.Drawing.Point(6, 64)
		Me._dtpPO_0.Name = "_dtpPO_0"
		Me._dtpPO_0.Size = New System.Drawing.Size(123, 20)
		Me._dtpPO_0.TabIndex = 28
		'
		'_dtpPO_2
		'
		Me._dtpPO_2.Format = DateTimePickerFormat.Time
		Me._dtpPO_2.Location = New System.Drawing.Point(10, 87)
		Me._dtpPO_2.Name = "_dtpPO_2"
		Me._dtpPO_2.Size = New System.Drawing.Size(123, 20)
		Me._dtpPO_2.TabIndex = 66
		Me._dtpPO_2.Value = New Date(2000, 1, 1, 0, 0, 0, 0)
		'
		'_dtpPO_1
		'
		Me._dtpPO_1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
		Me._dtpPO_1.Location = New System.Drawing.Point(8, 72)
		Me._dtpPO_1.Name = "_dtpPO_1"
		Me._dtpPO_1.Size = New System.Drawing.Size(123, 20)
		Me._dtpPO_1.TabIndex = 35
		'
		'frmPurchases
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoScroll = True
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(936, 599)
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
		Me.Name = "frmPurchases"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Text = "Purchase Orders"
		Me.SSTab1.ResumeLayout(False)
		Me._SSTab1_TabPage0.ResumeLayout(False)
		Me._fraBase_0.ResumeLayout(False)
		Me.grpPOCreateOnQty.ResumeLayout(False)
		Me.grpPOCreateOnQty.PerformLayout
		Me.Frame7.ResumeLayout(False)
		Me.Frame6.ResumeLayout(False)
		Me._Frame5_0.ResumeLayout(False)
		Me._Frame4_0.ResumeLayout(False)
		Me._Frame4_0.PerformLayout
		Me._Frame3_0.ResumeLayout(False)
		Me._Frame2_0.ResumeLayout(False)
		Me._Frame2_0.PerformLayout
		Me._Frame1_0.ResumeLayout(False)
		Me._Frame1_0.PerformLayout
		Me._fraPOIf_0.ResumeLayout(False)
		Me._fraPOIf_0.PerformLayout
		Me._SSTab1_TabPage1.ResumeLayout(False)
		Me._fraBase_1.ResumeLayout(False)
		Me._Frame1_1.ResumeLayout(False)
		Me._Frame2_1.ResumeLayout(False)
		Me._Frame2_1.PerformLayout
		Me._Frame3_1.ResumeLayout(False)
		Me._Frame4_1.ResumeLayout(False)
		Me._Frame5_1.ResumeLayout(False)
		Me._SSTab1_TabPage2.ResumeLayout(False)
		CType(Me.Frame1, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Frame3, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Frame4, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Frame5, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.Option1, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.aa, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cboCFItemPOCreate, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cboClassPurchases, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cboTemplatePurchases, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cboVendor, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPOCFItemExclude, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPODontIfNoVendor, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPORefAddnn, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPORefPrefix, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPOShipToCustomer, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPOToBeEmailed, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPOToBePrinted, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.chkPOuseVendorIfBlank, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.fraPOIf, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPO1PerVendPerRun, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOAs1PerLineItem, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOAs1PerOrder, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOAs1PerVendPerOrd, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOAs1PerVendorPerDownload, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOCostIsPrice, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOCostUseQBIfZero, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOCreateIfCF, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOCreateIfCFNe, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOCreateIfCFNone, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPODateBelow, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPODateWebOrder, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPONone, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPORefIsWebNO, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPORefIsWebPONum, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPORefLeftQBPick, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOWhenEndOfCycle, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOWhenEndOfDay, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOWhenOnDemand, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.optPOWhenSalesTrnCreated, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPOCreate, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPORefSuffix, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPORefnnNo, System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
