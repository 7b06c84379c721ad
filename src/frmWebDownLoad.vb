Option Explicit On
Option Strict On
#If Framework_v461 Then
Imports WooCommerceNET
#End If
Imports System.Collections.Generic
Imports System.Net.Http
Imports System.Web
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Threading
Imports SD = System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' One ToolTip can serve every control on the form, because its text is attached to each
    ''' control separately through SetToolTip. A hint meant for a per-tab control therefore has to
    ''' be set once for each numbered copy of that control.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Click handlers run on the UI thread. While another handler runs a long synchronous loop,
    ''' this button's Click cannot be processed. It gets through only if that loop yields, for
    ''' example through Application.DoEvents, or if the work runs on another thread.
    ''' </summary>
    Friend WithEvents cmdStop As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Checked from code raises CheckedChanged just as a user click does. Code that loads
    ''' saved values into this box, or into any check box here, also runs the handlers attached
    ''' through WithEvents.
    ''' </summary>
    Friend WithEvents chkShowBrowserWindow As System.Windows.Forms.CheckBox
    Friend WithEvents cmdDataBaseReset As System.Windows.Forms.Button
    ''' <summary>
    ''' PerformClick raises Click only when the button can be selected. A button that is disabled or
    ''' hidden ignores a click from code as well as from the user.
    ''' </summary>
    Friend WithEvents cmdGoAndImport As System.Windows.Forms.Button
    Friend WithEvents cmdSaveSettings As System.Windows.Forms.Button
    Friend WithEvents cmdCloseNoImport As System.Windows.Forms.Button
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdReset As System.Windows.Forms.Button
    Friend WithEvents cmdGo As System.Windows.Forms.Button
    ''' <summary>
    ''' MaxLength limits only what the user types. Text assigned from code can be longer, so a
    ''' length limit on this text has to be checked by the code that reads it.
    ''' </summary>
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This label, like every control here, may only be changed on the thread that created it. Code
    ''' on a worker thread, which the imported System.Threading makes easy to start, has to go
    ''' through Invoke or BeginInvoke; otherwise the debugger raises InvalidOperationException for
    ''' the cross-thread call.
    ''' </summary>
    Friend WithEvents lblMsg2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Because the field is declared WithEvents, assigning a different TextBox to it moves every
    ''' Handles-clause handler from the old control to the new one. Assigning Nothing detaches them
    ''' all.
    ''' </summary>
    Friend WithEvents _txtStoreLoginTabsUser2Pwd_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtStoreLoginTabs_0 As System.Windows.Forms.TextBox
    Friend WithEvents _chkStoreLoginActive_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _lbl_33 As System.Windows.Forms.Label
    Friend WithEvents _lbl_32 As System.Windows.Forms.Label
    Friend WithEvents _fraStoreLogin_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' If ThreeState is turned on, Checked reads True for both the checked and the indeterminate
    ''' state. Only CheckState tells the two apart.
    ''' </summary>
    Friend WithEvents _chkStoreInActive_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtResetSQLFile_0 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_0 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileERRSQLStringFFN_0 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileErr_0 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' This check box and the text box beside it are independent controls. Checked can be True
    ''' while the text is blank, and the text keeps its value when the box is cleared. Code that
    ''' acts on the pair has to test both.
    ''' </summary>
    Friend WithEvents _chkSQLFileOK_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileOKSQLStringFFN_0 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_68 As System.Windows.Forms.Label
    Friend WithEvents _lbl_66 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_0 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsErrQLStringFFN_0 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransErr_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransOK_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_0 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_69 As System.Windows.Forms.Label
    Friend WithEvents _lbl_65 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The text is used exactly as typed, so leading and trailing spaces are kept. A prefix typed
    ''' as "W " differs from "W" unless the code that reads it trims it.
    ''' </summary>
    Friend WithEvents _txtTrnsNoPrefix_0 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_1 As System.Windows.Forms.Label
    Friend WithEvents _lbl_0 As System.Windows.Forms.Label
    Friend WithEvents _lblLastOrder_0 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Picker values carry no UTC offset. ToUniversalTime treats a DateTime of Unspecified kind as
    ''' local time and returns it with Kind Utc; calling it again on that result changes nothing.
    ''' For example, 14:00 Unspecified in a UTC+2 zone becomes 12:00 Utc.
    ''' </summary>
    Friend WithEvents _chkLastDateIsGMT_0 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' With AutoCheck, radio buttons are exclusive only among siblings that share a parent control.
    ''' Each tab's option set therefore stays separate from the others as long as it has its own
    ''' parent. Moving the check from one option to another raises CheckedChanged twice: once on the
    ''' button that clears and once on the one that sets.
    ''' </summary>
    Friend WithEvents _optNotSet_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' The ends of this range are strings. Compared as text, "10" sorts before "9" because the
    ''' first characters decide. A numeric range check needs Long or Integer values, which under
    ''' Option Strict On need an explicit conversion such as Long.TryParse. TryParse returns False
    ''' and gives 0 for blank or non-numeric text.
    ''' </summary>
    Friend WithEvents _txtToOrderID_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrderID_0 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_0 As System.Windows.Forms.TextBox
    Friend WithEvents _optLastID_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _optNoParms_0 As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Order numbers here are plain text too. A string compare of "A100" with "A99" decides on the
    ''' third character, so "A100" sorts first. Any ordering that matters has to split off the
    ''' non-numeric part before comparing.
    ''' </summary>
    Friend WithEvents _txtFromOrder_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtLastOrder_0 As System.Windows.Forms.TextBox
    Friend WithEvents _optDateRange_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrder_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _optDownloadItemsOnly_0 As System.Windows.Forms.RadioButton
    Friend WithEvents _Label7_1 As System.Windows.Forms.Label
    Friend WithEvents _Label8_1 As System.Windows.Forms.Label
    Friend WithEvents _Label8_0 As System.Windows.Forms.Label
    Friend WithEvents _Label7_0 As System.Windows.Forms.Label
    ''' <summary>
    ''' Setting Enabled to False on a GroupBox disables every control inside it at once. The
    ''' children's own Enabled values stay True and take effect again when the box is re-enabled.
    ''' </summary>
    Friend WithEvents _fraOrderFilter_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' In a culture that uses a period as decimal separator, CInt on this text rounds half to even:
    ''' "12.5" becomes 12 and "13.5" becomes 14. CInt on blank text throws InvalidCastException.
    ''' Integer.TryParse rejects both decimals and blanks instead of rounding or throwing.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_0 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _Frame1_0 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TabPage cannot be hidden through Visible or Hide, because its tab header stays. Removing
    ''' the page from ssTabWebs.TabPages and inserting it back later is the way to hide it. A page
    ''' held in a field such as this survives the removal.
    ''' </summary>
    Friend WithEvents _ssTabWebs_TabPage0 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each numbered copy is a separate TextBox with its own Text. A change made to one tab's copy
    ''' never reaches the copies on other tabs.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_1 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _optDownloadItemsOnly_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_1 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_1 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_1 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _Label7_3 As System.Windows.Forms.Label
    Friend WithEvents _Label8_3 As System.Windows.Forms.Label
    Friend WithEvents _Label8_2 As System.Windows.Forms.Label
    Friend WithEvents _Label7_2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Disabling this box cascades to its children exactly as on the first tab. The option buttons
    ''' inside stay exclusive only among themselves.
    ''' </summary>
    Friend WithEvents _fraOrderFilter_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_1 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_1 As System.Windows.Forms.Label
    Friend WithEvents _lbl_7 As System.Windows.Forms.Label
    Friend WithEvents _lbl_6 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Text assigned to a single-line TextBox keeps any line breaks it contains but shows them on
    ''' one line. Content pasted with breaks is therefore kept unchanged in Text.
    ''' </summary>
    Friend WithEvents _txtTrnsOKSQLStringFFN_1 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_1 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_5 As System.Windows.Forms.Label
    Friend WithEvents _lbl_4 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_1 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_1 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_3 As System.Windows.Forms.Label
    Friend WithEvents _lbl_2 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_1 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_1 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _Frame1_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _ssTabWebs_TabPage1 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' This field is the same kind of control as _txtLimitRecords_0, so the same conversion rules
    ''' apply. Blank text throws under CInt, and Integer.TryParse returns False.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_2 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _optDownloadItemsOnly_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_2 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_2 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_2 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _fraOrderFilter_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_2 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_2 As System.Windows.Forms.Label
    Friend WithEvents _lbl_13 As System.Windows.Forms.Label
    Friend WithEvents _lbl_12 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' As with the other check boxes, CheckedChanged runs for changes made from code. Loading every
    ''' tab's values in a loop fires the handlers of each tab in turn.
    ''' </summary>
    Friend WithEvents _chkSQLTransOK_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_2 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_11 As System.Windows.Forms.Label
    Friend WithEvents _lbl_10 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_2 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_2 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_9 As System.Windows.Forms.Label
    Friend WithEvents _lbl_8 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_2 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_2 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _Frame1_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _ssTabWebs_TabPage2 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Each tab's copy of this text box is converted on its own. A bad value on one tab does not
    ''' stop the other tabs' values from being read, unless the reading code stops at the first
    ''' exception.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_3 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_7 As System.Windows.Forms.GroupBox
    Friend WithEvents _optDownloadItemsOnly_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_3 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_3 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_3 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _fraOrderFilter_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_3 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_3 As System.Windows.Forms.Label
    Friend WithEvents _lbl_19 As System.Windows.Forms.Label
    Friend WithEvents _lbl_18 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_3 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_3 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_17 As System.Windows.Forms.Label
    Friend WithEvents _lbl_16 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_3 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_3 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_15 As System.Windows.Forms.Label
    Friend WithEvents _lbl_14 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_3 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_3 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _Frame1_6 As System.Windows.Forms.GroupBox
    Friend WithEvents _ssTabWebs_TabPage3 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Another per-tab copy of the limit text box. Its text is independent of the limit text boxes
    ''' on the other tabs.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_4 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_9 As System.Windows.Forms.GroupBox
    Friend WithEvents _optDownloadItemsOnly_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_4 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_4 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_4 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _Label7_9 As System.Windows.Forms.Label
    Friend WithEvents _Label8_9 As System.Windows.Forms.Label
    Friend WithEvents _Label8_8 As System.Windows.Forms.Label
    Friend WithEvents _Label7_8 As System.Windows.Forms.Label
    Friend WithEvents _fraOrderFilter_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_4 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_4 As System.Windows.Forms.Label
    Friend WithEvents _lbl_25 As System.Windows.Forms.Label
    Friend WithEvents _lbl_24 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_4 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_4 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_23 As System.Windows.Forms.Label
    Friend WithEvents _lbl_22 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_4 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_4 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_21 As System.Windows.Forms.Label
    Friend WithEvents _lbl_20 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_4 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_4 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like every CheckBox here, this one reports Checked as a Boolean. With ThreeState off it can
    ''' only move between the two states, whether by a click or by code.
    ''' </summary>
    Friend WithEvents _chkStoreInActive_4 As System.Windows.Forms.CheckBox
    Friend WithEvents _Frame1_8 As System.Windows.Forms.GroupBox
    Friend WithEvents _ssTabWebs_TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents _txtLimitRecords_5 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame1_11 As System.Windows.Forms.GroupBox
    Friend WithEvents _optDownloadItemsOnly_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_5 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_5 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_5 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _Label7_11 As System.Windows.Forms.Label
    Friend WithEvents _Label8_11 As System.Windows.Forms.Label
    Friend WithEvents _Label8_10 As System.Windows.Forms.Label
    Friend WithEvents _Label7_10 As System.Windows.Forms.Label
    Friend WithEvents _fraOrderFilter_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_5 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_5 As System.Windows.Forms.Label
    Friend WithEvents _lbl_31 As System.Windows.Forms.Label
    Friend WithEvents _lbl_30 As System.Windows.Forms.Label
    Friend WithEvents _fraTransIDs_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_5 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_5 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_29 As System.Windows.Forms.Label
    Friend WithEvents _lbl_28 As System.Windows.Forms.Label
    Friend WithEvents _Frame8_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_5 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_5 As System.Windows.Forms.TextBox
    Friend WithEvents _lbl_27 As System.Windows.Forms.Label
    Friend WithEvents _lbl_26 As System.Windows.Forms.Label
    Friend WithEvents _Frame6_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_5 As System.Windows.Forms.TextBox
    Friend WithEvents _Frame2_5 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _Frame1_10 As System.Windows.Forms.GroupBox
    Friend WithEvents _ssTabWebs_TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents _ssTabWebs_TabPage6 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' SelectedIndex is -1 when the control has no pages, so indexing a parallel list with it must
    ''' handle that case. TabPages are numbered from 0. The Selecting event can cancel a change of
    ''' tab before SelectedIndexChanged is raised.
    ''' </summary>
    Friend WithEvents ssTabWebs As System.Windows.Forms.TabControl
    ''' <summary>
    ''' WebBrowser navigation is asynchronous, so Navigate returns before the page has loaded.
    ''' DocumentCompleted can be raised more than once for a page that contains frames. The control
    ''' must live on a single-threaded apartment thread such as the UI thread.
    ''' </summary>
    Friend WithEvents WB As System.Windows.Forms.WebBrowser
    Friend WithEvents lblURL As System.Windows.Forms.Label
    Friend WithEvents lblMsg As System.Windows.Forms.Label
    Friend WithEvents lblCopyRight As System.Windows.Forms.Label
    ''' <summary>
    ''' The four option buttons after this box clear each other only if they share a parent.
    ''' Checking one from code raises CheckedChanged on both the one that sets and the one that
    ''' clears.
    ''' </summary>
    Friend WithEvents fraPVDownloadFilters As System.Windows.Forms.GroupBox
    Friend WithEvents optFirstOrder As System.Windows.Forms.RadioButton
    Friend WithEvents optLatestOrderProcessed As System.Windows.Forms.RadioButton
    Friend WithEvents optOrderDate As System.Windows.Forms.RadioButton
    Friend WithEvents optOrderMonth As System.Windows.Forms.RadioButton
    ''' <summary>
    ''' Assigning a Value outside MinDate to MaxDate throws ArgumentOutOfRangeException. A date read
    ''' from stored settings therefore has to be checked before it is put here.
    ''' </summary>
    Friend WithEvents dtpOrderDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblOrderMonth As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    ''' <summary>
    ''' Like the other buttons, its Click runs on the UI thread. The form stops repainting and
    ''' responding until the handler returns.
    ''' </summary>
    Friend WithEvents cmdTest As System.Windows.Forms.Button
    Friend WithEvents _chkOrderFlagIgnore_0 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_4 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' The fully qualified type keeps this a Windows Forms timer rather than
    ''' System.Threading.Timer, which the Imports also bring in. Its Tick runs on the UI thread only
    ''' while Enabled is True and the message loop is running. A Tick handler cannot overlap itself
    ''' unless it calls Application.DoEvents.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents _chkLastDateIsGMT_1 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkLastDateIsGMT_2 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkLastDateIsGMT_3 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkLastDateIsGMT_4 As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Changing Checked on this box raises CheckedChanged on the UI thread, whether the change
    ''' comes from a user click or from code that restores a saved value.
    ''' </summary>
    Friend WithEvents chkINIRead As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Value always includes a time of day. A picker showing a date may hold 09:30 on that date, so
    ''' a whole-day range test should compare Value.Date values.
    ''' </summary>
    Friend WithEvents _dtpTo_0 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' If ShowCheckBox is on, Value still returns a date while the box is unchecked. Only the
    ''' Checked property tells whether the user left the date unset.
    ''' </summary>
    Friend WithEvents _dtpFrom_0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_5 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The time picker and the date picker next to it each hold a full DateTime. A single moment
    ''' built from them has to take the date part of one and the TimeOfDay of the other, for example
    ''' _dtpFromLast_0.Value.Date plus _dtpFromLastTime_0.Value.TimeOfDay.
    ''' </summary>
    Friend WithEvents _dtpFromLastTime_0 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' The same range rule applies as for every picker. Assigning a DateTime outside MinDate to
    ''' MaxDate throws ArgumentOutOfRangeException instead of clamping the value.
    ''' </summary>
    Friend WithEvents _dtpFromLast_0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLastTime_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLastTime_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLastTime_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLastTime_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLastTime_5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_5 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _ssTabWebs_TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents _ssTabWebs_TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents _ssTabWebs_TabPage9 As System.Windows.Forms.TabPage
    ''' <summary>
    ''' These TabPage fields, like every control field here, are Nothing until something assigns
    ''' them. A page only appears once it has been added to a TabControl's TabPages.
    ''' </summary>
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage12 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage13 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage14 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage15 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage16 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage17 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage18 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage19 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmdShowCartDefaults As System.Windows.Forms.Button
    Friend WithEvents _chkLastDateIsGMT_5 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_5 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This text box is the same kind of control as the earlier limit text boxes, so the same
    ''' conversion rules apply: rounding under CInt, and a False result from Integer.TryParse on
    ''' blank text.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_6 As System.Windows.Forms.TextBox
    Friend WithEvents _fraOrderFilter_6 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkLastDateIsGMT_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _dtpFromLastTime_6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_6 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _optDownloadItemsOnly_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_6 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_6 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_6 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_6 As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_6 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_6 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_6 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_6 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_6 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_6 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_6 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unchecked is the default state for a CheckBox. A value only comes from saved settings if
    ''' code writes it into Checked.
    ''' </summary>
    Friend WithEvents _chkStoreInActive_6 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtLimitRecords_ As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkLastDateIsGMT_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkOrderFlagIgnore_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _dtpFromLastTime_7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_7 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _optDownloadItemsOnly_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _optLastOrder_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _optDateRange_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrder_7 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_7 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrder_7 As System.Windows.Forms.TextBox
    Friend WithEvents _optNoParms_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastID_7 As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton17 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrderID_7 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrderID_7 As System.Windows.Forms.TextBox
    Friend WithEvents _optNotSet_7 As System.Windows.Forms.RadioButton
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_7 As System.Windows.Forms.TextBox
    Friend WithEvents _lblLastOrder_7 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_7 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransOK_ As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransErr_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsErrQLStringFFN_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileOKSQLStringFFN_7 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileOK_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileErr_7 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileERRSQLStringFFN_7 As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_7 As System.Windows.Forms.TextBox
    Friend WithEvents _chkStoreInActive_7 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_8 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileERRSQLStringFFN_8 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileErr_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileOK_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileOKSQLStringFFN_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents GroupBox20 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransErr_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransOK_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox21 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_8 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents _lblLastOrder_8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents _dtpFromLastTime_8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFromLast_8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_8 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_8 As System.Windows.Forms.DateTimePicker
    ''' <summary>
    ''' This check box reports its state like every other here. CheckState tells indeterminate from
    ''' checked only when ThreeState is turned on.
    ''' </summary>
    Friend WithEvents _chkOrderFlagIgnore_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkLastDateIsGMT_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _optNotSet_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtToOrderID_8 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrderID_8 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_8 As System.Windows.Forms.TextBox
    Friend WithEvents _optLastID_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _optNoParms_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrder_8 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_8 As System.Windows.Forms.TextBox
    Friend WithEvents _txtLastOrder_8 As System.Windows.Forms.TextBox
    Friend WithEvents _optDateRange_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrder_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_8 As System.Windows.Forms.CheckBox
    Friend WithEvents _optDownloadItemsOnly_8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A TextBox Text never carries a type. Every numeric use of this limit text needs the explicit
    ''' conversion that Option Strict On requires.
    ''' </summary>
    Friend WithEvents _txtLimitRecords_8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents _chkStoreInActive_9 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtResetSQLFile_9 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtFileERRSQLStringFFN_9 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLFileErr_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLFileOK_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtFileOKSQLStringFFN_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsErrQLStringFFN_9 As System.Windows.Forms.TextBox
    Friend WithEvents _chkSQLTransErr_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkSQLTransOK_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _txtTrnsOKSQLStringFFN_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtTrnsNoPrefix_9 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents _lblLastOrder_9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' This is another time picker. Its Value carries a date as well as the time shown, so code
    ''' that only wants the time should read TimeOfDay.
    ''' </summary>
    Friend WithEvents _dtpFromLastTime_9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker14 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpTo_9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpFrom_9 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _chkOrderFlagIgnore_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _chkLastDateIsGMT_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _optNotSet_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtToOrderID_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtFromOrderID_9 As System.Windows.Forms.TextBox
    Friend WithEvents _optIDRange_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtLastOrderID_9 As System.Windows.Forms.TextBox
    Friend WithEvents _optLastID_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrderDate_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _optNoParms_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _txtFromOrder_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtToOrder_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtLastOrder_9 As System.Windows.Forms.TextBox
    Friend WithEvents _optDateRange_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _optOrderRange_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLastOrder_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _chkValidateOrderNoRange_9 As System.Windows.Forms.CheckBox
    Friend WithEvents _optDownloadItemsOnly_9 As System.Windows.Forms.RadioButton
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents _txtLimitRecords_9 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' WinForms data binding works on properties, so a plain Boolean field cannot be a binding
    ''' target. Nothing keeps this field and chkINIRead.Checked in step; the field starts False and
    ''' changes only when code assigns it.
    ''' </summary>
    Private iniRead As Boolean
    ''' <summary>
    ''' Size is a structure, so assigning it copies width and height. It stays 0 by 0 until
    ''' assigned. A Double ratio taken with one of its dimensions as divisor would then be Infinity
    ''' or NaN rather than raising an error.
    ''' </summary>
    Public LastSize As System.Drawing.Size
    ''' <summary>
    ''' With Integer operands, VB's / operator still gives a Double, while \ truncates: 1024 / 800
    ''' is 1.28 but 1024 \ 800 is 1. Storing a Double in this Integer under Option Strict On needs
    ''' CInt, which rounds half to even, so CInt(2.5) is 2.
    ''' </summary>
    Public ScreenWidthChange As Integer
    Public ScreenHeightChange As Integer
    ''' <summary>
    ''' Double fields start at 0, not 1. A size multiplied by one of these ratios before it is
    ''' assigned becomes 0.
    ''' </summary>
    Public ScreenWidthRatio As Double
    Public ScreenHeightRatio As Double
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection is 1-based, unlike the 0-based TabPages and the List fields
    ''' below, so the same position differs by one between them. Its string keys are
    ''' case-insensitive, and adding an existing key raises ArgumentException. The field is Nothing
    ''' until code creates the collection.
    ''' </summary>
    Public TabPageCollection As Collection
    ''' <summary>
    ''' Any use of this text as a date or a number needs an explicit conversion under Option Strict
    ''' On. CDate reads it in the current culture, so the same text can give different dates on
    ''' machines with different regional settings.
    ''' </summary>
    Public DownloadTimerFrom As String
    '*****************Students Please Ensure all Forms have THE SAME VARIABLE AND PROPERTY NAMES
    Private sFromID As String
    Private bLoggedIn As Boolean
    ''' <summary>
    ''' Short holds -32768 to 32767. With VB's default integer overflow checks, adding 1 at 32767
    ''' throws OverflowException instead of wrapping to -32768.
    ''' </summary>
    Private iMoreCnt As Short
    ''' <summary>
    ''' Boolean fields start False.
    ''' </summary>
    Private bMoreData As Boolean
    Private bMoreOnThisPage As Boolean
    ''' <summary>
    ''' This flag starts False. Setting it does not stop WinForms from raising any event; a handler
    ''' meant to skip its work while the flag is True has to test the flag itself.
    ''' </summary>
    Private WDIgnoreEvents As Boolean

    ''' <summary>
    ''' Strings are immutable, so a caption saved here keeps its text even after the form's Text is
    ''' later changed. It can be written back to restore the caption.
    ''' </summary>
    Private WebDownloadCaptionOrig As String

    '********DEPRECIATED USE SSTABWEBSNAMES() and dtpFrom() in place of following ********************************************
    Public txtTrnsOKSQLStringFFN As List(Of System.Windows.Forms.TextBox) 'Parallels the ssTabWEbs tab strips
    ''' <summary>
    ''' Like every List field here, this one is declared without New, so it is Nothing until code
    ''' assigns a list. Reading Count or an element before then throws NullReferenceException.
    ''' Elements are indexed from 0.
    ''' </summary>
    Public txtTrnsNoPrefix As List(Of System.Windows.Forms.TextBox)
    ''' <summary>
    ''' This is a separate field from txtTrnsErrQLStringFFN below. VB names are case-insensitive,
    ''' but these two differ by a letter, so filling one leaves the other Nothing.
    ''' </summary>
    Public txtTrnsErrQLStringFF As List(Of System.Windows.Forms.TextBox)
    Public txtToOrderID As List(Of System.Windows.Forms.TextBox)
    Public txtToOrder As List(Of System.Windows.Forms.TextBox)
    Public txtStoreLoginTabsUser2Pwd As List(Of System.Windows.Forms.TextBox)
    ''' <summary>
    ''' Tabs to the user field; the User2Pwd list counts tabs to the password field from the same
    ''' starting point.
    ''' </summary>
    Public txtStoreLoginTabs As List(Of System.Windows.Forms.TextBox)
    Public txtResetSQLFile As List(Of System.Windows.Forms.TextBox)
    Public txtLimitRecords As List(Of System.Windows.Forms.TextBox)
    Public txtLastOrderID As List(Of System.Windows.Forms.TextBox)
    Public txtLastOrder As List(Of System.Windows.Forms.TextBox)
    Public txtFromOrder As List(Of System.Windows.Forms.TextBox)
    Public txtFromOrderID As List(Of System.Windows.Forms.TextBox)
    Public txtFileOKSQLStringFFN As List(Of System.Windows.Forms.TextBox)
    Public txtTrnsErrQLStringFFN As List(Of System.Windows.Forms.TextBox)
    Public txtFileERRSQLStringFFN As List(Of System.Windows.Forms.TextBox)
    ''' <summary>
    ''' The list holds references to the live RadioButtons. Setting Checked through an element
    ''' changes the control on its tab and raises that control's CheckedChanged, just as a click
    ''' would.
    ''' </summary>
    Public optOrderRange As List(Of System.Windows.Forms.RadioButton)
    Public optNotSet As List(Of System.Windows.Forms.RadioButton)
    Public optNoParms As List(Of System.Windows.Forms.RadioButton)
    Public optLastOrderDate As List(Of System.Windows.Forms.RadioButton)
    Public optLastOrder As List(Of System.Windows.Forms.RadioButton)
    Public optLastID As List(Of System.Windows.Forms.RadioButton)
    Public optIDRange As List(Of System.Windows.Forms.RadioButton)
    Public optDownloadItemsOnly As List(Of System.Windows.Forms.RadioButton)
    Public optDateRange As List(Of System.Windows.Forms.RadioButton)
    Public lblLastOrder As List(Of System.Windows.Forms.Label)
    Public fraTransIDs As List(Of System.Windows.Forms.GroupBox)
    Public fraStoreLogin As List(Of System.Windows.Forms.GroupBox)
    ''' <summary>
    ''' These list fields are not WithEvents, so no Handles clause can name them. Handling an event
    ''' of a control reached through a list takes AddHandler. Each AddHandler call adds another
    ''' subscription, so calling it twice for the same handler makes that handler run twice per
    ''' event.
    ''' </summary>
    Public fraOrderFilter As List(Of System.Windows.Forms.GroupBox)

    Public chkOrderFlagIgnore As List(Of System.Windows.Forms.CheckBox)
    Public chkLastDateIsGMT As List(Of System.Windows.Forms.CheckBox)
    Public chkStoreLoginActive As List(Of System.Windows.Forms.CheckBox)
    Public chkStoreInActive As List(Of System.Windows.Forms.CheckBox)
    Public chkSQLTransOK As List(Of System.Windows.Forms.CheckBox)
    Public chkSQLTransErr As List(Of System.Windows.Forms.CheckBox)
    Public chkValidateOrderNoRange As List(Of System.Windows.Forms.CheckBox)
    ''' <summary>
    ''' VB identifiers are case-insensitive, so code that spells this field chkSQLFileErr still
    ''' reaches it.
    ''' </summary>
    Public chkSQLFIleErr As List(Of System.Windows.Forms.CheckBox)
    Public chkSQLFileOK As List(Of System.Windows.Forms.CheckBox)
    '*********************************************************************************************************************************

    Public dtpFrom As List(Of System.Windows.Forms.DateTimePicker)

    ''' <summary>
    ''' Like the lists above, this list is Nothing until assigned. Its elements are the live
    ''' pickers, so assigning a Value through the list obeys the same MinDate to MaxDate check as
    ''' assigning it on the control.
    ''' </summary>
    Public dtpTo As List(Of System.Windows.Forms.DateTimePicker)

    ''' <summary>
    ''' The list holds date pickers that each return a full DateTime. When only the calendar day
    ''' counts, code reading them should take .Date so that a stray time part does not shift a
    ''' comparison.
    ''' </summary>
    Public dtpFromLast As List(Of System.Windows.Forms.DateTimePicker)

    ''' <summary>
    ''' The pickers in this list return a full DateTime as well. TimeOfDay gives only the time, from
    ''' 00:00:00 up to just under 24 hours, for combining with a date taken from another picker.
    ''' </summary>
    Public dtpFromLastTime As List(Of System.Windows.Forms.DateTimePicker)

End Class
