<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNotFoundDialog
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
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
    Public WithEvents cmdStop As System.Windows.Forms.Button
    Public WithEvents txtItemsShowMajorDepth As System.Windows.Forms.TextBox
	Public WithEvents chkItemsShowMajor As System.Windows.Forms.CheckBox
	Public WithEvents cboAccntExpenseThis As System.Windows.Forms.ComboBox
	Public WithEvents chkItemIsNotTaxableThis As System.Windows.Forms.CheckBox
	Public WithEvents optItemAddAssembly As System.Windows.Forms.RadioButton
	Public WithEvents optItemAddInventory As System.Windows.Forms.RadioButton
	Public WithEvents optItemAddNonInventory As System.Windows.Forms.RadioButton
	Public WithEvents optItemAddService As System.Windows.Forms.RadioButton
	Public WithEvents fraItemType As System.Windows.Forms.GroupBox
	Public WithEvents chkItemSale4CustThis As System.Windows.Forms.CheckBox
	Public WithEvents cboAccntAssetThis As System.Windows.Forms.ComboBox
	Public WithEvents cboAccntCOGSThis As System.Windows.Forms.ComboBox
	Public WithEvents cboAccntIncomeThis As System.Windows.Forms.ComboBox
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_49 As System.Windows.Forms.Label
	Public WithEvents _lbl_48 As System.Windows.Forms.Label
	Public WithEvents Label5 As System.Windows.Forms.Label
	Public WithEvents _lbl_47 As System.Windows.Forms.Label
	Public WithEvents fraItems As System.Windows.Forms.GroupBox
    Public WithEvents cmdAddItAsSub As System.Windows.Forms.Button
    Public WithEvents cmdAddAll As System.Windows.Forms.Button
    Public WithEvents txtItemNotFound As System.Windows.Forms.TextBox
    Public WithEvents cboItem As System.Windows.Forms.ComboBox
    Public WithEvents cmdAddIt As System.Windows.Forms.Button
    Public WithEvents cmdMapItPerm As System.Windows.Forms.Button
    Public WithEvents cmdMapItTemp As System.Windows.Forms.Button
	Public WithEvents Line1 As System.Windows.Forms.Label
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _lbl_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_3 As System.Windows.Forms.Label
	Public WithEvents lblItemDescInQB As System.Windows.Forms.Label
	Public WithEvents lblItemDesc As System.Windows.Forms.Label
	Public WithEvents _fraBase_0 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage0 As System.Windows.Forms.TabPage
	Public WithEvents _fraBase_1 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage1 As System.Windows.Forms.TabPage
	Public WithEvents _fraBase_2 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents fraBase As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotFoundDialog))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.fraItems = New System.Windows.Forms.GroupBox()
        Me.cboAccntExpenseThis = New System.Windows.Forms.ComboBox()
        Me.chkItemIsNotTaxableThis = New System.Windows.Forms.CheckBox()
        Me.fraItemType = New System.Windows.Forms.GroupBox()
        Me.optItemAddAssembly = New System.Windows.Forms.RadioButton()
        Me.optItemAddInventory = New System.Windows.Forms.RadioButton()
        Me.optItemAddNonInventory = New System.Windows.Forms.RadioButton()
        Me.optItemAddService = New System.Windows.Forms.RadioButton()
        Me.chkItemSale4CustThis = New System.Windows.Forms.CheckBox()
        Me.cboAccntAssetThis = New System.Windows.Forms.ComboBox()
        Me.cboAccntCOGSThis = New System.Windows.Forms.ComboBox()
        Me.cboAccntIncomeThis = New System.Windows.Forms.ComboBox()
        Me._lbl_4 = New System.Windows.Forms.Label()
        Me._lbl_49 = New System.Windows.Forms.Label()
        Me._lbl_48 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._lbl_47 = New System.Windows.Forms.Label()
        Me.cmdMapItPerm = New System.Windows.Forms.Button()
        Me.cmdMapItTemp = New System.Windows.Forms.Button()
        Me.cmdStop = New System.Windows.Forms.Button()
        Me.SSTab1 = New System.Windows.Forms.TabControl()
        Me._SSTab1_TabPage0 = New System.Windows.Forms.TabPage()
        Me._fraBase_0 = New System.Windows.Forms.GroupBox()
        Me.txtItemsShowMajorDepth = New System.Windows.Forms.TextBox()
        Me.chkItemsShowMajor = New System.Windows.Forms.CheckBox()
        Me.cmdAddItAsSub = New System.Windows.Forms.Button()
        Me.cmdAddAll = New System.Windows.Forms.Button()
        Me.txtItemNotFound = New System.Windows.Forms.TextBox()
        Me.cboItem = New System.Windows.Forms.ComboBox()
        Me.cmdAddIt = New System.Windows.Forms.Button()
        Me.Line1 = New System.Windows.Forms.Label()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me._lbl_3 = New System.Windows.Forms.Label()
        Me.lblItemDescInQB = New System.Windows.Forms.Label()
        Me.lblItemDesc = New System.Windows.Forms.Label()
        Me._SSTab1_TabPage1 = New System.Windows.Forms.TabPage()
        Me._fraBase_1 = New System.Windows.Forms.GroupBox()
        Me._SSTab1_TabPage2 = New System.Windows.Forms.TabPage()
        Me._fraBase_2 = New System.Windows.Forms.GroupBox()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.fraBase = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.fraItems.SuspendLayout()
        Me.fraItemType.SuspendLayout()
        Me.SSTab1.SuspendLayout()
        Me._SSTab1_TabPage0.SuspendLayout()
        Me._fraBase_0.SuspendLayout()
        Me._SSTab1_TabPage1.SuspendLayout()
        Me._SSTab1_TabPage2.SuspendLayout()
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'fraItems
        '
        Me.fraItems.BackColor = System.Drawing.SystemColors.Control
        Me.fraItems.Controls.Add(Me.cboAccntExpenseThis)
        Me.fraItems.Controls.Add(Me.chkItemIsNotTaxableThis)
        Me.fraItems.Controls.Add(Me.fraItemType)
        Me.fraItems.Controls.Add(Me.chkItemSale4CustThis)
        Me.fraItems.Controls.Add(Me.cboAccntAssetThis)
        Me.fraItems.Controls.Add(Me.cboAccntCOGSThis)
        Me.fraItems.Controls.Add(Me.cboAccntIncomeThis)
        Me.fraItems.Controls.Add(Me._lbl_4)
        Me.fraItems.Controls.Add(Me._lbl_49)
        Me.fraItems.Controls.Add(Me._lbl_48)
        Me.fraItems.Controls.Add(Me.Label5)
        Me.fraItems.Controls.Add(Me._lbl_47)
        Me.fraItems.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraItems.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraItems.Location = New System.Drawing.Point(376, 24)
        Me.fraItems.Name = "fraItems"
        Me.fraItems.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraItems.Size = New System.Drawing.Size(345, 297)
        Me.fraItems.TabIndex = 21
        Me.fraItems.TabStop = False
        Me.fraItems.Text = "New Items Settings"
        Me.ToolTip1.SetToolTip(Me.fraItems, "If items are to be created dynamically the type and accounts must be set.")
        '
        'cboAccntExpenseThis
        '
        Me.cboAccntExpenseThis.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntExpenseThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntExpenseThis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntExpenseThis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntExpenseThis.Location = New System.Drawing.Point(8, 200)
        Me.cboAccntExpenseThis.Name = "cboAccntExpenseThis"
        Me.cboAccntExpenseThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntExpenseThis.Size = New System.Drawing.Size(321, 22)
        Me.cboAccntExpenseThis.TabIndex = 38
        '
        'chkItemIsNotTaxableThis
        '
        Me.chkItemIsNotTaxableThis.BackColor = System.Drawing.SystemColors.Control
        Me.chkItemIsNotTaxableThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItemIsNotTaxableThis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemIsNotTaxableThis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItemIsNotTaxableThis.Location = New System.Drawing.Point(216, 16)
        Me.chkItemIsNotTaxableThis.Name = "chkItemIsNotTaxableThis"
        Me.chkItemIsNotTaxableThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkItemIsNotTaxableThis.Size = New System.Drawing.Size(81, 13)
        Me.chkItemIsNotTaxableThis.TabIndex = 35
        Me.chkItemIsNotTaxableThis.Text = "Not Taxable"
        Me.chkItemIsNotTaxableThis.UseVisualStyleBackColor = False
        '
        'fraItemType
        '
        Me.fraItemType.BackColor = System.Drawing.SystemColors.Control
        Me.fraItemType.Controls.Add(Me.optItemAddAssembly)
        Me.fraItemType.Controls.Add(Me.optItemAddInventory)
        Me.fraItemType.Controls.Add(Me.optItemAddNonInventory)
        Me.fraItemType.Controls.Add(Me.optItemAddService)
        Me.fraItemType.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraItemType.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraItemType.Location = New System.Drawing.Point(8, 224)
        Me.fraItemType.Name = "fraItemType"
        Me.fraItemType.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraItemType.Size = New System.Drawing.Size(321, 65)
        Me.fraItemType.TabIndex = 30
        Me.fraItemType.TabStop = False
        Me.fraItemType.Text = "Item Type  (Sub-items are added as the same type as the parent)"
        '
        'optItemAddAssembly
        '
        Me.optItemAddAssembly.BackColor = System.Drawing.SystemColors.Control
        Me.optItemAddAssembly.Cursor = System.Windows.Forms.Cursors.Default
        Me.optItemAddAssembly.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optItemAddAssembly.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optItemAddAssembly.Location = New System.Drawing.Point(160, 16)
        Me.optItemAddAssembly.Name = "optItemAddAssembly"
        Me.optItemAddAssembly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optItemAddAssembly.Size = New System.Drawing.Size(113, 21)
        Me.optItemAddAssembly.TabIndex = 34
        Me.optItemAddAssembly.TabStop = True
        Me.optItemAddAssembly.Tag = "optItemAddAssembly"
        Me.optItemAddAssembly.Text = "Assembly"
        Me.ToolTip1.SetToolTip(Me.optItemAddAssembly, "Add As Service Item")
        Me.optItemAddAssembly.UseVisualStyleBackColor = False
        '
        'optItemAddInventory
        '
        Me.optItemAddInventory.BackColor = System.Drawing.SystemColors.Control
        Me.optItemAddInventory.Checked = True
        Me.optItemAddInventory.Cursor = System.Windows.Forms.Cursors.Default
        Me.optItemAddInventory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optItemAddInventory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optItemAddInventory.Location = New System.Drawing.Point(8, 16)
        Me.optItemAddInventory.Name = "optItemAddInventory"
        Me.optItemAddInventory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optItemAddInventory.Size = New System.Drawing.Size(113, 21)
        Me.optItemAddInventory.TabIndex = 33
        Me.optItemAddInventory.TabStop = True
        Me.optItemAddInventory.Tag = "optItemAddInventory"
        Me.optItemAddInventory.Text = "Inventory Item"
        Me.ToolTip1.SetToolTip(Me.optItemAddInventory, "Add As Inventory Item")
        Me.optItemAddInventory.UseVisualStyleBackColor = False
        '
        'optItemAddNonInventory
        '
        Me.optItemAddNonInventory.BackColor = System.Drawing.SystemColors.Control
        Me.optItemAddNonInventory.Cursor = System.Windows.Forms.Cursors.Default
        Me.optItemAddNonInventory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optItemAddNonInventory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optItemAddNonInventory.Location = New System.Drawing.Point(8, 32)
        Me.optItemAddNonInventory.Name = "optItemAddNonInventory"
        Me.optItemAddNonInventory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optItemAddNonInventory.Size = New System.Drawing.Size(113, 21)
        Me.optItemAddNonInventory.TabIndex = 32
        Me.optItemAddNonInventory.TabStop = True
        Me.optItemAddNonInventory.Tag = "optItemAddNonInventory"
        Me.optItemAddNonInventory.Text = "Non-Inventory Item"
        Me.ToolTip1.SetToolTip(Me.optItemAddNonInventory, "Add As Non-Inventory Item")
        Me.optItemAddNonInventory.UseVisualStyleBackColor = False
        '
        'optItemAddService
        '
        Me.optItemAddService.BackColor = System.Drawing.SystemColors.Control
        Me.optItemAddService.Cursor = System.Windows.Forms.Cursors.Default
        Me.optItemAddService.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optItemAddService.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optItemAddService.Location = New System.Drawing.Point(160, 32)
        Me.optItemAddService.Name = "optItemAddService"
        Me.optItemAddService.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optItemAddService.Size = New System.Drawing.Size(113, 21)
        Me.optItemAddService.TabIndex = 31
        Me.optItemAddService.TabStop = True
        Me.optItemAddService.Tag = "optItemAddService"
        Me.optItemAddService.Text = "Service Item"
        Me.ToolTip1.SetToolTip(Me.optItemAddService, "Add As Service Item")
        Me.optItemAddService.UseVisualStyleBackColor = False
        '
        'chkItemSale4CustThis
        '
        Me.chkItemSale4CustThis.BackColor = System.Drawing.SystemColors.Control
        Me.chkItemSale4CustThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItemSale4CustThis.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemSale4CustThis.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItemSale4CustThis.Location = New System.Drawing.Point(8, 16)
        Me.chkItemSale4CustThis.Name = "chkItemSale4CustThis"
        Me.chkItemSale4CustThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkItemSale4CustThis.Size = New System.Drawing.Size(137, 21)
        Me.chkItemSale4CustThis.TabIndex = 25
        Me.chkItemSale4CustThis.Text = "Purchased and Sold "
        Me.chkItemSale4CustThis.UseVisualStyleBackColor = False
        '
        'cboAccntAssetThis
        '
        Me.cboAccntAssetThis.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntAssetThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntAssetThis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntAssetThis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntAssetThis.Location = New System.Drawing.Point(8, 152)
        Me.cboAccntAssetThis.Name = "cboAccntAssetThis"
        Me.cboAccntAssetThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntAssetThis.Size = New System.Drawing.Size(321, 22)
        Me.cboAccntAssetThis.TabIndex = 24
        '
        'cboAccntCOGSThis
        '
        Me.cboAccntCOGSThis.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntCOGSThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntCOGSThis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntCOGSThis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntCOGSThis.Location = New System.Drawing.Point(8, 104)
        Me.cboAccntCOGSThis.Name = "cboAccntCOGSThis"
        Me.cboAccntCOGSThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntCOGSThis.Size = New System.Drawing.Size(321, 22)
        Me.cboAccntCOGSThis.TabIndex = 23
        '
        'cboAccntIncomeThis
        '
        Me.cboAccntIncomeThis.BackColor = System.Drawing.SystemColors.Window
        Me.cboAccntIncomeThis.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboAccntIncomeThis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccntIncomeThis.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboAccntIncomeThis.Location = New System.Drawing.Point(8, 56)
        Me.cboAccntIncomeThis.Name = "cboAccntIncomeThis"
        Me.cboAccntIncomeThis.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAccntIncomeThis.Size = New System.Drawing.Size(321, 22)
        Me.cboAccntIncomeThis.TabIndex = 22
        '
        '_lbl_4
        '
        Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(8, 184)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(321, 17)
        Me._lbl_4.TabIndex = 39
        Me._lbl_4.Text = "Expense Accnt                                                For Non-Inventory"
        '
        '_lbl_49
        '
        Me._lbl_49.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_49.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_49.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_49, CType(49, Short))
        Me._lbl_49.Location = New System.Drawing.Point(8, 136)
        Me._lbl_49.Name = "_lbl_49"
        Me._lbl_49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_49.Size = New System.Drawing.Size(297, 17)
        Me._lbl_49.TabIndex = 29
        Me._lbl_49.Text = "Asset Accnt                                                     For Inventory"
        '
        '_lbl_48
        '
        Me._lbl_48.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_48.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_48.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_48, CType(48, Short))
        Me._lbl_48.Location = New System.Drawing.Point(8, 88)
        Me._lbl_48.Name = "_lbl_48"
        Me._lbl_48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_48.Size = New System.Drawing.Size(297, 17)
        Me._lbl_48.TabIndex = 28
        Me._lbl_48.Text = "COGS / Expense Accnt                                  For Inventory"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(16, 152)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(9, 1)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Label5"
        '
        '_lbl_47
        '
        Me._lbl_47.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_47.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_47.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_47.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_47, CType(47, Short))
        Me._lbl_47.Location = New System.Drawing.Point(8, 40)
        Me._lbl_47.Name = "_lbl_47"
        Me._lbl_47.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_47.Size = New System.Drawing.Size(297, 17)
        Me._lbl_47.TabIndex = 26
        Me._lbl_47.Text = "Income Accnt                                                 For ALL"
        '
        'cmdMapItPerm
        '
        Me.cmdMapItPerm.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMapItPerm.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMapItPerm.Enabled = False
        Me.cmdMapItPerm.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMapItPerm.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMapItPerm.Location = New System.Drawing.Point(216, 192)
        Me.cmdMapItPerm.Name = "cmdMapItPerm"
        Me.cmdMapItPerm.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMapItPerm.Size = New System.Drawing.Size(73, 57)
        Me.cmdMapItPerm.TabIndex = 6
        Me.cmdMapItPerm.Text = "Permanetly Map to Item in QB"
        Me.ToolTip1.SetToolTip(Me.cmdMapItPerm, "This will permanently add an entry in the item.map table")
        Me.cmdMapItPerm.UseVisualStyleBackColor = False
        '
        'cmdMapItTemp
        '
        Me.cmdMapItTemp.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMapItTemp.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMapItTemp.Enabled = False
        Me.cmdMapItTemp.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMapItTemp.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMapItTemp.Location = New System.Drawing.Point(296, 192)
        Me.cmdMapItTemp.Name = "cmdMapItTemp"
        Me.cmdMapItTemp.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMapItTemp.Size = New System.Drawing.Size(73, 57)
        Me.cmdMapItTemp.TabIndex = 5
        Me.cmdMapItTemp.Text = "Termporatry Map to Item in QB"
        Me.ToolTip1.SetToolTip(Me.cmdMapItTemp, "This will NOT add an entry in the item.map table but will map this item for this " &
        "run.")
        Me.cmdMapItTemp.UseVisualStyleBackColor = False
        '
        'cmdStop
        '
        Me.cmdStop.BackColor = System.Drawing.SystemColors.Control
        Me.cmdStop.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdStop.Location = New System.Drawing.Point(768, 160)
        Me.cmdStop.Name = "cmdStop"
        Me.cmdStop.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdStop.Size = New System.Drawing.Size(65, 41)
        Me.cmdStop.TabIndex = 18
        Me.cmdStop.Text = "Stop Import"
        Me.cmdStop.UseVisualStyleBackColor = False
        '
        'SSTab1
        '
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage0)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage1)
        Me.SSTab1.Controls.Add(Me._SSTab1_TabPage2)
        Me.SSTab1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SSTab1.ItemSize = New System.Drawing.Size(42, 18)
        Me.SSTab1.Location = New System.Drawing.Point(8, 16)
        Me.SSTab1.Name = "SSTab1"
        Me.SSTab1.SelectedIndex = 0
        Me.SSTab1.Size = New System.Drawing.Size(753, 497)
        Me.SSTab1.TabIndex = 3
        '
        '_SSTab1_TabPage0
        '
        Me._SSTab1_TabPage0.Controls.Add(Me._fraBase_0)
        Me._SSTab1_TabPage0.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage0.Name = "_SSTab1_TabPage0"
        Me._SSTab1_TabPage0.Size = New System.Drawing.Size(745, 471)
        Me._SSTab1_TabPage0.TabIndex = 0
        Me._SSTab1_TabPage0.Text = "ITEMS"
        '
        '_fraBase_0
        '
        Me._fraBase_0.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_0.Controls.Add(Me.txtItemsShowMajorDepth)
        Me._fraBase_0.Controls.Add(Me.chkItemsShowMajor)
        Me._fraBase_0.Controls.Add(Me.fraItems)
        Me._fraBase_0.Controls.Add(Me.cmdAddItAsSub)
        Me._fraBase_0.Controls.Add(Me.cmdAddAll)
        Me._fraBase_0.Controls.Add(Me.txtItemNotFound)
        Me._fraBase_0.Controls.Add(Me.cboItem)
        Me._fraBase_0.Controls.Add(Me.cmdAddIt)
        Me._fraBase_0.Controls.Add(Me.cmdMapItPerm)
        Me._fraBase_0.Controls.Add(Me.cmdMapItTemp)
        Me._fraBase_0.Controls.Add(Me.Line1)
        Me._fraBase_0.Controls.Add(Me._lbl_0)
        Me._fraBase_0.Controls.Add(Me._lbl_1)
        Me._fraBase_0.Controls.Add(Me._lbl_2)
        Me._fraBase_0.Controls.Add(Me._lbl_3)
        Me._fraBase_0.Controls.Add(Me.lblItemDescInQB)
        Me._fraBase_0.Controls.Add(Me.lblItemDesc)
        Me._fraBase_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_0, CType(0, Short))
        Me._fraBase_0.Location = New System.Drawing.Point(8, 24)
        Me._fraBase_0.Name = "_fraBase_0"
        Me._fraBase_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_0.Size = New System.Drawing.Size(737, 465)
        Me._fraBase_0.TabIndex = 4
        Me._fraBase_0.TabStop = False
        Me._fraBase_0.Text = "The Item was NOT FOUND in QuickBooks and an action is required."
        '
        'txtItemsShowMajorDepth
        '
        Me.txtItemsShowMajorDepth.AcceptsReturn = True
        Me.txtItemsShowMajorDepth.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemsShowMajorDepth.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemsShowMajorDepth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemsShowMajorDepth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemsShowMajorDepth.Location = New System.Drawing.Point(552, 328)
        Me.txtItemsShowMajorDepth.MaxLength = 0
        Me.txtItemsShowMajorDepth.Name = "txtItemsShowMajorDepth"
        Me.txtItemsShowMajorDepth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemsShowMajorDepth.Size = New System.Drawing.Size(33, 19)
        Me.txtItemsShowMajorDepth.TabIndex = 37
        Me.txtItemsShowMajorDepth.Tag = "txtItemsShowMajorDepth"
        Me.txtItemsShowMajorDepth.Text = "1"
        '
        'chkItemsShowMajor
        '
        Me.chkItemsShowMajor.BackColor = System.Drawing.SystemColors.Control
        Me.chkItemsShowMajor.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkItemsShowMajor.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkItemsShowMajor.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkItemsShowMajor.Location = New System.Drawing.Point(368, 328)
        Me.chkItemsShowMajor.Name = "chkItemsShowMajor"
        Me.chkItemsShowMajor.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkItemsShowMajor.Size = New System.Drawing.Size(177, 17)
        Me.chkItemsShowMajor.TabIndex = 36
        Me.chkItemsShowMajor.Tag = "chkItemsShowMajor"
        Me.chkItemsShowMajor.Text = "Only Show Major Items   Depth="
        Me.chkItemsShowMajor.UseVisualStyleBackColor = False
        '
        'cmdAddItAsSub
        '
        Me.cmdAddItAsSub.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddItAsSub.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddItAsSub.Enabled = False
        Me.cmdAddItAsSub.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddItAsSub.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddItAsSub.Location = New System.Drawing.Point(216, 264)
        Me.cmdAddItAsSub.Name = "cmdAddItAsSub"
        Me.cmdAddItAsSub.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddItAsSub.Size = New System.Drawing.Size(73, 57)
        Me.cmdAddItAsSub.TabIndex = 20
        Me.cmdAddItAsSub.Text = "Add as SUB Item to the below Item"
        Me.cmdAddItAsSub.UseVisualStyleBackColor = False
        '
        'cmdAddAll
        '
        Me.cmdAddAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddAll.Location = New System.Drawing.Point(296, 264)
        Me.cmdAddAll.Name = "cmdAddAll"
        Me.cmdAddAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddAll.Size = New System.Drawing.Size(73, 57)
        Me.cmdAddAll.TabIndex = 19
        Me.cmdAddAll.Text = "Add All Items into QB"
        Me.cmdAddAll.UseVisualStyleBackColor = False
        '
        'txtItemNotFound
        '
        Me.txtItemNotFound.AcceptsReturn = True
        Me.txtItemNotFound.BackColor = System.Drawing.SystemColors.Window
        Me.txtItemNotFound.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtItemNotFound.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtItemNotFound.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtItemNotFound.Location = New System.Drawing.Point(8, 40)
        Me.txtItemNotFound.MaxLength = 0
        Me.txtItemNotFound.Name = "txtItemNotFound"
        Me.txtItemNotFound.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtItemNotFound.Size = New System.Drawing.Size(353, 21)
        Me.txtItemNotFound.TabIndex = 9
        Me.txtItemNotFound.Tag = "txtItemNotFound"
        Me.txtItemNotFound.Text = "txtItemNotFound"
        '
        'cboItem
        '
        Me.cboItem.BackColor = System.Drawing.SystemColors.Window
        Me.cboItem.Cursor = System.Windows.Forms.Cursors.Default
        Me.cboItem.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboItem.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboItem.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboItem.Location = New System.Drawing.Point(16, 328)
        Me.cboItem.Name = "cboItem"
        Me.cboItem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboItem.Size = New System.Drawing.Size(345, 22)
        Me.cboItem.TabIndex = 8
        Me.cboItem.Tag = "cboItem"
        '
        'cmdAddIt
        '
        Me.cmdAddIt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAddIt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAddIt.Enabled = False
        Me.cmdAddIt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddIt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAddIt.Location = New System.Drawing.Point(136, 264)
        Me.cmdAddIt.Name = "cmdAddIt"
        Me.cmdAddIt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddIt.Size = New System.Drawing.Size(73, 57)
        Me.cmdAddIt.TabIndex = 7
        Me.cmdAddIt.Text = "Add Item into QB"
        Me.cmdAddIt.UseVisualStyleBackColor = False
        '
        'Line1
        '
        Me.Line1.BackColor = System.Drawing.SystemColors.WindowText
        Me.Line1.Location = New System.Drawing.Point(136, 256)
        Me.Line1.Name = "Line1"
        Me.Line1.Size = New System.Drawing.Size(232, 1)
        Me.Line1.TabIndex = 38
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(8, 24)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(201, 17)
        Me._lbl_0.TabIndex = 15
        Me._lbl_0.Text = "Below Item was not found in QB"
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(16, 312)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(105, 17)
        Me._lbl_1.TabIndex = 14
        Me._lbl_1.Text = "Pick Item In QB"
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(8, 64)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(73, 17)
        Me._lbl_2.TabIndex = 13
        Me._lbl_2.Text = "Description"
        '
        '_lbl_3
        '
        Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(16, 352)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(345, 17)
        Me._lbl_3.TabIndex = 12
        Me._lbl_3.Text = "Description"
        '
        'lblItemDescInQB
        '
        Me.lblItemDescInQB.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemDescInQB.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemDescInQB.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemDescInQB.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemDescInQB.Location = New System.Drawing.Point(16, 368)
        Me.lblItemDescInQB.Name = "lblItemDescInQB"
        Me.lblItemDescInQB.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemDescInQB.Size = New System.Drawing.Size(337, 81)
        Me.lblItemDescInQB.TabIndex = 11
        Me.lblItemDescInQB.Tag = "lblItemDescInQB"
        Me.lblItemDescInQB.Text = "ItemDescInQB"
        '
        'lblItemDesc
        '
        Me.lblItemDesc.BackColor = System.Drawing.SystemColors.Control
        Me.lblItemDesc.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblItemDesc.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemDesc.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblItemDesc.Location = New System.Drawing.Point(8, 80)
        Me.lblItemDesc.Name = "lblItemDesc"
        Me.lblItemDesc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblItemDesc.Size = New System.Drawing.Size(353, 57)
        Me.lblItemDesc.TabIndex = 10
        Me.lblItemDesc.Tag = "lblItemDesc"
        Me.lblItemDesc.Text = "ItemDesc"
        '
        '_SSTab1_TabPage1
        '
        Me._SSTab1_TabPage1.Controls.Add(Me._fraBase_1)
        Me._SSTab1_TabPage1.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage1.Name = "_SSTab1_TabPage1"
        Me._SSTab1_TabPage1.Size = New System.Drawing.Size(745, 471)
        Me._SSTab1_TabPage1.TabIndex = 1
        Me._SSTab1_TabPage1.Text = "Tab 1"
        '
        '_fraBase_1
        '
        Me._fraBase_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_1, CType(1, Short))
        Me._fraBase_1.Location = New System.Drawing.Point(8, 32)
        Me._fraBase_1.Name = "_fraBase_1"
        Me._fraBase_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_1.Size = New System.Drawing.Size(761, 345)
        Me._fraBase_1.TabIndex = 16
        Me._fraBase_1.TabStop = False
        '
        '_SSTab1_TabPage2
        '
        Me._SSTab1_TabPage2.Controls.Add(Me._fraBase_2)
        Me._SSTab1_TabPage2.Location = New System.Drawing.Point(4, 22)
        Me._SSTab1_TabPage2.Name = "_SSTab1_TabPage2"
        Me._SSTab1_TabPage2.Size = New System.Drawing.Size(745, 471)
        Me._SSTab1_TabPage2.TabIndex = 2
        Me._SSTab1_TabPage2.Text = "Tab 2"
        '
        '_fraBase_2
        '
        Me._fraBase_2.BackColor = System.Drawing.SystemColors.Control
        Me._fraBase_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraBase_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraBase.SetIndex(Me._fraBase_2, CType(2, Short))
        Me._fraBase_2.Location = New System.Drawing.Point(8, 24)
        Me._fraBase_2.Name = "_fraBase_2"
        Me._fraBase_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraBase_2.Size = New System.Drawing.Size(761, 345)
        Me._fraBase_2.TabIndex = 17
        Me._fraBase_2.TabStop = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(768, 16)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(65, 41)
        Me.cmdClose.TabIndex = 2
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'lblCopyRight
        '
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(8, 560)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(465, 17)
        Me.lblCopyRight.TabIndex = 1
        Me.lblCopyRight.Text = "Copyright 2007 LorveTor Corp. Sample City, ST. All Rights Reserved"
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.Color.Red
        Me.lblMsg.Location = New System.Drawing.Point(8, 528)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(617, 17)
        Me.lblMsg.TabIndex = 0
        '
        'frmNotFoundDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(841, 595)
        Me.Controls.Add(Me.cmdStop)
        Me.Controls.Add(Me.SSTab1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Controls.Add(Me.lblMsg)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmNotFoundDialog"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Item not found in QuickBooks - Action Required"
        Me.fraItems.ResumeLayout(False)
        Me.fraItemType.ResumeLayout(False)
        Me.SSTab1.ResumeLayout(False)
        Me._SSTab1_TabPage0.ResumeLayout(False)
        Me._fraBase_0.ResumeLayout(False)
        Me._SSTab1_TabPage1.ResumeLayout(False)
        Me._SSTab1_TabPage2.ResumeLayout(False)
        CType(Me.fraBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
