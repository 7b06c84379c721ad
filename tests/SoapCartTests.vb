Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports VelmeLor

''' <summary>
''' The jobs of Magento{API}, 3DCart{API} and ChannelAdvisors, run from the program's own buttons and
''' routines against the cart stand-in server (CartServerRun; api.channeladvisor.com and the Magento
''' store's host answered over https as the run maps them), and a second one on port 80 for 3dcart's
''' fixed plain-http address, http://api.3dcart.com/cart.asmx, on the same data folder.
''' </summary>
<Collection("Program")>
Public Class SoapCartTests
    Private Shared Server80 As Process

    Public Sub New()
        ProgramRun.Start()
        CartServerRun.Start()
        If Server80 Is Nothing Then
            Dim Exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "CartServer", "bin", "Debug", "net48", "CartServer.exe"))
            Server80 = Process.Start(New ProcessStartInfo("mono", """" & Exe & """ --port 80 --host api.3dcart.com --data """ & CartServerRun.DataDir & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() If Not Server80.HasExited Then Server80.Kill()
            Assert.StartsWith("CartServer listening", Server80.StandardOutput.ReadLine())
        End If
        SyncLock ProgramRun.Messages
            For Each Rule In {"Initial Cart set, program must restart", "Restore defaults to change of carts"}
                If Not ProgramRun.Answers.Any(Function(a) a.Key = Rule) Then ProgramRun.Answers.Add(New KeyValuePair(Of String, String)(Rule, "No"))
            Next
        End SyncLock
    End Sub

    Private Shared Sub ServerRecords(pCollection As String, pCart As String, pRecords As String)
        CartServerRun.Write(pCollection, pCart, JArray.Parse(pRecords))
    End Sub

    Private Shared Function ServerRecord(pCollection As String, pCart As String, pField As String, pValue As String) As JObject
        Return CartServerRun.Records(pCollection, pCart).OfType(Of JObject).First(Function(r) r(pField).ToString = pValue)
    End Function

    Private Shared Function ProdFile(pName As String) As String
        Return Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", pName)
    End Function

    ''' <summary>
    ''' Sets interface 1 up as the user does on its tab: the cart chosen in its combo, its name, base
    ''' URL, cart ID, password and authorization code (each through its box's Validating handler), no
    ''' sales tax; then selects it as the current interface, which sets the cart up.
    ''' </summary>
    Private Shared Sub UseStore(pCart As String, pName As String, Optional pBaseURL As String = "", Optional pCartID As String = "", Optional pPassword As String = "", Optional pAuthCode As String = "")
        ProgramRun.OnUi(Sub()
                            Dim F = aaaBase.FormMain
                            aaaBase.FormSettings.chkTaxNone.Checked = True
                            F.chkAddCust.Checked = True
                            F.chkAddItem.Checked = False
                            F.optSalesReceipt.Checked = True
                            F.optCustLastAndFirst(0).Checked = True
                            aaaBase.ThisStoreNdx = 0
                            F.cboCart(0).SelectedIndex = F.cboCart(0).Items.IndexOf(pCart)
                            F.txtStoreName(0).Text = pName
                            F.txtBaseURL(0).Text = pBaseURL
                            F.txtCartID(0).Text = pCartID
                            F.txtPW(0).Text = pPassword
                            If pPassword <> "" Then aaaBase.DoTxtPW(0)
                            F.txtAuthCode(0).Text = pAuthCode
                            aaaBase.DoAuthCodeValidate(0)
                            F.FillStoreCurrent()
                            F.cboStoreCurrent.SelectedIndex = 0
                            F.CartSetup(pCart, False, "")
                        End Sub)
    End Sub

    ''' <summary>
    ''' File > Download on the main window (the handler of Download Orders, which CartSetup may leave
    ''' disabled); once the download dialog shows, runs pSteps in it and closes it without importing if
    ''' pSteps left it open. Waits until the main window's download has returned.
    ''' </summary>
    Private Shared Sub InDownloadDialog(pSteps As Action(Of frmWebDownLoad))
        Dim Done As New ManualResetEventSlim
        ProgramRun.OnUi(Sub() aaaBase.FormMain.BeginInvoke(Sub()
                                                                 Try
                                                                     aaaBase.FormMain.mnuDownload_Click(aaaBase.FormMain.mnuDownload, EventArgs.Empty)
                                                                 Finally
                                                                     Done.Set()
                                                                 End Try
                                                             End Sub))
        Dim Limit = Date.Now.AddMinutes(2)
        While Not ProgramRun.OnUi(Function() aaaBase.FormWebDownload.Visible) AndAlso Not Done.IsSet AndAlso Date.Now < Limit
            Thread.Sleep(200)
        End While
        Assert.False(Done.IsSet, "the download dialog did not show: " & String.Join(" | ", ProgramRun.Messages.Skip(ProgramRun.Messages.Count - 5)))
        ProgramRun.OnUi(Sub()
                            pSteps(aaaBase.FormWebDownload)
                            If aaaBase.FormWebDownload.Visible Then Click(aaaBase.FormWebDownload.cmdCloseNoImport)
                        End Sub)
        Assert.True(Done.Wait(TimeSpan.FromMinutes(5)), "the download did not return: " & String.Join(" | ", Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).Select(Function(f) f.GetType().Name & ":" & f.Text)) & " || " & String.Join(" | ", ProgramRun.Messages.Skip(ProgramRun.Messages.Count - 5)))
    End Sub

    ''' <summary>In the download dialog, the orders since ten days ago (Last Order Date), then DownLoad and Import.</summary>
    Private Shared Sub ImportTheOrdersOfTheLastTenDays()
        InDownloadDialog(Sub(W)
                             W.optLastOrderDate(0).Checked = True
                             W.dtpFromLast(0).Value = Today.AddDays(-10)
                             Click(W.cmdGoAndImport)
                         End Sub)
    End Sub

    ''' <summary>A user's click on a button or menu item that need not be on screen: its Click handlers run.</summary>
    Private Shared Sub Click(pItem As Object)
        pItem.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(pItem, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Upload All Checked on the upload form, for the current interface, with all items and without
    ''' adding new ones to the cart.
    ''' </summary>
    Private Shared Sub UploadAll()
        ProgramRun.OnUi(Sub()
                            Dim U = aaaBase.FormWebUpload
                            U.chkUpdateAutoActiveItems(0).Checked = True
                            U.chkUploadAddItemsActive.Checked = False
                            U.optUpLoadAllItems.Checked = True
                            Click(U.cmdUpload)
                        End Sub)
    End Sub

    Private Shared Sub Use3DCart()
        ServerRecords("orders", "3DCart", "[
            {""OrderID"": 71, ""InvoiceNumber"": ""3001"", ""OrderDate"": """ & Today.AddDays(-3).ToString("MM/dd/yyyy") & """, ""OrderStatus"": ""New"",
             ""BillingFirstName"": ""Ann"", ""BillingLastName"": ""Lee"", ""BillingEmail"": ""ann@example.com"",
             ""OrderItems"": [{""ItemID"": ""3D-MUG"", ""ItemDescription"": ""Mug"", ""Quantity"": 2, ""UnitPrice"": 5.5}]},
            {""OrderID"": 72, ""InvoiceNumber"": ""3002"", ""OrderDate"": """ & Today.AddDays(-2).ToString("MM/dd/yyyy") & """, ""OrderStatus"": ""New"",
             ""BillingFirstName"": ""Bob"", ""BillingLastName"": ""Ray"", ""BillingEmail"": ""bob@example.com"",
             ""OrderItems"": [{""ItemID"": ""3D-MUG"", ""ItemDescription"": ""Mug"", ""Quantity"": 1, ""UnitPrice"": 5.5},
                            {""ItemID"": ""3D-PEN"", ""ItemDescription"": ""Pen"", ""Quantity"": 3, ""UnitPrice"": 2}]}]")
        ServerRecords("items", "3DCart", "[{""ProductID"": ""3D-WIDGET"", ""Stock"": 1}]")
        UseStore("3DCart{API}", "Store3D", "http://store3d.example/", pAuthCode:="3DKEY1")
    End Sub

    ''' <summary>
    ''' Download and Import of the orders since a date: the getOrder call, its page converted by
    ''' XMLSoap2tdtNP into the file the import reads, and a sales receipt an order in QuickBooks POS.
    ''' </summary>
    <Fact>
    Public Sub ThreeDCartDownloadAndImportPutsTheOrdersOfTheDatesIntoQBPOS()
        Use3DCart()
        ProgramRun.AddItems("3D-MUG=0")
        ProgramRun.AddItems("3D-PEN=0")
        Dim Before = CartServerRun.Log().Length
        InDownloadDialog(Sub(W)
                             W.optLastOrderDate(0).Checked = True
                             W.dtpFromLast(0).Value = Today.AddDays(-10)
                             W.chkLastDateIsGMT(0).Checked = True
                             Click(W.cmdGoAndImport)
                         End Sub)
        Dim Calls = CartServerRun.Log().Substring(Before)
        Assert.Contains("<dateFrom>" & Today.AddDays(-10).ToString("MM/dd/yyyy") & "</dateFrom>", Calls)
        Assert.Contains("<userKey>3DKEY1</userKey>", Calls)
        Assert.Equal({"3D-MUG 2"}, RestCartTests.ReceiptLines("Lee"))
        Assert.Equal({"3D-MUG 1", "3D-PEN 3"}, RestCartTests.ReceiptLines("Ray"))
    End Sub

    ''' <summary>The date range option sends its From date as the start of the window.</summary>
    <Fact>
    Public Sub ThreeDCartDateRangeSendsItsFromDate()
        Use3DCart()
        Dim Before = CartServerRun.Log().Length
        InDownloadDialog(Sub(W)
                             W.optDateRange(0).Checked = True
                             W.dtpFrom(0).Value = Today.AddDays(-3)
                             W.dtpTo(0).Value = Today.AddDays(-2)
                             Click(W.cmdGoAndImport)
                         End Sub)
        Assert.Contains("<dateFrom>" & Today.AddDays(-3).ToString("MM/dd/yyyy") & "</dateFrom>", CartServerRun.Log().Substring(Before))
    End Sub

    ''' <summary>
    ''' Reset Database Flags on an invoice range: a status the store does not have stops the range at
    ''' its first invoice (Id 48); with the store's status, every invoice of the range gets it.
    ''' </summary>
    <Fact>
    Public Sub ThreeDCartResetSetsTheImportedStatusOfTheRange()
        Use3DCart()
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Is this to set to Import (YES), not (NO)", "No"))
        ProgramRun.OnUi(Sub() aaaBase.FormStoresAdvanced.txtStatusDone(0).Text = "QBPOS Imported")
        Dim Reset = Function() As String
                        Dim Before = CartServerRun.Log().Length
                        InDownloadDialog(Sub(W)
                                             W.optOrderRange(0).Checked = True
                                             W.txtFromOrder(0).Text = "3001"
                                             W.txtToOrder(0).Text = "3002"
                                             Click(W.cmdDataBaseReset)
                                         End Sub)
                        Return CartServerRun.Log().Substring(Before)
                    End Function
        ServerRecords("statuses", "3DCart", "[]")
        Dim Calls = Reset()
        Assert.Equal(1, Calls.Split({"<updateOrderStatus "}, StringSplitOptions.None).Length - 1)
        Assert.Contains("Status not found", ProgramRun.OnUi(Function() aaaBase.FormWebDownload.lblMsg.Text))

        ServerRecords("statuses", "3DCart", "[{""name"": ""QBPOS Imported""}]")
        Reset()
        Assert.Equal("QBPOS Imported", ServerRecord("orders", "3DCart", "InvoiceNumber", "3001")("OrderStatus").ToString)
        Assert.Equal("QBPOS Imported", ServerRecord("orders", "3DCart", "InvoiceNumber", "3002")("OrderStatus").ToString)
    End Sub

    <Fact>
    Public Sub ThreeDCartUploadSetsTheProductsStock()
        Use3DCart()
        ProgramRun.AddItems("3D-WIDGET=7")
        UploadAll()
        Assert.Equal("7", ServerRecord("items", "3DCart", "ProductID", "3D-WIDGET")("Stock").ToString)
    End Sub

    Private Shared Sub UseMagento()
        ServerRecords("items", "Magento", "[{""product_id"": ""21"", ""sku"": ""MG-WIDGET"", ""qty"": 1, ""is_in_stock"": ""0""}]")
        UseStore("Magento{API}", "MageShop", "magento.velmelor.example", "apiuser", "apikey123")
    End Sub

    ''' <summary>
    ''' Download and Import of the orders since a date: the download helper the program shells logs in,
    ''' lists the orders created since the date (not the older one) and reads each; the file it writes
    ''' imports, a sales receipt an order in QuickBooks POS.
    ''' </summary>
    <Fact>
    Public Sub MagentoDownloadAndImportPutsTheOrdersSinceTheDateIntoQBPOS()
        Dim Order = "{""increment_id"": ""1000%id%"", ""order_id"": %id%, ""created_at"": ""%date% 10:00:00"", ""customer_firstname"": ""Di"",
            ""customer_lastname"": ""Shopper%id%"", ""customer_email"": ""di%id%@example.com"", ""items"": [%items%]}"
        Dim Line = "{""item_id"": %n%, ""sku"": ""%sku%"", ""name"": ""%sku%"", ""qty_ordered"": %qty%, ""price"": ""4.5000""}"
        ServerRecords("orders", "Magento", "[" &
            Order.Replace("%id%", "601").Replace("%date%", Today.AddDays(-30).ToString("yyyy-MM-dd")).Replace("%items%", Line.Replace("%n%", "1").Replace("%sku%", "MG-MUG").Replace("%qty%", "5")) & "," &
            Order.Replace("%id%", "602").Replace("%date%", Today.AddDays(-3).ToString("yyyy-MM-dd")).Replace("%items%", Line.Replace("%n%", "2").Replace("%sku%", "MG-MUG").Replace("%qty%", "2")) & "," &
            Order.Replace("%id%", "603").Replace("%date%", Today.AddDays(-2).ToString("yyyy-MM-dd")).Replace("%items%", Line.Replace("%n%", "3").Replace("%sku%", "MG-MUG").Replace("%qty%", "1") & "," &
                                                                                                                      Line.Replace("%n%", "4").Replace("%sku%", "MG-PEN").Replace("%qty%", "3")) & "]")
        UseMagento()
        ProgramRun.AddItems("MG-MUG=0")
        ProgramRun.AddItems("MG-PEN=0")
        ImportTheOrdersOfTheLastTenDays()
        Assert.Empty(RestCartTests.ReceiptLines("Shopper601"))
        Assert.Equal({"MG-MUG 2"}, RestCartTests.ReceiptLines("Shopper602"))
        Assert.Equal({"MG-MUG 1", "MG-PEN 3"}, RestCartTests.ReceiptLines("Shopper603"))
    End Sub

    ''' <summary>Login, the product's ID by its SKU, the stock update, and the session ended after the store's pass.</summary>
    <Fact>
    Public Sub MagentoUploadSetsTheProductsStock()
        UseMagento()
        ProgramRun.AddItems("MG-WIDGET=4")
        Dim Before = CartServerRun.Log().Length
        UploadAll()
        Dim Product = ServerRecord("items", "Magento", "sku", "MG-WIDGET")
        Assert.Equal("4", Product("qty").ToString)
        Assert.Equal("1", Product("is_in_stock").ToString)
        Assert.Contains("<urn:endSession", CartServerRun.Log().Substring(Before))
    End Sub

    Private Shared Sub UseChannelAdvisor()
        Dim Order = "{""OrderID"": %id%, ""ClientOrderIdentifier"": ""%id%"", ""OrderTimeGMT"": """ & Today.AddDays(-2).ToString("yyyy-MM-dd") & "T10:00:00"",
            ""LastUpdateDate"": """ & Today.AddDays(-2).ToString("yyyy-MM-dd") & "T10:00:00"", ""OrderState"": ""Active"", ""ExportState"": ""NotExported"",
            ""OrderStatus"": {""PaymentStatus"": ""Cleared"", ""CheckoutStatus"": ""Completed"", ""ShippingStatus"": ""Shipped""},
            ""BuyerEmailAddress"": ""buyer%id%@example.com"", ""BillingInfo"": {""FirstName"": ""Cy"", ""LastName"": ""Buyer%id%""},
            ""ShoppingCart"": {""LineItemSKUList"": {""OrderLineItemItem"": [{""SKU"": ""CA-CUP"", ""Title"": ""Cup"", ""Quantity"": %qty%, ""UnitPrice"": 5.5}]}}}"
        ServerRecords("orders", "ChannelAdvisor", "[" & Order.Replace("%id%", "4501").Replace("%qty%", "2") & "," & Order.Replace("%id%", "4502").Replace("%qty%", "1") & "]")
        ServerRecords("items", "ChannelAdvisor", "[{""Sku"": ""CA-WIDGET"", ""Quantity"": 1}]")
        ServerRecords("accounts", "ChannelAdvisor", "[{""AccountID"": ""acct-ca-1"", ""LocalID"": ""12345"", ""AccountName"": ""CAShop"", ""AccountType"": ""merchant"", ""ResourceName"": ""/CAShop"", ""Status"": ""Enabled""}]")
        UseStore("ChannelAdvisors", "CAShop", "", "CAShop", "12345", "acct-ca-1")
        ' Each call is awaited in steps of the web delay (seconds).
        ProgramRun.OnUi(Sub()
                            aaaBase.FormSettings.txtWebDelay.Text = "1"
                            aaaBase.FormSettings.txtWebDelayUp.Text = "1"
                        End Sub)
    End Sub

    ''' <summary>
    ''' Download and Import of the orders since a date: GetOrderList of the not exported orders, its
    ''' pages converted by XMLSoap2tdt.exe with the download's template into the file the import reads,
    ''' and a sales receipt an order in QuickBooks POS.
    ''' </summary>
    <Fact>
    Public Sub ChannelAdvisorDownloadAndImportPutsTheNotExportedOrdersIntoQBPOS()
        UseChannelAdvisor()
        ProgramRun.AddItems("CA-CUP=0")
        Dim Before = CartServerRun.Log().Length
        ImportTheOrdersOfTheLastTenDays()
        Dim Calls = CartServerRun.Log().Substring(Before)
        Assert.Contains("<ord:ExportState>NotExported</ord:ExportState>", Calls)
        Assert.Contains("<ord:OrderCreationFilterBeginTimeGMT>" & Today.AddDays(-10).ToString("yyyy-MM-dd"), Calls)
        Assert.Equal({"CA-CUP 2"}, RestCartTests.ReceiptLines("Buyer4501"))
        Assert.Equal({"CA-CUP 1"}, RestCartTests.ReceiptLines("Buyer4502"))
    End Sub

    ''' <summary>Download of an order range, From 4501 To 4502: every order of the range is asked for, not only the From one.</summary>
    <Fact>
    Public Sub ChannelAdvisorDownloadOfAnOrderRangeAsksForEachOrder()
        UseChannelAdvisor()
        Dim Before = CartServerRun.Log().Length
        InDownloadDialog(Sub(W)
                             W.optOrderRange(0).Checked = True
                             W.txtFromOrder(0).Text = "4501"
                             W.txtToOrder(0).Text = "4502"
                             Click(W.cmdGo)
                         End Sub)
        Dim Calls = CartServerRun.Log().Substring(Before)
        Assert.Contains("<ord:int>4501</ord:int>", Calls)
        Assert.Contains("<ord:int>4502</ord:int>", Calls)
    End Sub

    ''' <summary>The same download with the web delay set to 0: each reply is still awaited and read.</summary>
    <Fact>
    Public Sub ChannelAdvisorDownloadWithNoWebDelayImportsTheOrders()
        UseChannelAdvisor()
        ServerRecords("orders", "ChannelAdvisor", "[{""OrderID"": 4601, ""ClientOrderIdentifier"": ""4601"", ""OrderTimeGMT"": """ & Today.AddDays(-2).ToString("yyyy-MM-dd") & "T10:00:00"", ""LastUpdateDate"": """ & Today.AddDays(-2).ToString("yyyy-MM-dd") & "T10:00:00"",
            ""OrderState"": ""Active"", ""ExportState"": ""NotExported"",
            ""OrderStatus"": {""PaymentStatus"": ""Cleared"", ""CheckoutStatus"": ""Completed"", ""ShippingStatus"": ""Shipped""}, ""BuyerEmailAddress"": ""nodelay@example.com"",
            ""BillingInfo"": {""FirstName"": ""Cy"", ""LastName"": ""NoDelay""}, ""ShoppingCart"": {""LineItemSKUList"": {""OrderLineItemItem"": [{""SKU"": ""CA-CUP"", ""Title"": ""Cup"", ""Quantity"": 3, ""UnitPrice"": 5.5}]}}}]")
        ProgramRun.AddItems("CA-CUP=0")
        Dim Delay = ProgramRun.OnUi(Function() aaaBase.FormSettings.txtWebDelay.Text)
        ProgramRun.OnUi(Sub() aaaBase.FormSettings.txtWebDelay.Text = "0")
        Try
            ImportTheOrdersOfTheLastTenDays()
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormSettings.txtWebDelay.Text = Delay)
        End Try
        Assert.Equal({"CA-CUP 3"}, RestCartTests.ReceiptLines("NoDelay"))
    End Sub

    ''' <summary>
    ''' The download under API version v7, with the imported orders flagged and the client order identifier
    ''' mapped: each imported order is marked exported by its ID and by its client identifier, a string of the
    ''' web services' namespace.
    ''' </summary>
    <Fact>
    Public Sub ChannelAdvisorV7ImportMarksTheOrdersExportedByTheirClientIdentifier()
        UseChannelAdvisor()
        ProgramRun.AddItems("CA-CUP=0")
        Dim MapFile = ProdFile(Path.Combine("MAPs", "ChannelAdvisors.Map"))
        Dim Map = IO.File.ReadAllText(MapFile)
        IO.File.AppendAllText(MapFile, "ClientMarketPlaceOrderId" & vbTab & "ClientOrderIdentifier" & vbLf)
        Dim Version = ProgramRun.OnUi(Function() aaaBase.FormSettings.cboAPIVersionCA.Text)
        ProgramRun.OnUi(Sub()
                            aaaBase.FormSettings.cboAPIVersionCA.Text = "v7"
                            aaaBase.FormWebDownload.chkSQLTransOK(0).Checked = True
                            aaaBase.FormWebDownload.txtTrnsOKSQLStringFFN(0).Text = "Dummy.cmd"
                        End Sub)
        Dim Before = CartServerRun.Log().Length
        Try
            ImportTheOrdersOfTheLastTenDays()
        Finally
            IO.File.WriteAllText(MapFile, Map)
            ProgramRun.OnUi(Sub()
                                aaaBase.FormSettings.cboAPIVersionCA.Text = Version
                                aaaBase.FormWebDownload.chkSQLTransOK(0).Checked = False
                            End Sub)
        End Try
        Dim Calls = CartServerRun.Log().Substring(Before)
        Assert.Contains("<web:clientOrderIdentifierList><web:string>4501</web:string>", Calls)
        Assert.Contains("<web:clientOrderIdentifierList><web:string>4502</web:string>", Calls)
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4502")("ExportState").ToString)
    End Sub

    ''' <summary>
    ''' Reset Database Flags on an order range, answered "not to import": a range whose first order the store
    ''' has not is not reported successful; a range of the store's orders has each order marked exported.
    ''' </summary>
    <Fact>
    Public Sub ChannelAdvisorResetMarksTheRangeExported()
        UseChannelAdvisor()
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Is this to RESET Exported flag", "No"))
        Dim Reset = Sub(pFromOrder As String)
                        InDownloadDialog(Sub(W)
                                             W.optOrderRange(0).Checked = True
                                             W.txtFromOrder(0).Text = pFromOrder
                                             W.txtToOrder(0).Text = "4502"
                                             Click(W.cmdDataBaseReset)
                                         End Sub)
                    End Sub
        Reset("4500")
        Assert.DoesNotContain("successful", ProgramRun.OnUi(Function() aaaBase.FormWebDownload.lblMsg.Text))
        Reset("4501")
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4501")("ExportState").ToString)
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4502")("ExportState").ToString)
    End Sub

    ''' <summary>Reset Database Flags on one client order identifier that is no number: that order is marked exported.</summary>
    <Fact>
    Public Sub ChannelAdvisorResetMarksANonNumericClientOrderExported()
        UseChannelAdvisor()
        ServerRecords("orders", "ChannelAdvisor", "[{""OrderID"": 4601, ""ClientOrderIdentifier"": ""WEB-77"", ""ExportState"": ""NotExported""}]")
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Is this to RESET Exported flag", "No"))
        InDownloadDialog(Sub(W)
                             W.optOrderRange(0).Checked = True
                             W.txtFromOrder(0).Text = "WEB-77"
                             W.txtToOrder(0).Text = ""
                             Click(W.cmdDataBaseReset)
                         End Sub)
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4601")("ExportState").ToString)
    End Sub

    ''' <summary>Reset Database Flags with "FILE:" and a file of order IDs in the From box: each order of the file is marked exported.</summary>
    <Fact>
    Public Sub ChannelAdvisorResetFromAFileOfIdsMarksThemExported()
        UseChannelAdvisor()
        IO.File.WriteAllText(ProdFile("caids.txt"), "4501" & vbCrLf & "4502" & vbCrLf)
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Is this to RESET Exported flag", "No"))
        InDownloadDialog(Sub(W)
                             W.optOrderRange(0).Checked = True
                             W.txtFromOrder(0).Text = "FILE:caids.txt"
                             W.txtToOrder(0).Text = ""
                             Click(W.cmdDataBaseReset)
                         End Sub)
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4501")("ExportState").ToString)
        Assert.Equal("Exported", ServerRecord("orders", "ChannelAdvisor", "OrderID", "4502")("ExportState").ToString)
    End Sub

    <Fact>
    Public Sub ChannelAdvisorUploadSetsTheItemsQuantity()
        UseChannelAdvisor()
        ProgramRun.AddItems("CA-WIDGET=9")
        UploadAll()
        Assert.Equal("9", ServerRecord("items", "ChannelAdvisor", "Sku", "CA-WIDGET")("Quantity").ToString)
    End Sub

    ''' <summary>
    ''' Test Connections on the Xtra Settings screen: the three services pinged, then the profile ID
    ''' checked in both authorization lists; a profile the developer key has no account for fails both.
    ''' </summary>
    <Fact>
    Public Sub ChannelAdvisorTestConnectionsPingsAndChecksTheProfile()
        UseChannelAdvisor()
        Dim Results = Function() As String
                          Dim First = ProgramRun.Messages.Count
                          ProgramRun.OnUi(Sub() Click(aaaBase.FormSettings.cmdCATestConnection))
                          Return String.Join(vbLf, ProgramRun.Messages.Skip(First))
                      End Function
        Dim Text = Results()
        Assert.Contains("Admin" & vbTab & "OK", Text)
        Assert.Contains("Order" & vbTab & "OK", Text)
        Assert.Contains("Inventory" & vbTab & "OK", Text)
        Assert.Contains("Local/Profile ID=12345 OK (1)", Text)
        Assert.Contains("OK (2)", Text)

        ServerRecords("accounts", "ChannelAdvisor", "[]")
        Text = Results()
        Assert.Contains("problem (1)", Text)
        Assert.Contains("problem (2) Account Name was not retured", Text)
    End Sub

    ''' <summary>A double-click of the blank authorization code requests access for the profile ID (the password).</summary>
    <Fact>
    Public Sub ChannelAdvisorAuthCodeDoubleClickRequestsAccess()
        UseChannelAdvisor()
        Dim First = ProgramRun.Messages.Count
        ProgramRun.OnUi(Sub()
                            aaaBase.FormMain.txtAuthCode(0).Text = ""
                            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(aaaBase.FormMain.txtAuthCode(0), {EventArgs.Empty})
                        End Sub)
        Assert.StartsWith("Access has been requested", ProgramRun.Messages(First))
    End Sub

    ''' <summary>
    ''' The Channel Advisor linker, past its edition check (Platinum): Download Items of the other
    ''' checked interface (AceFlex{ODBC} on the test database) hands each item to Channel Advisor in
    ''' SynchInventoryItemList (its SKU, UPC and prices), which adds it to the cart's items. A block
    ''' the server fails, or Download Items without its SQL file, fails the link and keeps its date.
    ''' </summary>
    <Fact>
    Public Sub ChannelAdvisorLinkerSendsTheItemsOfTheOtherInterface()
        Dim ConnStr = Environment.GetEnvironmentVariable("VELMELOR_ODBC")
        For Each Statement In {"DROP TABLE IF EXISTS calink_items", "CREATE TABLE calink_items (item_no VARCHAR(32), description VARCHAR(64), price DECIMAL(15,4), qty INT, upc VARCHAR(14))",
                               "INSERT INTO calink_items VALUES ('LINK-1', 'Link Hammer', 9.5, 3, '012345678929'), ('LINK-2', 'Link Saw', 19.75, 4, '012345678936')"}
            Using Cn As New Data.Odbc.OdbcConnection(ConnStr), Cmd As New Data.Odbc.OdbcCommand(Statement, Cn)
                Cn.Open()
                Cmd.ExecuteNonQuery()
            End Using
        Next
        IO.File.WriteAllText(ProdFile(Path.Combine("SQL", "AceFlex.SQL")), "SELECT item_no FROM calink_items" & vbLf)
        IO.File.WriteAllText(ProdFile(Path.Combine("SQL", "AceFlexItems.SQL")), "SELECT item_no, description, price, qty, upc FROM calink_items" & vbLf)
        IO.File.WriteAllText(ProdFile(Path.Combine("MAPs", "AceFlex.Map")), "HdrRow=1" & vbLf & "InvItem" & vbTab & "item_no" & vbLf & "Desc" & vbTab & "description" & vbLf &
                             "LinePrice" & vbTab & "price" & vbLf & "LineQty" & vbTab & "qty" & vbLf & "UPC" & vbTab & "upc" & vbLf)
        UseChannelAdvisor()
        ProgramRun.OnUi(Sub()
                            Dim F = aaaBase.FormMain
                            aaaBase.ThisStoreNdx = 1
                            F.cboCart(1).SelectedIndex = F.cboCart(1).Items.IndexOf("AceFlex{ODBC}")
                            F.txtStoreName(1).Text = "AceShop"
                            F.txtBaseURL(1).Text = ConnStr
                            F.txtCartPath(1).Text = "FILE:AceFlex.SQL"
                            aaaBase.ThisStoreNdx = 0
                            F.FillStoreCurrent()
                            aaaBase.FormSettings.txtCAItemsPerBlock.Text = "1"
                            aaaBase.FormChannelAdvisorLinker.Logical_Form_Load()
                            aaaBase.FormChannelAdvisorLinker.chkTargetActive(1).Checked = True
                        End Sub)
        Dim Link = Function() ProgramRun.OnUi(Function() aaaBase.FormChannelAdvisorLinker.DoAllCmdUploads())
        Assert.True(Link())
        Dim Item = Function(pSku As String) ServerRecord("items", "ChannelAdvisor", "Sku", pSku)
        Assert.Equal("012345678929", Item("LINK-1")("UPC").ToString)
        Assert.Equal("19.7500", Item("LINK-2")("PriceInfo")("RetailPrice").ToString)
        Dim Linked = ProgramRun.OnUi(Function() aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(1).Value)
        IO.File.WriteAllText(Path.Combine(CartServerRun.DataDir, "items.json"), "{""ChannelAdvisor"": {}}")
        Assert.False(Link())
        ServerRecords("items", "ChannelAdvisor", "[]")
        IO.File.Delete(ProdFile(Path.Combine("SQL", "AceFlexItems.SQL")))
        Assert.False(Link())
        Assert.Equal(Linked, ProgramRun.OnUi(Function() aaaBase.FormChannelAdvisorLinker.dtpTargetFrom(1).Value))
    End Sub
End Class
