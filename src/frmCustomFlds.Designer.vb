<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCustomFlds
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
	Public WithEvents cmdTest As System.Windows.Forms.Button
    Public WithEvents _cboBarCodeCode_9 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_8 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_7 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_6 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboBarCodeCode_0 As System.Windows.Forms.ComboBox
	Public WithEvents _optCFCustomerUpdate_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optCFCustomerUpdate_1 As System.Windows.Forms.RadioButton
	Public WithEvents _optCFCustomerUpdate_0 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Public WithEvents _cboCFCustomers_14 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_13 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_12 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_11 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_10 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_9 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_8 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_7 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_6 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_5 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_4 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cboCFCustomers_0 As System.Windows.Forms.ComboBox
	Public WithEvents _lbl_6 As System.Windows.Forms.Label
	Public WithEvents _lbl_25 As System.Windows.Forms.Label
	Public WithEvents _lbl_24 As System.Windows.Forms.Label
	Public WithEvents _lbl_23 As System.Windows.Forms.Label
	Public WithEvents _lbl_21 As System.Windows.Forms.Label
	Public WithEvents _lbl_20 As System.Windows.Forms.Label
	Public WithEvents _lbl_19 As System.Windows.Forms.Label
	Public WithEvents _lbl_17 As System.Windows.Forms.Label
	Public WithEvents _lbl_16 As System.Windows.Forms.Label
	Public WithEvents _lbl_15 As System.Windows.Forms.Label
	Public WithEvents _lbl_14 As System.Windows.Forms.Label
	Public WithEvents _lbl_13 As System.Windows.Forms.Label
	Public WithEvents _lbl_12 As System.Windows.Forms.Label
	Public WithEvents _lbl_11 As System.Windows.Forms.Label
	Public WithEvents _lbl_10 As System.Windows.Forms.Label
	Public WithEvents _lbl_5 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents cmdQuit As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents _optCFItemUpdate_2 As System.Windows.Forms.RadioButton
	Public WithEvents _optCFItemUpdate_0 As System.Windows.Forms.RadioButton
	Public WithEvents _optCFItemUpdate_1 As System.Windows.Forms.RadioButton
	Public WithEvents _Frame2_1 As System.Windows.Forms.GroupBox
	Public WithEvents _cboCFItems_4 As System.Windows.Forms.ComboBox
	Public WithEvents _cboCFItems_0 As System.Windows.Forms.ComboBox
	Public WithEvents _cboCFItems_3 As System.Windows.Forms.ComboBox
	Public WithEvents _cboCFItems_2 As System.Windows.Forms.ComboBox
	Public WithEvents _cboCFItems_1 As System.Windows.Forms.ComboBox
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_0 As System.Windows.Forms.Label
	Public WithEvents _lbl_3 As System.Windows.Forms.Label
	Public WithEvents _lbl_2 As System.Windows.Forms.Label
	Public WithEvents _lbl_1 As System.Windows.Forms.Label
	Public WithEvents _fraCustomFlds_1 As System.Windows.Forms.GroupBox
	Public WithEvents lblMsg As System.Windows.Forms.Label
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents Frame2 As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents cboBarCodeCode As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents cboCFCustomers As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
	Public WithEvents fraCustomFlds As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents optCFCustomerUpdate As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	Public WithEvents optCFItemUpdate As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCustomFlds))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdTest = New System.Windows.Forms.Button()
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me._cboBarCodeCode_9 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_8 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_7 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_6 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_5 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_4 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_3 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_2 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_1 = New System.Windows.Forms.ComboBox()
        Me._cboBarCodeCode_0 = New System.Windows.Forms.ComboBox()
        Me._Frame2_0 = New System.Windows.Forms.GroupBox()
        Me._optCFCustomerUpdate_2 = New System.Windows.Forms.RadioButton()
        Me._optCFCustomerUpdate_1 = New System.Windows.Forms.RadioButton()
        Me._optCFCustomerUpdate_0 = New System.Windows.Forms.RadioButton()
        Me._cboCFCustomers_14 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_13 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_12 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_11 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_10 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_9 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_8 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_7 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_6 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_5 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_4 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_3 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_2 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_1 = New System.Windows.Forms.ComboBox()
        Me._cboCFCustomers_0 = New System.Windows.Forms.ComboBox()
        Me._lbl_6 = New System.Windows.Forms.Label()
        Me._lbl_25 = New System.Windows.Forms.Label()
        Me._lbl_24 = New System.Windows.Forms.Label()
        Me._lbl_23 = New System.Windows.Forms.Label()
        Me._lbl_21 = New System.Windows.Forms.Label()
        Me._lbl_20 = New System.Windows.Forms.Label()
        Me._lbl_19 = New System.Windows.Forms.Label()
        Me._lbl_17 = New System.Windows.Forms.Label()
        Me._lbl_16 = New System.Windows.Forms.Label()
        Me._lbl_15 = New System.Windows.Forms.Label()
        Me._lbl_14 = New System.Windows.Forms.Label()
        Me._lbl_13 = New System.Windows.Forms.Label()
        Me._lbl_12 = New System.Windows.Forms.Label()
        Me._lbl_11 = New System.Windows.Forms.Label()
        Me._lbl_10 = New System.Windows.Forms.Label()
        Me._lbl_5 = New System.Windows.Forms.Label()
        Me._fraCustomFlds_1 = New System.Windows.Forms.GroupBox()
        Me._Frame2_1 = New System.Windows.Forms.GroupBox()
        Me._optCFItemUpdate_2 = New System.Windows.Forms.RadioButton()
        Me._optCFItemUpdate_0 = New System.Windows.Forms.RadioButton()
        Me._optCFItemUpdate_1 = New System.Windows.Forms.RadioButton()
        Me._cboCFItems_4 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_0 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_3 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_2 = New System.Windows.Forms.ComboBox()
        Me._cboCFItems_1 = New System.Windows.Forms.ComboBox()
        Me._lbl_4 = New System.Windows.Forms.Label()
        Me._lbl_0 = New System.Windows.Forms.Label()
        Me._lbl_3 = New System.Windows.Forms.Label()
        Me._lbl_2 = New System.Windows.Forms.Label()
        Me._lbl_1 = New System.Windows.Forms.Label()
        Me.cmdQuit = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.lblMsg = New System.Windows.Forms.Label()
        Me.lblCopyRight = New System.Windows.Forms.Label()
        Me.Frame2 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.cboBarCodeCode = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.cboCFCustomers = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.fraCustomFlds = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
        Me.lbl = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
        Me.optCFCustomerUpdate = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.optCFItemUpdate = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.chkINIRead = New System.Windows.Forms.CheckBox()
        Me.Frame1.SuspendLayout()
        Me._Frame2_0.SuspendLayout()
        Me._fraCustomFlds_1.SuspendLayout()
        Me._Frame2_1.SuspendLayout()
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBarCodeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCFCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCustomFlds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCFCustomerUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optCFItemUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdTest
        '
        Me.cmdTest.BackColor = System.Drawing.SystemColors.Control
        Me.cmdTest.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdTest.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdTest.Location = New System.Drawing.Point(488, 312)
        Me.cmdTest.Name = "cmdTest"
        Me.cmdTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdTest.Size = New System.Drawing.Size(57, 33)
        Me.cmdTest.TabIndex = 54
        Me.cmdTest.Text = "Test"
        Me.ToolTip1.SetToolTip(Me.cmdTest, "(For Testing Only)")
        Me.cmdTest.UseVisualStyleBackColor = False
        Me.cmdTest.Visible = False
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_9)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_8)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_7)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_6)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_5)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_4)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_3)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_2)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_1)
        Me.Frame1.Controls.Add(Me._cboBarCodeCode_0)
        Me.Frame1.Controls.Add(Me._Frame2_0)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_14)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_13)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_12)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_11)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_10)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_9)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_8)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_7)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_6)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_5)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_4)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_3)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_2)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_1)
        Me.Frame1.Controls.Add(Me._cboCFCustomers_0)
        Me.Frame1.Controls.Add(Me._lbl_6)
        Me.Frame1.Controls.Add(Me._lbl_25)
        Me.Frame1.Controls.Add(Me._lbl_24)
        Me.Frame1.Controls.Add(Me._lbl_23)
        Me.Frame1.Controls.Add(Me._lbl_21)
        Me.Frame1.Controls.Add(Me._lbl_20)
        Me.Frame1.Controls.Add(Me._lbl_19)
        Me.Frame1.Controls.Add(Me._lbl_17)
        Me.Frame1.Controls.Add(Me._lbl_16)
        Me.Frame1.Controls.Add(Me._lbl_15)
        Me.Frame1.Controls.Add(Me._lbl_14)
        Me.Frame1.Controls.Add(Me._lbl_13)
        Me.Frame1.Controls.Add(Me._lbl_12)
        Me.Frame1.Controls.Add(Me._lbl_11)
        Me.Frame1.Controls.Add(Me._lbl_10)
        Me.Frame1.Controls.Add(Me._lbl_5)
        Me.Frame1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(264, 8)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame1.Size = New System.Drawing.Size(569, 281)
        Me.Frame1.TabIndex = 15
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "Custom Custom Fields"
        Me.ToolTip1.SetToolTip(Me.Frame1, "(Silver Edition or Better)")
        '
        '_cboBarCodeCode_9
        '
        Me._cboBarCodeCode_9.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_9, CType(9, Short))
        Me._cboBarCodeCode_9.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_9.Location = New System.Drawing.Point(216, 248)
        Me._cboBarCodeCode_9.Name = "_cboBarCodeCode_9"
        Me._cboBarCodeCode_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_9.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_9.TabIndex = 64
        Me._cboBarCodeCode_9.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_9, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_8
        '
        Me._cboBarCodeCode_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_8, CType(8, Short))
        Me._cboBarCodeCode_8.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_8.Location = New System.Drawing.Point(216, 216)
        Me._cboBarCodeCode_8.Name = "_cboBarCodeCode_8"
        Me._cboBarCodeCode_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_8.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_8.TabIndex = 63
        Me._cboBarCodeCode_8.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_8, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_7
        '
        Me._cboBarCodeCode_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_7, CType(7, Short))
        Me._cboBarCodeCode_7.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_7.Location = New System.Drawing.Point(216, 192)
        Me._cboBarCodeCode_7.Name = "_cboBarCodeCode_7"
        Me._cboBarCodeCode_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_7.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_7.TabIndex = 62
        Me._cboBarCodeCode_7.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_7, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_6
        '
        Me._cboBarCodeCode_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_6, CType(6, Short))
        Me._cboBarCodeCode_6.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_6.Location = New System.Drawing.Point(216, 168)
        Me._cboBarCodeCode_6.Name = "_cboBarCodeCode_6"
        Me._cboBarCodeCode_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_6.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_6.TabIndex = 61
        Me._cboBarCodeCode_6.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_6, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_5
        '
        Me._cboBarCodeCode_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_5, CType(5, Short))
        Me._cboBarCodeCode_5.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_5.Location = New System.Drawing.Point(216, 144)
        Me._cboBarCodeCode_5.Name = "_cboBarCodeCode_5"
        Me._cboBarCodeCode_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_5.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_5.TabIndex = 60
        Me._cboBarCodeCode_5.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_5, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_4
        '
        Me._cboBarCodeCode_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_4, CType(4, Short))
        Me._cboBarCodeCode_4.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_4.Location = New System.Drawing.Point(216, 120)
        Me._cboBarCodeCode_4.Name = "_cboBarCodeCode_4"
        Me._cboBarCodeCode_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_4.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_4.TabIndex = 59
        Me._cboBarCodeCode_4.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_4, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_3
        '
        Me._cboBarCodeCode_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_3, CType(3, Short))
        Me._cboBarCodeCode_3.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_3.Location = New System.Drawing.Point(216, 96)
        Me._cboBarCodeCode_3.Name = "_cboBarCodeCode_3"
        Me._cboBarCodeCode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_3.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_3.TabIndex = 58
        Me._cboBarCodeCode_3.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_3, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_2
        '
        Me._cboBarCodeCode_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_2, CType(2, Short))
        Me._cboBarCodeCode_2.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_2.Location = New System.Drawing.Point(216, 72)
        Me._cboBarCodeCode_2.Name = "_cboBarCodeCode_2"
        Me._cboBarCodeCode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_2.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_2.TabIndex = 57
        Me._cboBarCodeCode_2.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_2, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_1
        '
        Me._cboBarCodeCode_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_1, CType(1, Short))
        Me._cboBarCodeCode_1.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_1.Location = New System.Drawing.Point(216, 48)
        Me._cboBarCodeCode_1.Name = "_cboBarCodeCode_1"
        Me._cboBarCodeCode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_1.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_1.TabIndex = 56
        Me._cboBarCodeCode_1.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_1, "Select the type of barcoding (Gold Edition or better)")
        '
        '_cboBarCodeCode_0
        '
        Me._cboBarCodeCode_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboBarCodeCode_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboBarCodeCode_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboBarCodeCode_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboBarCodeCode_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboBarCodeCode.SetIndex(Me._cboBarCodeCode_0, CType(0, Short))
        Me._cboBarCodeCode_0.Items.AddRange(New Object() {"Code39"})
        Me._cboBarCodeCode_0.Location = New System.Drawing.Point(216, 24)
        Me._cboBarCodeCode_0.Name = "_cboBarCodeCode_0"
        Me._cboBarCodeCode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboBarCodeCode_0.Size = New System.Drawing.Size(105, 22)
        Me._cboBarCodeCode_0.TabIndex = 55
        Me._cboBarCodeCode_0.Tag = "cboBarCodeCode"
        Me.ToolTip1.SetToolTip(Me._cboBarCodeCode_0, "Select the type of barcoding (Gold Edition or better)")
        '
        '_Frame2_0
        '
        Me._Frame2_0.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_0.Controls.Add(Me._optCFCustomerUpdate_2)
        Me._Frame2_0.Controls.Add(Me._optCFCustomerUpdate_1)
        Me._Frame2_0.Controls.Add(Me._optCFCustomerUpdate_0)
        Me._Frame2_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_0, CType(0, Short))
        Me._Frame2_0.Location = New System.Drawing.Point(368, 152)
        Me._Frame2_0.Name = "_Frame2_0"
        Me._Frame2_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_0.Size = New System.Drawing.Size(177, 81)
        Me._Frame2_0.TabIndex = 46
        Me._Frame2_0.TabStop = False
        Me._Frame2_0.Text = "Update"
        '
        '_optCFCustomerUpdate_2
        '
        Me._optCFCustomerUpdate_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCFCustomerUpdate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFCustomerUpdate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFCustomerUpdate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFCustomerUpdate.SetIndex(Me._optCFCustomerUpdate_2, CType(2, Short))
        Me._optCFCustomerUpdate_2.Location = New System.Drawing.Point(16, 48)
        Me._optCFCustomerUpdate_2.Name = "_optCFCustomerUpdate_2"
        Me._optCFCustomerUpdate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFCustomerUpdate_2.Size = New System.Drawing.Size(137, 17)
        Me._optCFCustomerUpdate_2.TabIndex = 49
        Me._optCFCustomerUpdate_2.TabStop = True
        Me._optCFCustomerUpdate_2.Tag = "optCFCustomerUpdate"
        Me._optCFCustomerUpdate_2.Text = "Customer (and Trans)"
        Me._optCFCustomerUpdate_2.UseVisualStyleBackColor = False
        '
        '_optCFCustomerUpdate_1
        '
        Me._optCFCustomerUpdate_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCFCustomerUpdate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFCustomerUpdate_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFCustomerUpdate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFCustomerUpdate.SetIndex(Me._optCFCustomerUpdate_1, CType(1, Short))
        Me._optCFCustomerUpdate_1.Location = New System.Drawing.Point(16, 32)
        Me._optCFCustomerUpdate_1.Name = "_optCFCustomerUpdate_1"
        Me._optCFCustomerUpdate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFCustomerUpdate_1.Size = New System.Drawing.Size(121, 17)
        Me._optCFCustomerUpdate_1.TabIndex = 48
        Me._optCFCustomerUpdate_1.TabStop = True
        Me._optCFCustomerUpdate_1.Tag = "optCFCustomerUpdate"
        Me._optCFCustomerUpdate_1.Text = "Transaction Only"
        Me._optCFCustomerUpdate_1.UseVisualStyleBackColor = False
        '
        '_optCFCustomerUpdate_0
        '
        Me._optCFCustomerUpdate_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCFCustomerUpdate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFCustomerUpdate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFCustomerUpdate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFCustomerUpdate.SetIndex(Me._optCFCustomerUpdate_0, CType(0, Short))
        Me._optCFCustomerUpdate_0.Location = New System.Drawing.Point(16, 16)
        Me._optCFCustomerUpdate_0.Name = "_optCFCustomerUpdate_0"
        Me._optCFCustomerUpdate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFCustomerUpdate_0.Size = New System.Drawing.Size(81, 17)
        Me._optCFCustomerUpdate_0.TabIndex = 47
        Me._optCFCustomerUpdate_0.TabStop = True
        Me._optCFCustomerUpdate_0.Tag = "optCFCustomerUpdate"
        Me._optCFCustomerUpdate_0.Text = "None"
        Me._optCFCustomerUpdate_0.UseVisualStyleBackColor = False
        '
        '_cboCFCustomers_14
        '
        Me._cboCFCustomers_14.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_14.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_14, CType(14, Short))
        Me._cboCFCustomers_14.Location = New System.Drawing.Point(368, 120)
        Me._cboCFCustomers_14.Name = "_cboCFCustomers_14"
        Me._cboCFCustomers_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_14.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_14.TabIndex = 41
        Me._cboCFCustomers_14.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_13
        '
        Me._cboCFCustomers_13.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_13, CType(13, Short))
        Me._cboCFCustomers_13.Location = New System.Drawing.Point(368, 96)
        Me._cboCFCustomers_13.Name = "_cboCFCustomers_13"
        Me._cboCFCustomers_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_13.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_13.TabIndex = 40
        Me._cboCFCustomers_13.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_12
        '
        Me._cboCFCustomers_12.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_12, CType(12, Short))
        Me._cboCFCustomers_12.Location = New System.Drawing.Point(368, 72)
        Me._cboCFCustomers_12.Name = "_cboCFCustomers_12"
        Me._cboCFCustomers_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_12.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_12.TabIndex = 39
        Me._cboCFCustomers_12.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_11
        '
        Me._cboCFCustomers_11.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_11, CType(11, Short))
        Me._cboCFCustomers_11.Location = New System.Drawing.Point(368, 48)
        Me._cboCFCustomers_11.Name = "_cboCFCustomers_11"
        Me._cboCFCustomers_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_11.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_11.TabIndex = 38
        Me._cboCFCustomers_11.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_10
        '
        Me._cboCFCustomers_10.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_10, CType(10, Short))
        Me._cboCFCustomers_10.Location = New System.Drawing.Point(368, 24)
        Me._cboCFCustomers_10.Name = "_cboCFCustomers_10"
        Me._cboCFCustomers_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_10.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_10.TabIndex = 37
        Me._cboCFCustomers_10.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_9
        '
        Me._cboCFCustomers_9.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_9.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_9.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_9, CType(9, Short))
        Me._cboCFCustomers_9.Location = New System.Drawing.Point(24, 248)
        Me._cboCFCustomers_9.Name = "_cboCFCustomers_9"
        Me._cboCFCustomers_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_9.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_9.TabIndex = 34
        Me._cboCFCustomers_9.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_8
        '
        Me._cboCFCustomers_8.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_8.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_8, CType(8, Short))
        Me._cboCFCustomers_8.Location = New System.Drawing.Point(24, 216)
        Me._cboCFCustomers_8.Name = "_cboCFCustomers_8"
        Me._cboCFCustomers_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_8.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_8.TabIndex = 33
        Me._cboCFCustomers_8.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_7
        '
        Me._cboCFCustomers_7.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_7.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_7, CType(7, Short))
        Me._cboCFCustomers_7.Location = New System.Drawing.Point(24, 192)
        Me._cboCFCustomers_7.Name = "_cboCFCustomers_7"
        Me._cboCFCustomers_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_7.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_7.TabIndex = 32
        Me._cboCFCustomers_7.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_6
        '
        Me._cboCFCustomers_6.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_6, CType(6, Short))
        Me._cboCFCustomers_6.Location = New System.Drawing.Point(24, 168)
        Me._cboCFCustomers_6.Name = "_cboCFCustomers_6"
        Me._cboCFCustomers_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_6.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_6.TabIndex = 31
        Me._cboCFCustomers_6.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_5
        '
        Me._cboCFCustomers_5.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_5, CType(5, Short))
        Me._cboCFCustomers_5.Location = New System.Drawing.Point(24, 144)
        Me._cboCFCustomers_5.Name = "_cboCFCustomers_5"
        Me._cboCFCustomers_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_5.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_5.TabIndex = 30
        Me._cboCFCustomers_5.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_4
        '
        Me._cboCFCustomers_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_4, CType(4, Short))
        Me._cboCFCustomers_4.Location = New System.Drawing.Point(24, 120)
        Me._cboCFCustomers_4.Name = "_cboCFCustomers_4"
        Me._cboCFCustomers_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_4.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_4.TabIndex = 29
        Me._cboCFCustomers_4.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_3
        '
        Me._cboCFCustomers_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_3, CType(3, Short))
        Me._cboCFCustomers_3.Location = New System.Drawing.Point(24, 96)
        Me._cboCFCustomers_3.Name = "_cboCFCustomers_3"
        Me._cboCFCustomers_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_3.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_3.TabIndex = 28
        Me._cboCFCustomers_3.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_2
        '
        Me._cboCFCustomers_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_2, CType(2, Short))
        Me._cboCFCustomers_2.Location = New System.Drawing.Point(24, 72)
        Me._cboCFCustomers_2.Name = "_cboCFCustomers_2"
        Me._cboCFCustomers_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_2.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_2.TabIndex = 27
        Me._cboCFCustomers_2.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_1
        '
        Me._cboCFCustomers_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_1, CType(1, Short))
        Me._cboCFCustomers_1.Location = New System.Drawing.Point(24, 48)
        Me._cboCFCustomers_1.Name = "_cboCFCustomers_1"
        Me._cboCFCustomers_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_1.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_1.TabIndex = 26
        Me._cboCFCustomers_1.Tag = "cboCFCustomers"
        '
        '_cboCFCustomers_0
        '
        Me._cboCFCustomers_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFCustomers_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFCustomers_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFCustomers_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFCustomers_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cboCFCustomers.SetIndex(Me._cboCFCustomers_0, CType(0, Short))
        Me._cboCFCustomers_0.Location = New System.Drawing.Point(24, 24)
        Me._cboCFCustomers_0.Name = "_cboCFCustomers_0"
        Me._cboCFCustomers_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFCustomers_0.Size = New System.Drawing.Size(193, 22)
        Me._cboCFCustomers_0.TabIndex = 25
        Me._cboCFCustomers_0.Tag = "cboCFCustomers"
        '
        '_lbl_6
        '
        Me._lbl_6.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_6.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_6, CType(6, Short))
        Me._lbl_6.Location = New System.Drawing.Point(216, 8)
        Me._lbl_6.Name = "_lbl_6"
        Me._lbl_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_6.Size = New System.Drawing.Size(97, 17)
        Me._lbl_6.TabIndex = 65
        Me._lbl_6.Text = "Barcode format"
        '
        '_lbl_25
        '
        Me._lbl_25.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_25.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_25.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_25, CType(25, Short))
        Me._lbl_25.Location = New System.Drawing.Point(344, 112)
        Me._lbl_25.Name = "_lbl_25"
        Me._lbl_25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_25.Size = New System.Drawing.Size(17, 17)
        Me._lbl_25.TabIndex = 45
        Me._lbl_25.Text = "15"
        '
        '_lbl_24
        '
        Me._lbl_24.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_24.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_24.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_24, CType(24, Short))
        Me._lbl_24.Location = New System.Drawing.Point(344, 90)
        Me._lbl_24.Name = "_lbl_24"
        Me._lbl_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_24.Size = New System.Drawing.Size(17, 17)
        Me._lbl_24.TabIndex = 44
        Me._lbl_24.Text = "14"
        '
        '_lbl_23
        '
        Me._lbl_23.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_23.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_23.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_23.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_23, CType(23, Short))
        Me._lbl_23.Location = New System.Drawing.Point(344, 68)
        Me._lbl_23.Name = "_lbl_23"
        Me._lbl_23.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_23.Size = New System.Drawing.Size(17, 17)
        Me._lbl_23.TabIndex = 43
        Me._lbl_23.Text = "13"
        '
        '_lbl_21
        '
        Me._lbl_21.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_21.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_21.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_21.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_21, CType(21, Short))
        Me._lbl_21.Location = New System.Drawing.Point(344, 46)
        Me._lbl_21.Name = "_lbl_21"
        Me._lbl_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_21.Size = New System.Drawing.Size(17, 17)
        Me._lbl_21.TabIndex = 42
        Me._lbl_21.Text = "12"
        '
        '_lbl_20
        '
        Me._lbl_20.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_20.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_20.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_20.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_20, CType(20, Short))
        Me._lbl_20.Location = New System.Drawing.Point(344, 24)
        Me._lbl_20.Name = "_lbl_20"
        Me._lbl_20.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_20.Size = New System.Drawing.Size(17, 17)
        Me._lbl_20.TabIndex = 36
        Me._lbl_20.Text = "11"
        '
        '_lbl_19
        '
        Me._lbl_19.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_19.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_19.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_19.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_19, CType(19, Short))
        Me._lbl_19.Location = New System.Drawing.Point(8, 248)
        Me._lbl_19.Name = "_lbl_19"
        Me._lbl_19.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_19.Size = New System.Drawing.Size(17, 17)
        Me._lbl_19.TabIndex = 35
        Me._lbl_19.Text = "10"
        '
        '_lbl_17
        '
        Me._lbl_17.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_17.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_17, CType(17, Short))
        Me._lbl_17.Location = New System.Drawing.Point(8, 49)
        Me._lbl_17.Name = "_lbl_17"
        Me._lbl_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_17.Size = New System.Drawing.Size(17, 17)
        Me._lbl_17.TabIndex = 24
        Me._lbl_17.Text = "02"
        '
        '_lbl_16
        '
        Me._lbl_16.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_16.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_16.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_16, CType(16, Short))
        Me._lbl_16.Location = New System.Drawing.Point(8, 74)
        Me._lbl_16.Name = "_lbl_16"
        Me._lbl_16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_16.Size = New System.Drawing.Size(17, 17)
        Me._lbl_16.TabIndex = 23
        Me._lbl_16.Text = "03"
        '
        '_lbl_15
        '
        Me._lbl_15.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_15.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_15.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_15, CType(15, Short))
        Me._lbl_15.Location = New System.Drawing.Point(8, 99)
        Me._lbl_15.Name = "_lbl_15"
        Me._lbl_15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_15.Size = New System.Drawing.Size(17, 17)
        Me._lbl_15.TabIndex = 22
        Me._lbl_15.Text = "04"
        '
        '_lbl_14
        '
        Me._lbl_14.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_14.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_14.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_14, CType(14, Short))
        Me._lbl_14.Location = New System.Drawing.Point(8, 24)
        Me._lbl_14.Name = "_lbl_14"
        Me._lbl_14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_14.Size = New System.Drawing.Size(17, 17)
        Me._lbl_14.TabIndex = 21
        Me._lbl_14.Text = "01"
        '
        '_lbl_13
        '
        Me._lbl_13.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_13.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_13, CType(13, Short))
        Me._lbl_13.Location = New System.Drawing.Point(8, 149)
        Me._lbl_13.Name = "_lbl_13"
        Me._lbl_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_13.Size = New System.Drawing.Size(17, 17)
        Me._lbl_13.TabIndex = 20
        Me._lbl_13.Text = "06"
        '
        '_lbl_12
        '
        Me._lbl_12.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_12.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_12, CType(12, Short))
        Me._lbl_12.Location = New System.Drawing.Point(8, 174)
        Me._lbl_12.Name = "_lbl_12"
        Me._lbl_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_12.Size = New System.Drawing.Size(17, 17)
        Me._lbl_12.TabIndex = 19
        Me._lbl_12.Text = "07"
        '
        '_lbl_11
        '
        Me._lbl_11.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_11.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_11, CType(11, Short))
        Me._lbl_11.Location = New System.Drawing.Point(8, 124)
        Me._lbl_11.Name = "_lbl_11"
        Me._lbl_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_11.Size = New System.Drawing.Size(17, 17)
        Me._lbl_11.TabIndex = 18
        Me._lbl_11.Text = "05"
        '
        '_lbl_10
        '
        Me._lbl_10.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_10.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_10, CType(10, Short))
        Me._lbl_10.Location = New System.Drawing.Point(8, 199)
        Me._lbl_10.Name = "_lbl_10"
        Me._lbl_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_10.Size = New System.Drawing.Size(17, 17)
        Me._lbl_10.TabIndex = 17
        Me._lbl_10.Text = "08"
        '
        '_lbl_5
        '
        Me._lbl_5.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_5.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_5, CType(5, Short))
        Me._lbl_5.Location = New System.Drawing.Point(8, 224)
        Me._lbl_5.Name = "_lbl_5"
        Me._lbl_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_5.Size = New System.Drawing.Size(17, 17)
        Me._lbl_5.TabIndex = 16
        Me._lbl_5.Text = "09"
        '
        '_fraCustomFlds_1
        '
        Me._fraCustomFlds_1.BackColor = System.Drawing.SystemColors.Control
        Me._fraCustomFlds_1.Controls.Add(Me._Frame2_1)
        Me._fraCustomFlds_1.Controls.Add(Me._cboCFItems_4)
        Me._fraCustomFlds_1.Controls.Add(Me._cboCFItems_0)
        Me._fraCustomFlds_1.Controls.Add(Me._cboCFItems_3)
        Me._fraCustomFlds_1.Controls.Add(Me._cboCFItems_2)
        Me._fraCustomFlds_1.Controls.Add(Me._cboCFItems_1)
        Me._fraCustomFlds_1.Controls.Add(Me._lbl_4)
        Me._fraCustomFlds_1.Controls.Add(Me._lbl_0)
        Me._fraCustomFlds_1.Controls.Add(Me._lbl_3)
        Me._fraCustomFlds_1.Controls.Add(Me._lbl_2)
        Me._fraCustomFlds_1.Controls.Add(Me._lbl_1)
        Me._fraCustomFlds_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraCustomFlds_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraCustomFlds.SetIndex(Me._fraCustomFlds_1, CType(1, Short))
        Me._fraCustomFlds_1.Location = New System.Drawing.Point(8, 8)
        Me._fraCustomFlds_1.Name = "_fraCustomFlds_1"
        Me._fraCustomFlds_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraCustomFlds_1.Size = New System.Drawing.Size(249, 241)
        Me._fraCustomFlds_1.TabIndex = 0
        Me._fraCustomFlds_1.TabStop = False
        Me._fraCustomFlds_1.Text = "Item Custom Fiels"
        Me.ToolTip1.SetToolTip(Me._fraCustomFlds_1, "(Silver Edition or Better)")
        '
        '_Frame2_1
        '
        Me._Frame2_1.BackColor = System.Drawing.SystemColors.Control
        Me._Frame2_1.Controls.Add(Me._optCFItemUpdate_2)
        Me._Frame2_1.Controls.Add(Me._optCFItemUpdate_0)
        Me._Frame2_1.Controls.Add(Me._optCFItemUpdate_1)
        Me._Frame2_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._Frame2_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.SetIndex(Me._Frame2_1, CType(1, Short))
        Me._Frame2_1.Location = New System.Drawing.Point(24, 152)
        Me._Frame2_1.Name = "_Frame2_1"
        Me._Frame2_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._Frame2_1.Size = New System.Drawing.Size(177, 81)
        Me._Frame2_1.TabIndex = 50
        Me._Frame2_1.TabStop = False
        Me._Frame2_1.Text = "Update"
        '
        '_optCFItemUpdate_2
        '
        Me._optCFItemUpdate_2.BackColor = System.Drawing.SystemColors.Control
        Me._optCFItemUpdate_2.Checked = True
        Me._optCFItemUpdate_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFItemUpdate_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFItemUpdate_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFItemUpdate.SetIndex(Me._optCFItemUpdate_2, CType(2, Short))
        Me._optCFItemUpdate_2.Location = New System.Drawing.Point(16, 48)
        Me._optCFItemUpdate_2.Name = "_optCFItemUpdate_2"
        Me._optCFItemUpdate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFItemUpdate_2.Size = New System.Drawing.Size(121, 17)
        Me._optCFItemUpdate_2.TabIndex = 53
        Me._optCFItemUpdate_2.TabStop = True
        Me._optCFItemUpdate_2.Tag = "optCFItemUpdate"
        Me._optCFItemUpdate_2.Text = "Item (and Trans)"
        Me._optCFItemUpdate_2.UseVisualStyleBackColor = False
        '
        '_optCFItemUpdate_0
        '
        Me._optCFItemUpdate_0.BackColor = System.Drawing.SystemColors.Control
        Me._optCFItemUpdate_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFItemUpdate_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFItemUpdate_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFItemUpdate.SetIndex(Me._optCFItemUpdate_0, CType(0, Short))
        Me._optCFItemUpdate_0.Location = New System.Drawing.Point(16, 16)
        Me._optCFItemUpdate_0.Name = "_optCFItemUpdate_0"
        Me._optCFItemUpdate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFItemUpdate_0.Size = New System.Drawing.Size(81, 17)
        Me._optCFItemUpdate_0.TabIndex = 52
        Me._optCFItemUpdate_0.TabStop = True
        Me._optCFItemUpdate_0.Tag = "optCFItemUpdate"
        Me._optCFItemUpdate_0.Text = "None"
        Me._optCFItemUpdate_0.UseVisualStyleBackColor = False
        '
        '_optCFItemUpdate_1
        '
        Me._optCFItemUpdate_1.BackColor = System.Drawing.SystemColors.Control
        Me._optCFItemUpdate_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optCFItemUpdate_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optCFItemUpdate_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optCFItemUpdate.SetIndex(Me._optCFItemUpdate_1, CType(1, Short))
        Me._optCFItemUpdate_1.Location = New System.Drawing.Point(16, 32)
        Me._optCFItemUpdate_1.Name = "_optCFItemUpdate_1"
        Me._optCFItemUpdate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optCFItemUpdate_1.Size = New System.Drawing.Size(121, 17)
        Me._optCFItemUpdate_1.TabIndex = 51
        Me._optCFItemUpdate_1.TabStop = True
        Me._optCFItemUpdate_1.Tag = "optCFItemUpdate"
        Me._optCFItemUpdate_1.Text = "Transaction Only"
        Me._optCFItemUpdate_1.UseVisualStyleBackColor = False
        '
        '_cboCFItems_4
        '
        Me._cboCFItems_4.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFItems_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFItems_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFItems_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFItems_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFItems_4.Location = New System.Drawing.Point(40, 124)
        Me._cboCFItems_4.Name = "_cboCFItems_4"
        Me._cboCFItems_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFItems_4.Size = New System.Drawing.Size(193, 22)
        Me._cboCFItems_4.TabIndex = 9
        Me._cboCFItems_4.Tag = "cboCFItems"
        '
        '_cboCFItems_0
        '
        Me._cboCFItems_0.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFItems_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFItems_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFItems_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFItems_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFItems_0.Location = New System.Drawing.Point(40, 24)
        Me._cboCFItems_0.Name = "_cboCFItems_0"
        Me._cboCFItems_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFItems_0.Size = New System.Drawing.Size(193, 22)
        Me._cboCFItems_0.TabIndex = 7
        Me._cboCFItems_0.Tag = "cboCFItems"
        '
        '_cboCFItems_3
        '
        Me._cboCFItems_3.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFItems_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFItems_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFItems_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFItems_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFItems_3.Location = New System.Drawing.Point(40, 99)
        Me._cboCFItems_3.Name = "_cboCFItems_3"
        Me._cboCFItems_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFItems_3.Size = New System.Drawing.Size(193, 22)
        Me._cboCFItems_3.TabIndex = 5
        Me._cboCFItems_3.Tag = "cboCFItems"
        '
        '_cboCFItems_2
        '
        Me._cboCFItems_2.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFItems_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFItems_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFItems_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFItems_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFItems_2.Location = New System.Drawing.Point(40, 74)
        Me._cboCFItems_2.Name = "_cboCFItems_2"
        Me._cboCFItems_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFItems_2.Size = New System.Drawing.Size(193, 22)
        Me._cboCFItems_2.TabIndex = 3
        Me._cboCFItems_2.Tag = "cboCFItems"
        '
        '_cboCFItems_1
        '
        Me._cboCFItems_1.BackColor = System.Drawing.SystemColors.Window
        Me._cboCFItems_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._cboCFItems_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cboCFItems_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboCFItems_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me._cboCFItems_1.Location = New System.Drawing.Point(40, 49)
        Me._cboCFItems_1.Name = "_cboCFItems_1"
        Me._cboCFItems_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cboCFItems_1.Size = New System.Drawing.Size(193, 22)
        Me._cboCFItems_1.TabIndex = 1
        Me._cboCFItems_1.Tag = "cboCFItems"
        '
        '_lbl_4
        '
        Me._lbl_4.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_4.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_4, CType(4, Short))
        Me._lbl_4.Location = New System.Drawing.Point(24, 124)
        Me._lbl_4.Name = "_lbl_4"
        Me._lbl_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_4.Size = New System.Drawing.Size(17, 17)
        Me._lbl_4.TabIndex = 10
        Me._lbl_4.Text = "05"
        '
        '_lbl_0
        '
        Me._lbl_0.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_0.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_0, CType(0, Short))
        Me._lbl_0.Location = New System.Drawing.Point(24, 24)
        Me._lbl_0.Name = "_lbl_0"
        Me._lbl_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_0.Size = New System.Drawing.Size(17, 17)
        Me._lbl_0.TabIndex = 8
        Me._lbl_0.Text = "01"
        '
        '_lbl_3
        '
        Me._lbl_3.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_3.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_3, CType(3, Short))
        Me._lbl_3.Location = New System.Drawing.Point(24, 99)
        Me._lbl_3.Name = "_lbl_3"
        Me._lbl_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_3.Size = New System.Drawing.Size(17, 17)
        Me._lbl_3.TabIndex = 6
        Me._lbl_3.Text = "04"
        '
        '_lbl_2
        '
        Me._lbl_2.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_2.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_2, CType(2, Short))
        Me._lbl_2.Location = New System.Drawing.Point(24, 74)
        Me._lbl_2.Name = "_lbl_2"
        Me._lbl_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_2.Size = New System.Drawing.Size(17, 17)
        Me._lbl_2.TabIndex = 4
        Me._lbl_2.Text = "03"
        '
        '_lbl_1
        '
        Me._lbl_1.BackColor = System.Drawing.SystemColors.Control
        Me._lbl_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._lbl_1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lbl_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lbl.SetIndex(Me._lbl_1, CType(1, Short))
        Me._lbl_1.Location = New System.Drawing.Point(24, 49)
        Me._lbl_1.Name = "_lbl_1"
        Me._lbl_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbl_1.Size = New System.Drawing.Size(17, 17)
        Me._lbl_1.TabIndex = 2
        Me._lbl_1.Text = "02"
        '
        'cmdQuit
        '
        Me.cmdQuit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuit.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuit.Location = New System.Drawing.Point(552, 312)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuit.Size = New System.Drawing.Size(73, 41)
        Me.cmdQuit.TabIndex = 14
        Me.cmdQuit.Text = "Quit (no Save)"
        Me.cmdQuit.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(640, 312)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(89, 41)
        Me.cmdClose.TabIndex = 13
        Me.cmdClose.Text = "Close and Save Settings"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'lblMsg
        '
        Me.lblMsg.BackColor = System.Drawing.SystemColors.Control
        Me.lblMsg.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMsg.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMsg.Location = New System.Drawing.Point(8, 296)
        Me.lblMsg.Name = "lblMsg"
        Me.lblMsg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMsg.Size = New System.Drawing.Size(457, 33)
        Me.lblMsg.TabIndex = 12
        '
        'lblCopyRight
        '
        Me.lblCopyRight.BackColor = System.Drawing.SystemColors.Control
        Me.lblCopyRight.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCopyRight.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyRight.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCopyRight.Location = New System.Drawing.Point(0, 336)
        Me.lblCopyRight.Name = "lblCopyRight"
        Me.lblCopyRight.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCopyRight.Size = New System.Drawing.Size(473, 17)
        Me.lblCopyRight.TabIndex = 11
        Me.lblCopyRight.Text = "Copyright 2006 by LorveTor Corp. Sampletown, XX All Rights Reserved."
        '
        'chkINIRead
        '
        Me.chkINIRead.AutoSize = True
        Me.chkINIRead.Location = New System.Drawing.Point(645, 2)
        Me.chkINIRead.Name = "chkINIRead"
        Me.chkINIRead.Size = New System.Drawing.Size(79, 18)
        Me.chkINIRead.TabIndex = 55
        Me.chkINIRead.Text = "chkINIRead"
        Me.chkINIRead.UseVisualStyleBackColor = True
        Me.chkINIRead.Visible = False
        '
        'frmCustomFlds
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(851, 365)
        Me.Controls.Add(Me.chkINIRead)
        Me.Controls.Add(Me.cmdTest)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me._fraCustomFlds_1)
        Me.Controls.Add(Me.lblMsg)
        Me.Controls.Add(Me.lblCopyRight)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 30)
        Me.Name = "frmCustomFlds"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Text = "Custom Fields"
        Me.Frame1.ResumeLayout(False)
        Me._Frame2_0.ResumeLayout(False)
        Me._fraCustomFlds_1.ResumeLayout(False)
        Me._Frame2_1.ResumeLayout(False)
        CType(Me.Frame2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBarCodeCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCFCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCustomFlds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCFCustomerUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optCFItemUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkINIRead As System.Windows.Forms.CheckBox
#End Region

End Class
