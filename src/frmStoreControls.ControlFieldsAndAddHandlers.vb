Partial Class frmStoreControls
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every control field is Public WithEvents, so other code can reach it, and a method with a
    ''' Handles clause on it stays attached even after the field is assigned a new control.
    ''' </summary>
    Public WithEvents cmdTest As System.Windows.Forms.Button
    ''' <summary>
    ''' The digit inside each name pairs a status code text box with the combo box and delete check
    ''' box of the same number, though their declaration order mixes the rows.
    ''' </summary>
    Public WithEvents _fraImportAs_1 As System.Windows.Forms.GroupBox
    Public WithEvents _txtOrderStatusCodesAs1_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType1_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs2_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType2_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chksStatusDelType1_1 As System.Windows.Forms.CheckBox
    Public WithEvents _txtOrderStatusCodesAs3_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType3_1 As System.Windows.Forms.ComboBox
    Public WithEvents _txtOrderStatusCodesAs4_1 As System.Windows.Forms.TextBox
    Public WithEvents _cboStatusAsType4_1 As System.Windows.Forms.ComboBox
    Public WithEvents _chksStatusDelType2_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chksStatusDelType3_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chksStatusDelType4_1 As System.Windows.Forms.CheckBox
    Public WithEvents _lbl_12 As System.Windows.Forms.Label
    Public WithEvents _lbl_11 As System.Windows.Forms.Label
    Public WithEvents _lbl_10 As System.Windows.Forms.Label
    ''' <summary>
    ''' These seven check boxes are separate fields numbered 0 to 6 rather than one array, so code
    ''' touching all of them must name each one.
    ''' </summary>
    Public WithEvents _chkDynaTrnsCMifNegMakePos_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDynaTrnsCMifNegMakePos_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDynaTrnsCMifNegMakePos_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDynaTrnsCMifNegMakePos_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDynaTrnsCMifNegMakePos_4 As System.Windows.Forms.CheckBox
    Public WithEvents lblStoreControls As System.Windows.Forms.Label
    Public WithEvents _chkDynaTrnsCMifNegMakePos_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkDynaTrnsCMifNegMakePos_6 As System.Windows.Forms.CheckBox

    Private Sub AddHandlers()
    End Sub
End Class
