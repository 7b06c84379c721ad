Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Form Variables"
	''' <summary>
	''' TextBox.Text is always a string, so any code that uses this as a rate has to parse it and
	''' handle blank or non-numeric entry itself.
	''' </summary>
	Friend WithEvents txtSalesTaxRate As System.Windows.Forms.TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while no entry is chosen, so code that reads the chosen server
    ''' or company has to expect that case.
    ''' </summary>
    Friend WithEvents cboServers As System.Windows.Forms.ComboBox
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents cboQBPOSCompanies As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' These Public fields reach no further than the Friend ones, because the enclosing class is
    ''' Friend and none of its members can be seen outside the assembly.
    ''' </summary>
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' WithEvents lets a method in this partial class attach to these combos' events through a
    ''' Handles clause, and assigning a new control to the field moves those handlers onto it.
    ''' </summary>
    Public WithEvents cboAccntExpense As System.Windows.Forms.ComboBox
    Public WithEvents cboAccntAsset As System.Windows.Forms.ComboBox
    Public WithEvents cboAccntCOGS As System.Windows.Forms.ComboBox
    Public WithEvents cboAccntIncome As System.Windows.Forms.ComboBox
    Public WithEvents _lbl_50 As System.Windows.Forms.Label
    Public WithEvents _lbl_49 As System.Windows.Forms.Label
    Public WithEvents _lbl_48 As System.Windows.Forms.Label
    Public WithEvents _lbl_47 As System.Windows.Forms.Label
	Friend WithEvents cboDeptNewItem As System.Windows.Forms.ComboBox
	Friend WithEvents lblDept As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents grpItemNamesLookup As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Windows Forms unchecks the other AutoCheck RadioButtons that share a parent when one is
    ''' checked, so among siblings at most one lookup choice is set at a time.
    ''' </summary>
    Friend WithEvents optItemNameLookupItemNo As System.Windows.Forms.RadioButton
    Friend WithEvents optItemNameLookupALU As System.Windows.Forms.RadioButton
    Friend WithEvents optItemNameLookupItemUPC As System.Windows.Forms.RadioButton
    Friend WithEvents optItemNameLookupItemDesc2 As System.Windows.Forms.RadioButton
    Friend WithEvents optItemNameLookupItemDesc1 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Every field here stays Nothing until a control is assigned to it, so touching a control
    ''' before the form's setup has run raises a NullReferenceException.
    ''' </summary>
    Friend WithEvents cmdShowStatus As System.Windows.Forms.Button
    ''' <summary>
    ''' CheckBox.Checked gives a plain Boolean unless ThreeState is turned on, in which case
    ''' CheckState must be read to see the indeterminate state.
    ''' </summary>
    Friend WithEvents chkNextRefNo As System.Windows.Forms.CheckBox
    Friend WithEvents fraStatus As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents _lblStatus_5 As System.Windows.Forms.Label
    Friend WithEvents _lblStatus_4 As System.Windows.Forms.Label
    Friend WithEvents _lblStatus_8 As System.Windows.Forms.Label
    Friend WithEvents _lblStatus_9 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmdDetails As System.Windows.Forms.Button
    Friend WithEvents _lblStatus_7 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents _lblStatus_6 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    ''' <summary>
    ''' These tender options follow the same one-checked-per-parent rule as the lookup buttons, so
    ''' code reading them can take the first checked one as the selection.
    ''' </summary>
    Friend WithEvents optTenderAccnt As System.Windows.Forms.RadioButton
    Friend WithEvents optTenderCash As System.Windows.Forms.RadioButton
    Friend WithEvents optTenderCheck As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' A TextBox accepts any text, so this control enforces no list of allowed card types, and any
    ''' comparison against known names must cope with case and spelling.
    ''' </summary>
    Friend WithEvents txtTenderCreditCardType As System.Windows.Forms.TextBox
#End Region
End Class
