Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    Public WithEvents txtSpecNextInstall2 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSpecNextInstall1 As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSalesTaxState As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtWords As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtPickFldOrder As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtReplaceFnd As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtReplaceWithBlank As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSpecialProcessingIncr As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Public WithEvents txtSpecialValue As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
End Class
