<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmSpecial
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    Friend WithEvents chkPOSXMLDescLenFix As System.Windows.Forms.CheckBox
    Friend WithEvents chkSQLAddTop1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkSQLRemoveWhere As System.Windows.Forms.CheckBox
#End Region 
End Class
