<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmStoresAdvanced
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' ToolTip1 is Public while the controls below are Friend. Because the class itself is Friend,
    ''' neither is reachable from outside the assembly. It is not declared WithEvents, so no Handles
    ''' clause can bind to its events; any handler for it has to be attached with AddHandler.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip

    ''' <summary>
    ''' txtOptionRemoveChars and txtOptionRemoveCharsListOf are two separate fields of the same
    ''' type. Filling one leaves the other Nothing, and each can point to a different list.
    ''' </summary>
    Public txtOptionRemoveChars As List(Of TextBox)
    ''' <summary>
    ''' None of the list fields has an initializer, so each is Nothing until a New List is assigned.
    ''' Indexing or calling Add before that throws NullReferenceException.
    ''' </summary>
    Public txtStoreTimeDiff As List(Of TextBox)
    ''' <summary>
    ''' The list fields named with ListOf hold Windows Forms controls, not their values. Reading an
    ''' element gives the live control, so setting Text through it changes the control on screen.
    ''' </summary>
    Public cboOptionsSeparatorListOf As List(Of ComboBox)
    Public cboOptionsNameSeparatorListOf As List(Of ComboBox)
    Public txtOptionRemoveCharsListOf As List(Of TextBox)
    ''' <summary>
    ''' txtAttributeFieldNoListOf and txtSizeFieldNoListOf pair with text boxes that exist for
    ''' indexes 0 to 8. Their elements are TextBox references, and numbers must be parsed from Text.
    ''' </summary>
    Public txtAttributeFieldNoListOf As List(Of TextBox)
    Public txtSizeFieldNoListOf As List(Of TextBox)
    ''' <summary>
    ''' Dim at class level makes iniRead Private. It starts False on every new instance of the form
    ''' and is not shared between instances.
    ''' </summary>
    Dim iniRead As Boolean

    ''' <summary>
    ''' txtStoreOTClassExtra1 and txtStoreOTClassExtra2 share a name pattern with text boxes for
    ''' indexes 0 to 8. Their radio lists below use the "Other" names, which match controls for
    ''' indexes 0 to 5 only.
    ''' </summary>
    Public txtStoreOTClassExtra1 As List(Of TextBox)
    Public txtStoreOTClassExtra2 As List(Of TextBox)
    ''' <summary>
    ''' Each list element is a TextBox reference. Removing an element drops it from the list but
    ''' leaves the control on the form.
    ''' </summary>
    Public txtS As List(Of TextBox)
    ''' <summary>
    ''' txtRowDLM pairs with text boxes for indexes 0 to 8 only, fewer than the fifteen tabs.
    ''' </summary>
    Public txtRowDLM As List(Of TextBox)
    Public txtCartTaxItem As List(Of TextBox)
    Public txtCartShippingItem As List(Of TextBox)
    ''' <summary>
    ''' txtStatusNotDone and txtStatusDone are independent lists. Code that reads the same position
    ''' from both relies on both lists being filled in the same index order.
    ''' </summary>
    Public txtStatusNotDone As List(Of TextBox)
    Public txtStatusDone As List(Of TextBox)
    Public txtSizeNames As List(Of TextBox)
    Public txtAttrNames As List(Of TextBox)
    ''' <summary>
    ''' The four "Other" radio lists match names that exist for indexes 0 to 5. The index 6 to 8
    ''' buttons use names without "Other".
    ''' </summary>
    Public optStoreOTClassExtraOtherDisc1 As List(Of RadioButton)
    Public optStoreOTClassExtraOtherDisc2 As List(Of RadioButton)
    Public optStoreOTClassExtraOtherChg1 As List(Of RadioButton)
    Public optStoreOTClassExtraOtherChg2 As List(Of RadioButton)
    ''' <summary>
    ''' The four optDiscAre* lists match radio buttons for all fifteen indexes, 0 to 14. Within one
    ''' index at most one of the four can be checked, provided they share a container.
    ''' </summary>
    Public optDiscArePCLetQBCalcSubtotal As List(Of RadioButton)
    Public optDiscArePCLetQBCalc As List(Of RadioButton)
    Public optDiscArePCButCalcAmt As List(Of RadioButton)
    Public optDiscAreAmts As List(Of RadioButton)

    ''' <summary>
    ''' chkStoreTimeIsGMT is a list of CheckBoxes. Checked gives a Boolean, and CheckState has a
    ''' third value, Indeterminate, when ThreeState is enabled.
    ''' </summary>
    Public chkStoreTimeIsGMT As List(Of CheckBox)
    ''' <summary>
    ''' lstOptsStore pairs with the ten CheckedListBoxes indexed 0 to 9, more than the nine option
    ''' groups.
    ''' </summary>
    Public lstOptsStore As List(Of CheckedListBox)
    ''' <summary>
    ''' fraBase matches group boxes for indexes 0 to 14. fraOTClasses1 and fraOTClasses2 match group
    ''' boxes for indexes 0 to 5, and the index 6 to 8 OT class boxes use GroupBox names instead.
    ''' </summary>
    Public fraBase As List(Of GroupBox)
    Public fraOTClasses1 As List(Of GroupBox)
    Public fraOTClasses2 As List(Of GroupBox)

    ''' <summary>
    ''' txtCartDiscountItem and txtCartPaymentItem match text boxes for indexes 0 to 7 only.
    ''' </summary>
    Public txtCartDiscountItem As List(Of TextBox)
    Public txtCartPaymentItem As List(Of TextBox)

    ''' <summary>
    ''' pnlUploadMultiStore and grpUploadMultiStore use fully qualified types but are the same
    ''' Windows Forms Panel and GroupBox types as the fields above.
    ''' </summary>
    Public pnlUploadMultiStore As List(Of System.Windows.Forms.Panel)
    Public grpUploadMultiStore As List(Of System.Windows.Forms.GroupBox)
    ''' <summary>
    ''' chkUploadMultiStoreExclQOH stands apart from the twenty numbered lists below, so handling
    ''' every exclude option means covering 21 lists.
    ''' </summary>
    Public chkUploadMultiStoreExclQOH As List(Of System.Windows.Forms.CheckBox)
    ''' <summary>
    ''' One list per numbered exclude checkbox, Exclude0 to Exclude19. For example, the control for
    ''' field 12 at index 3 is named _chkUploadMultiStoreExclude12_3, and the matching list is
    ''' chkUploadMultiStoreExclude12.
    ''' </summary>
    Public chkUploadMultiStoreExclude0 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude1 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude2 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude3 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude4 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude5 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude6 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude7 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude8 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude9 As List(Of System.Windows.Forms.CheckBox)
    ''' <summary>
    ''' Exclude10 to Exclude19 follow the same pattern. Each is a separate list, and none is created
    ''' here.
    ''' </summary>
    Public chkUploadMultiStoreExclude10 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude11 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude12 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude13 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude14 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude15 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude16 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude17 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude18 As List(Of System.Windows.Forms.CheckBox)
    Public chkUploadMultiStoreExclude19 As List(Of System.Windows.Forms.CheckBox)

    ''' <summary>
    ''' FormLoaded is Public, unlike iniRead, and starts False on each new instance of the form.
    ''' Setting it is left to whatever code runs when the form loads.
    ''' </summary>
    Public FormLoaded As Boolean
End Class
