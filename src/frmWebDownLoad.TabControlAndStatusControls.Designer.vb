Partial Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    Public WithEvents _ssTabWebs_TabPage6 As System.Windows.Forms.TabPage
    Public WithEvents ssTabWebs As System.Windows.Forms.TabControl
    Public WithEvents WB As System.Windows.Forms.WebBrowser
    Public WithEvents lblURL As System.Windows.Forms.Label
    Public WithEvents lblMsg As System.Windows.Forms.Label
    Public WithEvents lblCopyRight As System.Windows.Forms.Label
End Class
