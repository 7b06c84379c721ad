Partial Class frmStoreControls
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	Public WithEvents _lblStoreSpNumMinDigits_14 As System.Windows.Forms.Label
    Public WithEvents _lbl_154 As System.Windows.Forms.Label
    Public WithEvents _Frame3_14 As System.Windows.Forms.GroupBox
    Public WithEvents _fraOrderStatus_14 As System.Windows.Forms.GroupBox
	Public WithEvents _fraBase_14 As System.Windows.Forms.GroupBox
    Public WithEvents _SSTab1_TabPage14 As System.Windows.Forms.TabPage
	Public WithEvents SSTab1 As System.Windows.Forms.TabControl
	Public WithEvents lblCopyRight As System.Windows.Forms.Label
	Public WithEvents lblMsg As System.Windows.Forms.Label
#End Region 
End Class
