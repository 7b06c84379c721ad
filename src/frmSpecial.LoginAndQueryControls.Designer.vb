Partial Class frmSpecial
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents _lbl_7 As System.Windows.Forms.Label
	Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	Public WithEvents txtLogoffScript As System.Windows.Forms.TextBox
	Public WithEvents txtLoginHtmlID As System.Windows.Forms.TextBox
	Public WithEvents txtLoginNonHtmlID As System.Windows.Forms.TextBox
	Public WithEvents _lbl_4 As System.Windows.Forms.Label
	Public WithEvents _lbl_5 As System.Windows.Forms.Label
	Public WithEvents _lbl_6 As System.Windows.Forms.Label
	Public WithEvents fraLogin As System.Windows.Forms.GroupBox
	Public WithEvents _chkListQueryDO_0 As System.Windows.Forms.CheckBox
	Public WithEvents _chkListQueryDO_1 As System.Windows.Forms.CheckBox
	Public WithEvents _chkListQueryDO_2 As System.Windows.Forms.CheckBox
	Public WithEvents _chkListQueryDO_3 As System.Windows.Forms.CheckBox
	Public WithEvents _chkListQueryDO_4 As System.Windows.Forms.CheckBox
	Public WithEvents Frame12 As System.Windows.Forms.GroupBox
	Public WithEvents _fraBase_2 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage2 As System.Windows.Forms.TabPage
	Public WithEvents chkDisplayInQB As System.Windows.Forms.CheckBox
	Public WithEvents _fraBase_3 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage3 As System.Windows.Forms.TabPage
	Public WithEvents _fraBase_4 As System.Windows.Forms.GroupBox
	Public WithEvents _SSTab1_TabPage4 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents cmdReturn As System.Windows.Forms.Button
	Public WithEvents cmdCLose As System.Windows.Forms.Button
	Public WithEvents chkDBLimitAtEnd As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chkListQueryDO As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents chks As Microsoft.VisualBasic.Compatibility.VB6.CheckBoxArray
	Public WithEvents fraBase As Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray
	Public WithEvents lbl As Microsoft.VisualBasic.Compatibility.VB6.LabelArray
	Public WithEvents txtDBID As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
	Public WithEvents txtDBLimit1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
#End Region 
End Class
