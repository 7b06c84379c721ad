<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmStoreControls
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the controls of a store settings form in which one block of status, document-type,
    ''' template and store-number controls repeats per tab, each copy marked by a trailing _N suffix
    ''' from 0 to 14, matching the tab pages _SSTab1_TabPage0 to _SSTab1_TabPage14. Each control can
    ''' be reached in two ways: through its own WithEvents field, which Handles clauses can bind to,
    ''' and through the Public List fields at the end, each of which gathers one role across all
    ''' blocks. Those lists, the Collection and this components container are reference fields, so
    ''' they stay Nothing until assigned and must be built before any code reads them.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' ToolTip1 is declared Public, but frmStoreControls is Friend, so it can still be used only
    ''' inside the same assembly; the Public lists below have the same limit. It is not WithEvents,
    ''' so no Handles clause can attach to its events.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' iniRead is a Private Boolean, so it is False until code in this class sets it, and nothing
    ''' outside the class can read it.
    ''' </summary>
    Private iniRead As Boolean
    ''' <summary>
    ''' The untyped Collection is Microsoft.VisualBasic.Collection, whose Item indexes start at 1,
    ''' unlike the zero-based Lists below. If pages are added in suffix order, block 0 is Item(1)
    ''' and block 14 is Item(15). Items come back as Object and need a cast before TabPage members
    ''' can be used.
    ''' </summary>
    Public TabPageCollection As Collection
    ''' <summary>
    ''' The lists are plain fields, not WithEvents, so Handles clauses cannot name their elements,
    ''' and events on a control reached through a list need AddHandler. If this list is filled from
    ''' the seven check boxes above, valid indexes are 0 to 6, and index 7 or higher raises
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Public chkDynaTrnsCMifNegMakePos As List(Of CheckBox)
    ''' <summary>
    ''' These are four parallel lists, one per status-as row. When each is filled in suffix order,
    ''' the same index in all four points at the same block, so index 5 reaches
    ''' _chksStatusDelType1_5 through _chksStatusDelType4_5.
    ''' </summary>
    Public chksStatusDelType1 As List(Of CheckBox)
    Public chksStatusDelType2 As List(Of CheckBox)
    Public chksStatusDelType3 As List(Of CheckBox)
    Public chksStatusDelType4 As List(Of CheckBox)
    ''' <summary>
    ''' When filled in suffix order, index n of this list is the check box that sits beside block
    ''' n's CF option and combo.
    ''' </summary>
    Public chkCFCustStoreSpNumUpdCust As List(Of CheckBox)
    Public chkStatusIgnoreIfBlank As List(Of CheckBox)
    ''' <summary>
    ''' The text box lists follow the same row and block scheme as the check boxes: the row digit
    ''' picks the list and the suffix gives the index. The pending code boxes and the template
    ''' combos have no list field, so they are reached by name.
    ''' </summary>
    Public txtOrderStatusCodesAs1 As List(Of TextBox)
    Public txtOrderStatusCodesAs2 As List(Of TextBox)
    Public txtOrderStatusCodesAs3 As List(Of TextBox)
    Public txtOrderStatusCodesAs4 As List(Of TextBox)
    Public txtOrderStatusCodesAccept As List(Of TextBox)
    Public txtStoreSpNumRefNo As List(Of TextBox)
    Public txtOrderStatusCodesIgnore As List(Of TextBox)
    ''' <summary>
    ''' The three store-number radio lists have to be filled in the same block order, because the
    ''' mode for block n is read by checking index n in optStoreSpNumNone, optStoreSpNumRefNo and
    ''' optStoreSpNumCF together.
    ''' </summary>
    Public optStoreSpNumCF As List(Of RadioButton)
    Public optStoreSpNumNone As List(Of RadioButton)
    ''' <summary>
    ''' Unlike the other per-block lists, this one holds two radios per block, so when it is filled
    ''' in suffix order it has 30 entries. Block n's pair is at 2n and 2n+1, and using a plain block
    ''' index here would read the wrong block.
    ''' </summary>
    Public optUseStatus As List(Of RadioButton)
    Public optStoreSpNumRefNo As List(Of RadioButton)
    ''' <summary>
    ''' A ComboBox reports SelectedIndex -1 and SelectedItem Nothing when nothing is selected, so
    ''' code reading these lists has to allow for an empty choice before converting it to a setting.
    ''' </summary>
    Public cboCFCustStoreSpNum As List(Of ComboBox)
    Public cboStatusAsType1 As List(Of ComboBox)
    Public cboStatusAsType2 As List(Of ComboBox)
    Public cboStatusAsType3 As List(Of ComboBox)
    Public cboStatusAsType4 As List(Of ComboBox)
    Public cboCFCustOrderID As List(Of ComboBox)
    ''' <summary>
    ''' Holding the base, import-as and order-status group boxes as lists lets one index switch a
    ''' whole section of a block. For example, setting fraImportAs(3).Enabled to False disables
    ''' every status-as row in block 3 at once.
    ''' </summary>
    Public fraBase As List(Of GroupBox)
    Public fraImportAs As List(Of GroupBox)
    Public fraOrderStatus As List(Of GroupBox)
    ''' <summary>
    ''' Like the lists above, this is Nothing until assigned. Once filled in suffix order, it gives
    ''' the min-digits label of each block at that block's index.
    ''' </summary>
    Public lblStoreSpNumMinDigits As List(Of Label)
End Class
