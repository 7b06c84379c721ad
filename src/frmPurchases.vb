Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmPurchases
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A single ToolTip component can hold tip text for any number of controls, so one instance
    ''' serves the whole form. Because the field is Public, code outside the form can also set or
    ''' read tips on this form's controls through it.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' grpPOCreateOnQty, chkPOCreateQOH and txtPOCreateQOH are plain controls rather than array
    ''' members. There is exactly one of each, and handlers bind to them directly instead of through
    ''' an index.
    ''' </summary>
    Friend WithEvents grpPOCreateOnQty As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The three pickers are declared separately, in the order 0, 2, 1. A picker's position in
    ''' dtpPO matches its suffix only if the list is filled in suffix order, not in this declaration
    ''' order.
    ''' </summary>
    Friend WithEvents _dtpPO_0 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpPO_2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents _dtpPO_1 As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' The list is declared without New, so it is Nothing until some code assigns it, and indexing
    ''' it before then throws a NullReferenceException. Because the field is Public, outside code
    ''' can replace the whole list at any time.
    ''' </summary>
    Public dtpPO As List(Of DateTimePicker)
    ''' <summary>
    ''' A Boolean field starts as False and stays False until the form's own code sets it. Being
    ''' Private, it can be changed only from inside this class.
    ''' </summary>
    Private iniRead As Boolean
End Class
