Partial Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' The DateTimePicker always holds a DateTime value, even when nothing has been picked.
    ''' WithEvents lets methods on this form handle its events, such as ValueChanged, through
    ''' Handles clauses. Assigning a new control to the field moves those handlers off the old
    ''' control and onto the new one.
    ''' </summary>
    Friend WithEvents dtpForceTransDate As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This field is Public, unlike most fields here, so code in other assemblies that holds a
    ''' frmMain reference can read or set the check box directly. Narrowing it to Friend would limit
    ''' access to this assembly.
    ''' </summary>
    Public WithEvents chkReplaceTransType As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TextBox returns its contents as a String, which is empty rather than Nothing when the user
    ''' has typed nothing.
    ''' </summary>
    Friend WithEvents txtSOClosedStatus As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ToolStripSeparator only draws a divider line between menu entries. It raises no useful
    ''' events and holds no setting.
    ''' </summary>
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SupportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GetIPToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PayForToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeeReleaseNotesFromOurWebSiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeeReleaseNotes As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' NotifyIcon shows an icon in the Windows notification area only while its Visible property is
    ''' True. It is a component, not a control, so it is not in the form's Controls collection.
    ''' </summary>
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents MinimizeToSysTrayToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This check box is also Public, so it can be reached from outside this assembly just like the
    ''' one above.
    ''' </summary>
    Public WithEvents chkSysTray As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The Checked property of a CheckBox is a Boolean. CheckState can also be Indeterminate when
    ''' ThreeState is enabled.
    ''' </summary>
    Public WithEvents chkReplaceCashier As System.Windows.Forms.CheckBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents Label76 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox.SelectedIndex is -1 while no entry is chosen. Any code that reads a store choice
    ''' from these boxes must handle that value before using it as an index.
    ''' </summary>
    Friend WithEvents _cboQBPOSStoreNo_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_0 As System.Windows.Forms.Label
    Friend WithEvents _cboQBPOSStoreNo_1 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_1 As System.Windows.Forms.Label
    Friend WithEvents _cboQBPOSStoreNo_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_2 As System.Windows.Forms.Label
    Friend WithEvents _cboQBPOSStoreNo_3 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_3 As System.Windows.Forms.Label
    Friend WithEvents _cboQBPOSStoreNo_4 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_4 As System.Windows.Forms.Label
    Friend WithEvents _cboQBPOSStoreNo_5 As System.Windows.Forms.ComboBox
    Friend WithEvents _lblQBPOSStoreNo_5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Choosing a ToolStripMenuItem raises its Click event. Because the field is declared
    ''' WithEvents, a handler can bind to it with a Handles clause.
    ''' </summary>
    Friend WithEvents CloseErrTransLogsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CarteCommerceDefaultsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' These check boxes are Public fields, so any holder of a frmMain reference can change their
    ''' Checked state. Doing so raises CheckedChanged just as a user click would.
    ''' </summary>
    Public WithEvents _chks_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_7 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chks_1 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A TabPage is shown only after it has been added to a TabControl's TabPages collection.
    ''' Declaring the field alone makes nothing visible.
    ''' </summary>
    Friend WithEvents TabStore8 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore9 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore10 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore11 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore12 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore13 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore14 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore15 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore16 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore17 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore18 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore19 As System.Windows.Forms.TabPage
    Friend WithEvents TabStore20 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Child entries placed in this item's DropDownItems collection appear as its submenu, and the
    ''' parent item raises its own Click event as well.
    ''' </summary>
    Friend WithEvents TransactionTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByStoreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region
End Class
