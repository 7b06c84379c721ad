Imports System.Web
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports VelmeLor.CommonM
Imports VelmeLor.DearInventory
Imports VelmeLor.QuickbooksC
Imports VelmeLor.ShipWorksM
Imports VelmeLor.YourStoreNameM
Imports AaaTeXAmazonSupportClass
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declares the tray menu items and the lists that group the settings controls by purpose, then
    ''' wires event handlers onto those controls. AddHanders loops through each list and attaches
    ''' one shared handler to every control in it. That handler receives the raising control as its
    ''' sender. The lists are not filled here, so they must be populated before AddHanders runs.
    ''' </summary>
    Friend WithEvents SeeAddendumsToolStripMenuItem As ToolStripMenuItem
    Private WithEvents SysTrayMenu As ContextMenuStrip
    Private WithEvents SysTrayMenuOpen As ToolStripMenuItem
    Private WithEvents SysTrayMenuCloseSave As ToolStripMenuItem
    Private WithEvents SysTrayMenuQuit As ToolStripMenuItem
    Private WithEvents mnuSep1 As ToolStripSeparator
    Private WithEvents mnuDisplayForm As ToolStripMenuItem

    ''' <summary>
    ''' Each list gathers controls of one purpose so they can be wired in a single loop. An empty
    ''' list attaches nothing; a list left as Nothing makes its For Each throw a
    ''' NullReferenceException.
    ''' </summary>
    Public txtPromoCode As List(Of TextBox)
    Public txtTrnsNoPrefix As List(Of TextBox)
    Public txtStoreName As List(Of TextBox)
    Public txtPW As List(Of TextBox)
    Public txtNamePhoneDigits As List(Of TextBox)
    Public txtCartPath As List(Of TextBox)
    Public txtBaseURL As List(Of TextBox)
    Public txtAuthCode As List(Of TextBox)
    Public cboCart As List(Of ComboBox)
    Public chks As List(Of CheckBox)
    Public txtCartID As List(Of TextBox)
    Public txtCurrencyXRate As List(Of TextBox)
    Public txtCartDiscountID As List(Of TextBox)
    Public txtFTPURL As List(Of TextBox)
    Public txtFTPUser As List(Of TextBox)
    Public txtFTPPW As List(Of TextBox)
    Public grpFTPSettings As List(Of GroupBox)
    Public fraOrderStatus As List(Of GroupBox)
    Public cboCashier As List(Of ComboBox)
    Public cboQBPOSStoreNo As List(Of ComboBox)
    Public cboRep As List(Of ComboBox)
    Public cboClass As List(Of ComboBox)
    Public cboCustomerType As List(Of ComboBox)
    Public cboCustomerTerms As List(Of ComboBox)
    Public lblQBPOSStoreNo As List(Of Label)
    Public lblStoreIDPWAuth As List(Of Label)
    Public lblLastOrderDate As List(Of Label)
    Public chkReps As List(Of CheckBox)
    Public chkUseShipIfNoBill As List(Of CheckBox)
    Public chkUseShipAddrIfNoBill As List(Of CheckBox)
    Public chkDontUseNameAsBilAddress1 As List(Of CheckBox)
    Public chkDontUseNameAsShipAddress1 As List(Of CheckBox)
    Public chkCartDiscountIDMatchCase As List(Of CheckBox)
    Public chkCartDiscountIDEntire As List(Of CheckBox)
    Public chkCartDiscountPutItemInDesc As List(Of CheckBox)
    Public optCCExpiredErr As List(Of RadioButton)
    Public optNameEmail As List(Of RadioButton)
    Public optCustFLName As List(Of RadioButton)
    Public optCustLName As List(Of RadioButton)
    Public optCustLFName As List(Of RadioButton)
    Public optCustNamePhone As List(Of RadioButton)
    Public optCustBlankThenEmail As List(Of RadioButton)
    Public optCartDiscInItemType As List(Of RadioButton)
    Public optCartDiscInItemName As List(Of RadioButton)
    Public optCartDiscInItemDesc As List(Of RadioButton)
    Public optCartDiscInField As List(Of RadioButton)

    ''' <summary>
    ''' Every call adds handlers without removing any, so calling it twice would make each handler
    ''' fire twice per event.
    ''' </summary>
    Private Sub AddHanders()
        For Each CHK In chks
            AddHandler CHK.CheckStateChanged, AddressOf chks_CheckStateChanged
        Next

        For Each TXT In txtAuthCode
            AddHandler TXT.DoubleClick, AddressOf txtAuthCode_DoubleClick
        Next

        For Each TXT In txtAuthCode
            AddHandler TXT.Validating, AddressOf txtAuthCode_Validating
        Next

        For Each TXT In txtTrnsNoPrefix
            AddHandler TXT.Validating, AddressOf txtTrnsNoPrefix_TextChanged
        Next

        For Each TXT In txtStoreName
            AddHandler TXT.Validating, AddressOf txtStoreName_Validating
        Next

        For Each TXT In txtCartPath
            AddHandler TXT.Validating, AddressOf txtCartPath_Validating
        Next

        For Each TXT In txtNamePhoneDigits
            AddHandler TXT.Validating, AddressOf txtNamePhoneDigits_Validating
        Next

        For Each TXT In txtPW
            AddHandler TXT.Validating, AddressOf txtPW_Validating
        Next

        ' Once attached, this handler also runs when code sets SelectedIndex, not only when the
        ' user picks an item.
        For Each CBO In cboCart
            AddHandler CBO.SelectedIndexChanged, AddressOf cboCart_SelectedIndexChanged
        Next

        For Each TXT In txtPromoCode
            AddHandler TXT.Validating, AddressOf txtPromoCode_Validating
        Next

        ' Base URL boxes get only a double-click handler; no validation handler is attached to
        ' them here.
        For Each TXT In txtBaseURL
            AddHandler TXT.DoubleClick, AddressOf txtBaseURL_DoubleClick
        Next

    End Sub

End Class
