Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Newtonsoft.Json
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class frmSettings
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'UPGRADE_NOTE: Begin IDE-managed Code
	Private components As System.ComponentModel.IContainer
	''' <summary>
	''' Holds the settings screen's controls and the working fields that its event code shares. Each
	''' control is a Friend WithEvents field, so any Handles clause in the class stays attached to
	''' whatever instance the field holds; assigning a new control re-hooks those handlers and
	''' assigning Nothing unhooks them. Numbered controls such as _cboTaxCode_0 to _cboTaxCode_5 sit
	''' beside VB6 compatibility array objects such as cboTaxCode, which can address controls by an
	''' integer index. The plain fields at the end hold resize measurements, transaction state and
	''' typed lists, and they stay Nothing or zero until code assigns them. With Option Strict Off,
	''' members of these controls may also be reached through late binding.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents cboTaxCodeTaxed As System.Windows.Forms.ComboBox
	'UPGRADE_NOTE: End of Dim statements
#End Region

    ''' <summary>
    ''' Size is a value type, so assigning it to LastSize copies it. Until it is assigned it is 0 by
    ''' 0, and a ratio taken against it before then would divide by zero; in VB the / operator
    ''' returns a Double and gives Infinity or NaN there rather than raising an error.
    ''' </summary>
    Public LastSize As System.Drawing.Size
    Public ScreenWidthChange As Integer
    Public ScreenHeightChange As Integer
    ''' <summary>
    ''' The width and height ratios are Doubles, so they can hold fractional scale factors, while
    ''' the change fields are Integers and hold whole-pixel differences.
    ''' </summary>
    Public ScreenWidthRatio As Double
    Public ScreenHeightRatio As Double
    ''' <summary>
    ''' WhichTrans is declared with Dim at class level, which makes it private. A String field is
    ''' Nothing until assigned, and in VB the = operator treats Nothing as equal to "".
    ''' </summary>
    Dim WhichTrans As String
    ''' <summary>
    ''' TheLineAdd is typed as the ISalesReceiptItemAdd interface from Interop.qbposfc4, and it is
    ''' Nothing until code assigns an object to it.
    ''' </summary>
    Dim TheLineAdd As Interop.qbposfc4.ISalesReceiptItemAdd
    ''' <summary>
    ''' iNoOfTrans is a Short, so it holds at most 32767. VB checks integer overflow by default, so
    ''' going past that limit raises an OverflowException instead of wrapping around.
    ''' </summary>
    Dim iNoOfTrans As Short
    ''' <summary>
    ''' A Microsoft.VisualBasic.Collection is indexed from 1, not 0. Its string keys are
    ''' case-insensitive, and adding a key that is already present throws ArgumentException.
    ''' </summary>
    Public TabPageCollection As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' This private Boolean starts as False, and it is separate from the chkIniRead CheckBox.
    ''' </summary>
    Dim iniRead As Boolean
    ''' <summary>
    ''' These List fields are declared without New, so each is Nothing until code creates it, and
    ''' any use before then throws NullReferenceException. They are not WithEvents, so no Handles
    ''' clause can attach to them.
    ''' </summary>
    Public optSKUCheck As List(Of RadioButton)
    Public txtItemCustomizationSuffixes As List(Of TextBox)
    Public cboCartAmazonFilterTypes As List(Of ComboBox)
    Public cboCartAmazonFilterFulFil As List(Of ComboBox)
    ''' <summary>
    ''' optTaxesNewCust can gather the eight _optTaxesNewCust_ buttons. Because List indices are
    ''' zero-based, a position in the list equals a button's suffix only when the buttons are added
    ''' in suffix order 0 to 7.
    ''' </summary>
    Public optTaxesNewCust As List(Of RadioButton)

End Class
