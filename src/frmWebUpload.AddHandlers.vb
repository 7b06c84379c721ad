Imports Newtonsoft.Json.Linq
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports System.Runtime.Serialization.Formatters.Binary
Imports WooCommerceNET.WooCommerce.v2
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports System.Security.Cryptography
Imports NLog
Imports WooCommerceNET.Base
Imports VelmeLor.BigCommerceV3ApiM
Imports VelmeLor.BigCommerceV3ApiM.FieldsAndCriteria
Imports System.Web
Imports Microsoft.CSharp
Imports VelmeLor.BigCommerceV3ApiM.Models


Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    Public WithEvents cboScanItemsBy As System.Windows.Forms.ComboBox
    Public WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' Twenty check boxes with suffixes 0 through 19. Because they are declared WithEvents,
    ''' handlers can also be attached through Handles clauses, not only through AddHandler.
    ''' </summary>
    Public WithEvents _chkUpdateQtyOnly_9 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_8 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_7 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_6 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_5 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_4 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_3 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_2 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_1 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_0 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_19 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_18 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_17 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_16 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_15 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_14 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_13 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_12 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_11 As System.Windows.Forms.CheckBox
    Public WithEvents _chkUpdateQtyOnly_10 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Attaches one shared handler per event to every control in each collection, so each handler
    ''' must tell controls apart by its sender argument. A control added to a collection after this
    ''' runs gets no handler. Running this twice makes every click or drop-down event call its
    ''' handler twice.
    ''' </summary>
    Private Sub AddHandlers()

        Dim h As Integer = 0
        Dim eVN As String = ""
        ' For Each over a collection that is Nothing throws NullReferenceException, so the button
        ' and drop-down collections must be built before this call.
        For Each CMD In Me.cmdDoAddThisStoreItems
            AddHandler CMD.Click, AddressOf Me.cmdDoAddThisStoreItems_Click
        Next
        For Each CMD In Me.cmdDoUpdateThisStoreItems
            AddHandler CMD.Click, AddressOf Me.cmdDoUpdateThisStoreItems_Click
        Next

        ' Each drop-down gets three events. DropDown fires when the list opens, LostFocus fires
        ' when focus leaves, and Validating fires before a focus change is accepted; setting
        ' e.Cancel there keeps focus in the box.
        For Each CBO In Me.cboQtyIfNotPositive
            ' eVN is overwritten on every pass, so after the loop it holds only the last
            ' drop-down's name.
            eVN = CBO.Name
            AddHandler CBO.DropDown, AddressOf Me.cboQtyIfNotPositive_DropDown
            AddHandler CBO.LostFocus, AddressOf Me.cboQtyIfNotPositive_LostFocus
            AddHandler CBO.Validating, AddressOf Me.cboQtyIfNotPositive_Validating
        Next

    End Sub

End Class
