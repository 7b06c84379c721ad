#Region "Imports"
Imports Excel = Microsoft.Office.Interop.Excel
Imports DataTable = System.Data.DataTable
Imports System
Imports System.Drawing
Imports System.Collections.Generic
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Web
Imports System.Runtime.Serialization.Json
Imports System.Xml.XPath
Imports Newtonsoft
Imports Newtonsoft.Json
Imports org.phprpc.client.Client
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Core
Imports CT = VelmeLor.CartType
#End Region 'Imports
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the form's non-visual components, such as a ToolTip created against it. It is Nothing
    ''' until assigned. In the standard Windows Forms layout, the form's Dispose override disposes
    ''' this container, so anything added to it is released together with the form rather than on
    ''' its own.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

#Region "Upload All Import To QB screen items"
    Friend WithEvents _cboInventoryCriteriaFld_12 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboInventoryCriteriaOp_11 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboInventoryCriteriaFld_11 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboInventoryCriteriaOp_10 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboInventoryCriteriaFld_10 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' _cboQtyIfNotPositive_ exists for slots 0 to 9 only: slot 0 and slots 4 down to 1 are
    ''' declared here, and 9 down to 5 below. Slots 10 to 19 have no control of this name.
    ''' </summary>
    Friend WithEvents _cboQtyIfNotPositive_0 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_4 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_3 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_2 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents cmdShowCartDefaults As System.Windows.Forms.Button
    Friend WithEvents _cboQtyIfNotPositive_9 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_8 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_7 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_6 As System.Windows.Forms.ComboBox
    Friend WithEvents _cboQtyIfNotPositive_5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtImportCriteriaAll As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboItemQtyUpdateNotFoundErrorLvl As System.Windows.Forms.ComboBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
#End Region
    Friend WithEvents tabItemSettings As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents chkItemQtyBySite As System.Windows.Forms.CheckBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents txtExcludeItemDepts As System.Windows.Forms.TextBox

#Region "Class code and declarations: DoUploadWebWhereAreWe"
    ''' <summary>
    ''' A private String field starts as Nothing. Member calls such as .Length or .Trim on it throw
    ''' a NullReferenceException until something assigns it, while String.IsNullOrEmpty accepts it
    ''' either way.
    ''' </summary>
    Private DoUploadWebWhereAreWe As String
    ''' <summary>
    ''' An array field declared with () starts as Nothing, not as an empty array. UBound or a For
    ''' Each over it throws until an array is assigned; the same holds for StoreCritValsAR.
    ''' </summary>
    Private DepartmentCodesToIgnoreAR() As String
    ''' <summary>
    ''' Public, so other forms can read or replace it. It is Nothing until created with New, and Add
    ''' or Count on it throws before that.
    ''' </summary>
    Public TabPageCollection As Collection
    Private DoVendorQuery As Boolean
    Private iniRead As Boolean
    ''' <summary>
    ''' In VB.NET the As clause applies to every name in the list, so CaptionOrig, sFromDateKW and
    ''' sToDateKW are all String, and all three start as Nothing.
    ''' </summary>
    Private CaptionOrig, sFromDateKW, sToDateKW As String
    Private StoreCritValsAR() As String
    Private AddNotSupported As Boolean
    ''' <summary>
    ''' One As clause covers the whole list, so all five names on this line are Boolean, as are the
    ''' five on the next. All ten start False and read False until code sets one.
    ''' </summary>
    Private DoingUpdateOnlyAny, DoingUpdateOnlyAll, DoingUpdateOnlyCusts, DoingUpdateOnlyItems, DoingUpdateOnlyTrans As Boolean
    Private DoingAddOnlyAny, DoingAddOnlyAll, DoingAddOnlyCusts, DoingAddOnlyItems, DoingAddOnlyTrans As Boolean
#End Region 'Class code and declarations: DoUploadWebWhereAreWe
#Region "Public collections of controls for item operations by store"
    ''' <summary>
    ''' A List of controls stores references, so a control reached through a list entry is the same
    ''' object shown on the form: changing it changes the form, while removing it from the list
    ''' leaves the form untouched. Each list is Nothing until created with New, so Add or indexing
    ''' before that throws, and an index past Count - 1 throws ArgumentOutOfRangeException.
    ''' </summary>
    Public cboInventoryIsQty As List(Of ComboBox)
    Public chkUploadMultiStoreExclude As List(Of CheckBox)
    ''' <summary>
    ''' If each list gets one entry per suffixed control, then lblAddChannel and fraUploadItems hold
    ''' five entries, and cboInventoryIsQty, lblUpdateChannelItems, the two button lists and
    ''' cboQtyIfNotPositive hold ten. The criteria, auto-active and update-only lists hold twenty,
    ''' so a single loop bound cannot serve every list.
    ''' </summary>
    Public lblAddChannel As List(Of Label)
    Public lblUpdateChannelItems As List(Of Label)
    Public chkUpdateAutoActiveItems As List(Of CheckBox)
    Public cmdDoAddThisStoreItems As List(Of Button)
    Public cmdDoUpdateThisStoreItems As List(Of Button)
    Public txtInventoryCriteriaVal As List(Of TextBox)
    ''' <summary>
    ''' System.Windows.Forms.GroupBox is the same type as the other GroupBox fields; spelling out
    ''' the full name changes nothing.
    ''' </summary>
    Public fraUploadItems As List(Of System.Windows.Forms.GroupBox)
    Public cboInventoryCriteriaFld As List(Of ComboBox)
    Public cboInventoryCriteriaOp As List(Of ComboBox)
    Public cboQtyIfNotPositive As List(Of ComboBox)
    Public chkUpdateQtyOnly As List(Of CheckBox)
#End Region 'Public collections of controls for item operations by store
    ''' <summary>
    ''' An Integer that starts at 0 and keeps the last value stored in it for the life of this form
    ''' instance.
    ''' </summary>
    Private OrigWidthQtyIfNeg As Integer
End Class
