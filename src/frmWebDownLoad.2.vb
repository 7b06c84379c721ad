Imports System.Runtime

Imports VelmeLor.CommonM
Imports VelmeLor.WebAPI
Imports VelmeLor.CartM
Imports VelmeLor.GlobalsM


Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the controls for the store with index 9 and wires shared event handlers to every
    ''' per-store control collection. AddHandlers loops over each collection and attaches one
    ''' handler per event, so a single validation or selection routine serves the matching control
    ''' of every store. It must run after the collections are filled, or the loops find nothing to
    ''' wire. If it runs twice, each event reaches its handler twice, because AddHandler does not
    ''' check for an existing subscription.
    ''' </summary>
    Public WithEvents Label43 As Label
    Public WithEvents GroupBox23 As GroupBox
    Public WithEvents _txtLimitRecords_8 As TextBox
    Public WithEvents GroupBox24 As GroupBox
    Public WithEvents _chkStoreInActive_9 As CheckBox
    Public WithEvents GroupBox26 As GroupBox
    Public WithEvents _txtResetSQLFile_9 As TextBox
    Public WithEvents GroupBox27 As GroupBox
    Public WithEvents _txtFileERRSQLStringFFN_9 As TextBox
    Public WithEvents _chkSQLFileErr_9 As CheckBox
    Public WithEvents _chkSQLFileOK_9 As CheckBox
    Public WithEvents _txtFileOKSQLStringFFN_9 As TextBox
    Public WithEvents Label46 As Label
    Public WithEvents Label47 As Label
    Public WithEvents GroupBox28 As GroupBox
    Public WithEvents _txtTrnsErrQLStringFFN_9 As TextBox
    Public WithEvents _chkSQLTransErr_9 As CheckBox
    Public WithEvents _chkSQLTransOK_9 As CheckBox
    Public WithEvents _txtTrnsOKSQLStringFFN_9 As TextBox
    Public WithEvents Label48 As Label
    Public WithEvents Label49 As Label
    Public WithEvents GroupBox29 As GroupBox
    Public WithEvents _txtTrnsNoPrefix_9 As TextBox
    Public WithEvents Label50 As Label
    Public WithEvents Label51 As Label
    Public WithEvents _lblLastOrder_9 As Label
    Public WithEvents GroupBox30 As GroupBox
    ''' <summary>
    ''' These pickers are Friend rather than Public like the other controls, so code outside this
    ''' assembly cannot reach them.
    ''' </summary>
    Friend WithEvents _dtpFromLastTime_9 As DateTimePicker
    Friend WithEvents DateTimePicker14 As DateTimePicker
    Friend WithEvents _dtpTo_9 As DateTimePicker
    Friend WithEvents _dtpFrom_9 As DateTimePicker
    Public WithEvents _chkOrderFlagIgnore_9 As CheckBox
    Public WithEvents _chkLastDateIsGMT_9 As CheckBox
    Public WithEvents _optNotSet_9 As RadioButton
    Public WithEvents _txtToOrderID_9 As TextBox
    Public WithEvents _txtFromOrderID_9 As TextBox
    Public WithEvents _optIDRange_9 As RadioButton
    Public WithEvents _txtLastOrderID_9 As TextBox
    Public WithEvents _optLastID_9 As RadioButton
    Public WithEvents _optLastOrderDate_9 As RadioButton
    Public WithEvents _optNoParms_9 As RadioButton
    Public WithEvents _txtFromOrder_9 As TextBox
    Public WithEvents _txtToOrder_9 As TextBox
    Public WithEvents _txtLastOrder_9 As TextBox
    Public WithEvents _optDateRange_9 As RadioButton
    Public WithEvents _optOrderRange_9 As RadioButton
    Public WithEvents _optLastOrder_9 As RadioButton
    Public WithEvents _chkValidateOrderNoRange_9 As CheckBox
    Public WithEvents _optDownloadItemsOnly_9 As RadioButton
    Public WithEvents Label53 As Label
    Public WithEvents Label54 As Label
    Public WithEvents Label55 As Label
    Public WithEvents Label56 As Label
    Public WithEvents GroupBox31 As GroupBox
    Public WithEvents _txtLimitRecords_9 As TextBox

    ''' <summary>
    ''' Handlers are attached at runtime instead of through Handles clauses because the targets are
    ''' collections with one control per store. Each loop variable takes its type from the
    ''' collection's element type.
    ''' </summary>
    Private Sub AddHandlers()

        ' Validating fires as focus leaves the box and before it is lost, so the handler can
        ' reject the value by setting e.Cancel and keep focus in place.
        For Each TXT In txtResetSQLFile
            AddHandler TXT.Validating, AddressOf txtResetSQLFile_Validating
        Next

        For Each TXT In txtStoreLoginTabsUser2Pwd
            AddHandler TXT.Validating, AddressOf txtStoreLoginTabsUser2Pwd_Validating
        Next

        ' Unlike Validating, TextChanged fires on every keystroke. It also fires whenever code
        ' assigns Text, including while saved settings are loaded into the box.
        For Each TXT In txtTrnsNoPrefix
            AddHandler TXT.TextChanged, AddressOf txtTrnsNoPrefix_TextChanged
        Next

        For Each TXT In txtStoreLoginTabs
            AddHandler TXT.Validating, AddressOf txtStoreLoginTabs_Validating
        Next

        For Each TXT In txtTrnsOKSQLStringFFN
            AddHandler TXT.Validating, AddressOf txtTrnsOKSQLStringFFN_Validating
        Next

        For Each TXT In txtLimitRecords
            AddHandler TXT.Validating, AddressOf txtLimitRecords_Validating
        Next

        For Each TXT In txtLastOrder
            AddHandler TXT.Validating, AddressOf txtLastOrder_Validating
        Next

        For Each TXT In txtFromOrder
            AddHandler TXT.Validating, AddressOf txtFromOrder_Validating
        Next

        ' CheckedChanged fires for the button being checked and for the one being unchecked. For
        ' example, switching a store from last order date to order range raises
        ' optLastOrderDate_CheckedChanged and optOrderRange_CheckedChanged, once each.
        For Each OPT In optLastOrderDate
            AddHandler OPT.CheckedChanged, AddressOf optLastOrderDate_CheckedChanged
        Next

        For Each OPT In optOrderRange
            AddHandler OPT.CheckedChanged, AddressOf optOrderRange_CheckedChanged
        Next

        For Each OPT In optLastOrder
            AddHandler OPT.CheckedChanged, AddressOf optLastOrder_CheckedChanged
        Next

        For Each OPT In optLastID
            AddHandler OPT.CheckedChanged, AddressOf optLastID_CheckedChanged
        Next

        For Each OPT In optIDRange
            AddHandler OPT.CheckedChanged, AddressOf optIDRange_CheckedChanged
        Next

        For Each OPT In optDateRange
            AddHandler OPT.CheckedChanged, AddressOf optDateRange_CheckedChanged
        Next


        ' CheckStateChanged follows the CheckState property. It also fires on a move between
        ' Checked and Indeterminate, which leaves Checked true and so raises no CheckedChanged.
        For Each CHK In chkSQLTransOK
            AddHandler CHK.CheckStateChanged, AddressOf chkSQLTransOK_CheckStateChanged
        Next


    End Sub

End Class
