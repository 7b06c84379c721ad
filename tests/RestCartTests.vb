Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Newtonsoft.Json.Linq
Imports VelmeLor

''' <summary>
''' The download, flag-back and upload jobs of the carts whose base URL or store host is a setting
''' (BigCommerce, Shopify, WooCommerce, Volusion, ProductCart, SureDone), run through the program's own
''' code against the cart server stand-in (CartServerRun). Each test sets Interface 1 up as a user does.
''' </summary>
<Collection("Program")>
Public Class RestCartTests
    ''' <summary>The WooCommerce store, at a host name the run maps to the cart server (https only, as the new-item upload calls it).</summary>
    Private Const WooStore As String = "https://woo.velmelor.example/"
    ''' <summary>The SureDone API's own address of the orders, a fixed host the run maps to the cart server.</summary>
    Private Const SureDoneOrders As String = "https://api.suredone.com/v1/orders"
    ''' <summary>The Shopify store as the base URL names it (www.[yourstorename].MyShopify.com): the program calls velmelor.myshopify.com, which the run maps.</summary>
    Private Const ShopifyStore As String = "www.velmelor.myshopify.com"

    Public Sub New()
        SyncLock ProgramRun.Messages
            Dim rule As New KeyValuePair(Of String, String)("Initial Cart set", "No")
            If Not ProgramRun.Answers.Contains(rule) Then ProgramRun.Answers.Add(rule)
        End SyncLock
        ProgramRun.Start()
        CartServerRun.Start()
    End Sub

    ''' <summary>Interface 1 set to the cart, as picked in its combo and typed into its boxes.</summary>
    Private Shared Sub SetUpInterface(cart As String, name As String, baseUrl As String, Optional user As String = "", Optional authCode As String = "", Optional cartPath As String = "")
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            aaaBase.ThisStoreNdx = 0
                            aaaBase.FormSettings.chkTaxNone.Checked = True
                            f.chkAddCust.Checked = True
                            f.chkAddItem.Checked = False
                            f.optSalesReceipt.Checked = True
                            f.cboCart(0).SelectedIndex = f.cboCart(0).Items.IndexOf(cart)
                            f.optCustLastAndFirst(0).Checked = True
                            f.txtStoreName(0).Text = name
                            f.txtBaseURL(0).Text = baseUrl
                            f.txtCartPath(0).Text = cartPath
                            f.txtCartID(0).Text = user
                            f.txtAuthCode(0).Text = authCode
                            aaaBase.DoAuthCodeValidate(0)
                            f.FillStoreCurrent()
                            f.cboStoreCurrent.SelectedIndex = 0
                        End Sub)
    End Sub

    ''' <summary>
    ''' Download Orders, then in the download dialog "No parameters" (or the order range "from-to") and
    ''' DownLoad and Import, as a user clicks them, with the record limit typed in when one is given.
    ''' Returns the file that was downloaded (FileToImport).
    ''' </summary>
    Private Shared Function DownloadAndImport(Optional orderRange As String = "", Optional limit As String = "") As String
        Dim file As String = ""
        InDownloadDialog(Sub(d)
                             d.optNoParms(0).Checked = orderRange = ""
                             If limit <> "" Then d.txtLimitRecords(0).Text = limit
                             If orderRange <> "" Then
                                 d.optOrderRange(0).Checked = True
                                 d.txtFromOrder(0).Text = orderRange.Split("-"c)(0)
                                 d.txtToOrder(0).Text = orderRange.Split("-"c)(1)
                             End If
                             d.cmdGoAndImport.PerformClick()
                             file = aaaBase.FileToImport
                         End Sub)
        Return file
    End Function

    <Fact>
    Public Sub BigCommerceDownloadsOrdersIntoAFileThatImports()
        CartServerRun.Write("orders", "BigCommerce", JArray.Parse("[
            {""id"": 5101, ""customer_id"": 7, ""date_created"": ""Tue, 15 Dec 2026 10:00:00 +0000"", ""status_id"": 11, ""is_deleted"": false,
             ""coupon_discount"": ""0.0000"", ""subtotal_inc_tax"": ""20.0000"", ""total_inc_tax"": ""25.0000"", ""shipping_cost_inc_tax"": ""5.0000"",
             ""billing_address"": {""first_name"": ""Ann"", ""last_name"": ""Lee"", ""street_1"": ""1 Main St"", ""city"": ""Springfield"", ""state"": ""IL"", ""zip"": ""62701"", ""country"": ""United States"", ""phone"": ""5550101"", ""email"": ""ann@example.com""},
             ""products"": [{""id"": 1, ""order_id"": 5101, ""sku"": ""BC-MUG"", ""name"": ""Mug"", ""quantity"": 2, ""price_inc_tax"": ""10.0000""}],
             ""shipping_addresses"": [{""id"": 1, ""first_name"": ""Ann"", ""last_name"": ""Lee"", ""street_1"": ""1 Main St"", ""city"": ""Springfield"", ""state"": ""IL"", ""zip"": ""62701"", ""country"": ""United States"", ""shipping_method"": ""Ground""}],
             ""coupons"": []},
            {""id"": 5102, ""customer_id"": 8, ""date_created"": ""Wed, 16 Dec 2026 11:30:00 +0000"", ""status_id"": 11, ""is_deleted"": false,
             ""coupon_discount"": ""0.0000"", ""subtotal_inc_tax"": ""15.0000"", ""total_inc_tax"": ""15.0000"", ""shipping_cost_inc_tax"": ""0.0000"",
             ""billing_address"": {""first_name"": ""Bob"", ""last_name"": ""Ray"", ""street_1"": ""2 Oak Ave"", ""city"": ""Dayton"", ""state"": ""OH"", ""zip"": ""45402"", ""country"": ""United States"", ""phone"": ""5550102"", ""email"": ""bob@example.com""},
             ""products"": [{""id"": 2, ""order_id"": 5102, ""sku"": ""BC-CAP"", ""name"": ""Cap"", ""quantity"": 1, ""price_inc_tax"": ""15.0000""}],
             ""shipping_addresses"": [{""id"": 2, ""first_name"": ""Bob"", ""last_name"": ""Ray"", ""street_1"": ""2 Oak Ave"", ""city"": ""Dayton"", ""state"": ""OH"", ""zip"": ""45402"", ""country"": ""United States"", ""shipping_method"": ""Ground""}],
             ""coupons"": []}]"))
        ProgramRun.AddItems("BC-MUG=0", "BC-CAP=0")
        SetUpInterface("BigCommerce{API}", "BigC", CartServerRun.BaseUrl & "api/v2/", "bcuser", "bctoken")
        Dim seen = ProgramRun.Messages.Count
        Dim file = DownloadAndImport()
        Assert.Equal("", String.Join(" | ", ProgramRun.Messages.Skip(seen)))
        Assert.Equal(3, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"BC-MUG 2"}, ReceiptLines("Lee"))
        Assert.Equal({"BC-CAP 1"}, ReceiptLines("Ray"))
    End Sub

    ''' <summary>A date range download asks for the orders of the dates after the store's is_deleted=false, which it leaves as it is.</summary>
    <Fact>
    Public Sub BigCommerceDateRangeDownloadKeepsTheDeletedFilter()
        SetUpInterface("BigCommerce{API}", "BigC", CartServerRun.BaseUrl & "api/v2/", "bcuser", "bctoken")
        Dim before = CartServerRun.Log().Length
        InDownloadDialog(Sub(d)
                             d.optDateRange(0).Checked = True
                             d.dtpFrom(0).Value = #12/16/2026#
                             d.dtpTo(0).Value = #12/16/2026#
                             d.cmdGoAndImport.PerformClick()
                         End Sub)
        Assert.Contains("/orders/?is_deleted=false&min_date_created=2026-12-16&max_date_created=2026-12-16&", CartServerRun.Log().Substring(before))
    End Sub

    ''' <summary>On a machine whose culture puts the day first, the last order date and the date range ask for the days picked.</summary>
    <Fact>
    Public Sub BigCommerceDatesAreThePickedDaysOnADayFirstMachine()
        SetUpInterface("BigCommerce{API}", "BigC", CartServerRun.BaseUrl & "api/v2/", "bcuser", "bctoken")
        Dim before = CartServerRun.Log().Length
        For Each lastDate In {True, False}
            InDownloadDialog(Sub(d)
                                 d.optLastOrderDate(0).Checked = lastDate
                                 d.optDateRange(0).Checked = Not lastDate
                                 d.dtpFromLast(0).Value = #12/16/2026 10:00:00 AM#
                                 d.dtpFromLastTime(0).Value = #12/16/2026 10:00:00 AM#
                                 d.dtpFrom(0).Value = #12/16/2026#
                                 d.dtpTo(0).Value = #12/16/2026#
                                 DayFirstClick(d.cmdGoAndImport)
                             End Sub)
        Next
        Dim log = CartServerRun.Log().Substring(before)
        Assert.Contains("min_date_created=16%20Dec%202026%2010%3A00%3A00%20", log)
        Assert.Contains("max_date_created=2026-12-16&", log)
    End Sub

    <Fact>
    Public Sub BigCommerceUploadSendsTheItemsQuantity()
        CartServerRun.Write("items", "BigCommerce", JArray.Parse("[{""id"": 301, ""sku"": ""BC-LAMP"", ""name"": ""Lamp"", ""inventory_level"": 0,
            ""variants"": [{""id"": 3011, ""product_id"": 301, ""sku"": ""BC-LAMP""}]}]"))
        ProgramRun.AddItems("BC-LAMP=7")
        SetUpInterface("BigCommerce{API}", "BigC", CartServerRun.BaseUrl & "api/v2/", "bcuser", "bctoken")
        Dim Before = CartServerRun.Log().Length
        Dim msg = Upload()
        Assert.True(CInt(CartServerRun.Records("items", "BigCommerce")(0)("inventory_level")) = 7, msg)
        ' The product list is asked for with the store's user and key, as the order download is.
        Dim Listing = CartServerRun.Log().Substring(Before).Split({"catalog/products"}, StringSplitOptions.None)(1)
        Assert.Contains("Authorization: Basic " & Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("bcuser:bctoken")), Listing.Split({" -> "}, StringSplitOptions.None)(1))
    End Sub

    ''' <summary>
    ''' The import flags each order back at the gateway (MarkOrderExported), so the next download skips it: so too the
    ''' order the accepted status (PAID) rejects, by the unticked "Use Done Control", not its row's highlight.
    ''' </summary>
    <Fact>
    Public Sub ProductCartDownloadsOrdersIntoAFileThatImportsAndFlagsThemExported()
        CartServerRun.Write("orders", "ProductCart", JArray.Parse("[
            {""OrderID"": 6100, ""RefNumber"": ""A-6100"", ""OrderDate"": ""12/14/2026 09:30:00 AM"", ""PayStatus"": ""HOLD"", ""Exported"": false, ""BillFirstName"": ""Ed"", ""BillLastName"": ""Roe"",
             ""Items"": [{""ItemCode"": ""PC-INK"", ""ItemName"": ""Ink"", ""Qty"": 1, ""Price"": ""9.00""}]},
            {""OrderID"": 6101, ""RefNumber"": ""A-6101"", ""OrderDate"": ""12/15/2026 10:00:00 AM"", ""PayStatus"": ""PAID"", ""ShipStatus"": ""PENDING"", ""Exported"": false,
             ""CustomerId"": 11, ""CustomerEmail"": ""cy@example.com"", ""BillFirstName"": ""Cy"", ""BillLastName"": ""Pace"", ""BillAddress1"": ""3 Elm St"", ""BillCity"": ""Reno"", ""BillState"": ""NV"",
             ""BillZip"": ""89501"", ""BillCountry"": ""US"", ""BillPhone"": ""5550201"", ""ShipMethod"": ""UPS"", ""ShipFee"": ""4.00"", ""Tax"": ""0.00"", ""Discount"": ""0.00"", ""Total"": ""16.00"",
             ""Items"": [{""ItemCode"": ""PC-PEN"", ""ItemName"": ""Pen"", ""Qty"": 3, ""Price"": ""4.00""}]},
            {""OrderID"": 6102, ""RefNumber"": ""A-6102"", ""OrderDate"": ""12/16/2026 09:30:00 AM"", ""PayStatus"": ""PAID"", ""ShipStatus"": ""PENDING"", ""Exported"": false,
             ""CustomerId"": 12, ""CustomerEmail"": ""di@example.com"", ""BillFirstName"": ""Di"", ""BillLastName"": ""Quinn"", ""BillAddress1"": ""4 Ash Rd"", ""BillCity"": ""Boise"", ""BillState"": ""ID"",
             ""BillZip"": ""83702"", ""BillCountry"": ""US"", ""BillPhone"": ""5550202"", ""ShipMethod"": ""UPS"", ""ShipFee"": ""0.00"", ""Tax"": ""0.00"", ""Discount"": ""0.00"", ""Total"": ""9.00"",
             ""Items"": [{""ItemCode"": ""PC-INK"", ""ItemName"": ""Ink"", ""Qty"": 1, ""Price"": ""9.00""}]}]"))
        ProgramRun.AddItems("PC-PEN=0", "PC-INK=0")
        SetUpInterface("ProductCart{API}", "PCart", CartServerRun.BaseUrl & "pc/gateway.asp", "pcuser")
        FlagOrdersBack()
        Dim accept = ProgramRun.OnUi(Function() aaaBase.FormMain.txtOrderStatusCodesAccept(0).Text), file = ""
        ProgramRun.OnUi(Sub() aaaBase.FormMain.txtOrderStatusCodesAccept(0).Text = "PAID")
        ' To ProductCart's own check PAID is no PAYMENT=... code: the user goes on. (Its message leaves the first order's lines skipped, so the HOLD order is first.)
        SyncLock ProgramRun.Messages
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Invalid number of equal signs PAID", "Yes"))
        End SyncLock
        Try
            file = DownloadAndImport()
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormMain.txtOrderStatusCodesAccept(0).Text = accept)
        End Try
        Assert.Equal(4, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"PC-PEN 3"}, ReceiptLines("Pace"))
        Assert.Equal({"PC-INK 1"}, ReceiptLines("Quinn"))
        Assert.All(CartServerRun.Records("orders", "ProductCart"), Sub(o) Assert.True(CBool(o("Exported"))))
    End Sub

    ''' <summary>
    ''' Reset Database Flags follows the tick of "Use Done Control" (option 9), not its row's highlight: ticked it
    ''' is the done control's prompt (cancelled here), unticked (its row highlighted, as a click that unticks leaves
    ''' it) ProductCart's own reset.
    ''' </summary>
    <Fact>
    Public Sub ProductCartResetFollowsTheDoneControlTick()
        SetUpInterface("ProductCart{API}", "PCart", CartServerRun.BaseUrl & "pc/gateway.asp", "pcuser")
        SyncLock ProgramRun.Messages
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("SET TO IMPORT", "Cancel"))
        End SyncLock
        For Each ticked In {True, False}
            ProgramRun.OnUi(Sub()
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(9, ticked)
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetSelected(9, Not ticked)
                            End Sub)
            Dim seen = ProgramRun.Messages.Count
            InDownloadDialog(Sub(d) d.cmdDataBaseReset.PerformClick())
            Assert.StartsWith(If(ticked, "Is this to SET TO IMPORT", "Not yet implemented"), String.Join(" | ", ProgramRun.Messages.Skip(seen)))
        Next
    End Sub

    ''' <summary>A From order above the old To leaves its box trimmed, with no message, for the To to be typed.</summary>
    <Fact>
    Public Sub OrderRangeFromAboveToLetsTheToBeTyped()
        SetUpInterface("ProductCart{API}", "PCart", CartServerRun.BaseUrl & "pc/gateway.asp", "pcuser")
        Dim seen = ProgramRun.Messages.Count, result = ""
        InDownloadDialog(Sub(d)
                             d.optOrderRange(0).Checked = True
                             d.txtToOrder(0).Text = "5"
                             d.txtFromOrder(0).Select()
                             d.txtFromOrder(0).Text = " 6101 "
                             d.txtToOrder(0).Select()
                             result = d.txtFromOrder(0).Text & " " & (d.ActiveControl Is d.txtToOrder(0))
                         End Sub)
        Assert.Equal("6101 True", result)
        Assert.Empty(ProgramRun.Messages.Skip(seen))
    End Sub

    ''' <summary>Upload by "Dates (modified or created)" from this morning sends the quantity of the item changed since then.</summary>
    <Fact>
    Public Sub ProductCartUploadByDatesSendsTheItemsChangedSince()
        CartServerRun.Write("items", "ProductCart", JArray.Parse("[{""ItemId"": 402, ""ItemCode"": ""PC-MAP"", ""QtyOH"": 0}]"))
        ProgramRun.AddItems("PC-MAP=6")
        SetUpInterface("ProductCart{API}", "PCart", CartServerRun.BaseUrl & "pc/gateway.asp", "pcuser")
        Dim msg = Upload(since:=Today)
        Assert.True(CInt(CartServerRun.Records("items", "ProductCart")(0)("QtyOH")) = 6, msg)
    End Sub

    ''' <summary>Upload sends the quantity of an item whose code holds an ampersand.</summary>
    <Fact>
    Public Sub ProductCartUploadSendsTheQuantityOfAnItemCodeWithAnAmpersand()
        CartServerRun.Write("items", "ProductCart", JArray.Parse("[{""ItemId"": 403, ""ItemCode"": ""PC-A&B"", ""QtyOH"": 0}]"))
        ProgramRun.AddItems("PC-A<![CDATA[&]]>B=5") ' the item PC-A&B (AddItems writes its text into the XML as it is)
        SetUpInterface("ProductCart{API}", "PCart", CartServerRun.BaseUrl & "pc/gateway.asp", "pcuser")
        Dim msg = Upload(since:=Today)
        Assert.True(CInt(CartServerRun.Records("items", "ProductCart")(0)("QtyOH")) = 5, msg)
    End Sub

    ''' <summary>The import flags each order back with the store's Status Done (PUT orders/id), so the next download skips it.</summary>
    <Fact>
    Public Sub WooCommerceDownloadsOrdersIntoAFileThatImportsAndFlagsThemCompleted()
        CartServerRun.Write("orders", "WooCommerce", JArray.Parse("[
            {""id"": 7101, ""number"": ""7101"", ""status"": ""processing"", ""currency"": ""USD"", ""date_created"": ""2026-12-15T10:00:00"", ""date_modified"": ""2026-12-15T10:00:00"",
             ""customer_id"": 21, ""payment_method_title"": ""Visa"", ""discount_total"": ""0.00"", ""shipping_total"": ""2.00"", ""total_tax"": ""0.00"", ""total"": ""12.00"",
             ""billing"": {""first_name"": ""Eve"", ""last_name"": ""Stone"", ""address_1"": ""5 Pine St"", ""city"": ""Akron"", ""state"": ""OH"", ""postcode"": ""44308"", ""country"": ""US"", ""email"": ""eve@example.com"", ""phone"": ""5550301""},
             ""shipping"": {""first_name"": ""Eve"", ""last_name"": ""Stone"", ""address_1"": ""5 Pine St"", ""city"": ""Akron"", ""state"": ""OH"", ""postcode"": ""44308"", ""country"": ""US""},
             ""shipping_lines"": [{""method_title"": ""Flat rate""}],
             ""line_items"": [{""id"": 1, ""product_id"": 90, ""variation_id"": 0, ""sku"": ""WC-TEE"", ""name"": ""Tee"", ""quantity"": 2, ""price"": 5, ""subtotal"": ""10.00"", ""total"": ""10.00"", ""total_tax"": ""0.00""}]},
            {""id"": 7102, ""number"": ""7102"", ""status"": ""processing"", ""currency"": ""USD"", ""date_created"": ""2026-12-16T11:00:00"", ""date_modified"": ""2026-12-16T11:00:00"",
             ""customer_id"": 22, ""payment_method_title"": ""Visa"", ""discount_total"": ""0.00"", ""shipping_total"": ""0.00"", ""total_tax"": ""0.00"", ""total"": ""7.00"",
             ""billing"": {""first_name"": ""Fay"", ""last_name"": ""Trent"", ""address_1"": ""6 Oak Ln"", ""city"": ""Toledo"", ""state"": ""OH"", ""postcode"": ""43604"", ""country"": ""US"", ""email"": ""fay@example.com"", ""phone"": ""5550302""},
             ""shipping"": {""first_name"": ""Fay"", ""last_name"": ""Trent"", ""address_1"": ""6 Oak Ln"", ""city"": ""Toledo"", ""state"": ""OH"", ""postcode"": ""43604"", ""country"": ""US""},
             ""shipping_lines"": [],
             ""line_items"": [{""id"": 2, ""product_id"": 91, ""variation_id"": 0, ""sku"": ""WC-MAT"", ""name"": ""Mat"", ""quantity"": 1, ""price"": 7, ""subtotal"": ""7.00"", ""total"": ""7.00"", ""total_tax"": ""0.00""}]}]"))
        ProgramRun.AddItems("WC-TEE=0", "WC-MAT=0")
        SetUpInterface("WooCommerce{API}", "Woo", WooStore, "ck_test")
        FlagOrdersBack()
        Dim file = DownloadAndImport()
        Assert.Equal(3, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"WC-TEE 2"}, ReceiptLines("Stone"))
        Assert.Equal({"WC-MAT 1"}, ReceiptLines("Trent"))
        Dim statusDone = ProgramRun.OnUi(Function() aaaBase.FormStoresAdvanced.txtStatusDone(0).Text)
        Assert.All(CartServerRun.Records("orders", "WooCommerce"), Sub(o) Assert.Equal(statusDone, CStr(o("status"))))
    End Sub

    ''' <summary>
    ''' New items go up as a variable product with a variation for each size, its stock the quantity on hand
    ''' (the items of one product share their description; its category is their department).
    ''' </summary>
    <Fact>
    Public Sub WooCommerceUploadAddsNewItemsWithTheirVariations()
        CartServerRun.Write("attributes", "WooCommerce", JArray.Parse("[{""id"": 1, ""name"": ""Color"", ""slug"": ""pa_color""}, {""id"": 2, ""name"": ""Size"", ""slug"": ""pa_size""}]"))
        ProgramRun.AddItems("WC-HOOD-S=4;Hoodie;S;Red", "WC-HOOD-M=6;Hoodie;M;Red")
        ' Their department, then File > Open QuickBooks, which reads the departments again.
        ProgramRun.OnUi(Sub()
                            QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><DepartmentAddRq><DepartmentAdd>" &
                                "<DepartmentCode>APP</DepartmentCode><DepartmentName>Apparel</DepartmentName></DepartmentAdd></DepartmentAddRq></QBPOSXMLMsgsRq></QBPOSXML>")
                            aaaBase.FormMain.mnuOpenQB.PerformClick()
                        End Sub)
        SetUpInterface("WooCommerce{API}", "Woo", WooStore, "ck_test")
        Dim msg = Upload(newItems:=True)
        Dim items = CartServerRun.Records("items", "WooCommerce")
        Dim hoodie = items.Single(Function(p) CStr(p("name")) = "Hoodie")
        Assert.True(CStr(hoodie("type")) = "variable", msg)
        Dim variations = items.Where(Function(v) CStr(v("parent_id")) = CStr(hoodie("id"))).ToList()
        Assert.Equal({"M 6", "S 4"}, variations.Select(Function(v) CStr(v("attributes").Last()("option")) & " " & CStr(v("stock_quantity"))).OrderBy(Function(x) x).ToArray())
    End Sub

    ''' <summary>With a link field set in Settings, a new item's upload does not store its description there as its shop id.</summary>
    <Fact>
    Public Sub WooCommerceUploadDoesNotStoreTheDescriptionAsTheShopId()
        CartServerRun.Write("attributes", "WooCommerce", JArray.Parse("[{""id"": 1, ""name"": ""Color"", ""slug"": ""pa_color""}, {""id"": 2, ""name"": ""Size"", ""slug"": ""pa_size""}]"))
        ProgramRun.AddItems("WC-CAP-S=3;Cap;S;Blue")
        ProgramRun.OnUi(Sub()
                            QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><DepartmentAddRq><DepartmentAdd>" &
                                "<DepartmentCode>APP</DepartmentCode><DepartmentName>Apparel</DepartmentName></DepartmentAdd></DepartmentAddRq></QBPOSXMLMsgsRq></QBPOSXML>")
                            aaaBase.FormMain.mnuOpenQB.PerformClick()
                            aaaBase.FormSettings.cboExternalLinkItem.Text = "WebID"
                        End Sub)
        SetUpInterface("WooCommerce{API}", "Woo", WooStore, "ck_test")
        Try
            Upload(newItems:=True)
            Assert.Contains(CartServerRun.Records("items", "WooCommerce"), Function(p) CStr(p("name")) = "Cap")
            Dim data = XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single())
            Dim cap = data.Elements("ItemInventoryRet").Single(Function(i) i.Element("ALU")?.Value = "WC-CAP-S")
            Assert.DoesNotContain(cap.Elements("DataExtRet"), Function(x) x.Element("DataExtValue")?.Value = "Cap")
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormSettings.cboExternalLinkItem.Text = "")
        End Try
    End Sub

    ''' <summary>An order of no lines (an empty item list) among them keeps its row, and the orders after it theirs.</summary>
    <Fact>
    Public Sub SureDoneDownloadsOrdersIntoAFileThatImports()
        CartServerRun.Write("orders", "SureDone", JArray.Parse("[
            {""oid"": 8101, ""order"": ""SD-8101"", ""date"": ""2026-12-15 10:00:00"", ""shipdate"": ""0000-00-00"", ""email"": ""gus@example.com"", ""total"": ""9.00"", ""shippingtotal"": ""1.00"",
             ""billingfirstname"": ""Gus"", ""billinglastname"": ""Hale"", ""billingaddress1"": ""7 Bay Rd"", ""billingcity"": ""Erie"", ""billingstate"": ""PA"", ""billingzip"": ""16501"", ""billingcountry"": ""US"", ""billingphone"": ""5550401"",
             ""item"": [{""sku"": ""SD-CUP"", ""guid"": ""SD-CUP"", ""title"": ""Cup"", ""order_qty"": 2, ""order_price"": ""4.00""}]},
            {""oid"": 8102, ""order"": ""SD-8102"", ""date"": ""2026-12-16 11:00:00"", ""shipdate"": ""0000-00-00"", ""email"": ""jo@example.com"", ""total"": ""0.00"", ""item"": []},
            {""oid"": 8103, ""order"": ""SD-8103"", ""date"": ""2026-12-16 12:00:00"", ""shipdate"": ""0000-00-00"", ""email"": ""ida@example.com"", ""total"": ""6.00"", ""shippingtotal"": ""0.00"",
             ""billingfirstname"": ""Ida"", ""billinglastname"": ""Knox"", ""billingaddress1"": ""8 Elm Ct"", ""billingcity"": ""Utica"", ""billingstate"": ""NY"", ""billingzip"": ""13501"", ""billingcountry"": ""US"", ""billingphone"": ""5550402"",
             ""item"": [{""sku"": ""SD-BOWL"", ""guid"": ""SD-BOWL"", ""title"": ""Bowl"", ""order_qty"": 1, ""order_price"": ""6.00""}]}]"))
        ProgramRun.AddItems("SD-CUP=0", "SD-BOWL=0")
        SetUpInterface("SureDone{API}", "SDone", SureDoneOrders, "sduser", "sdtoken")
        Dim file = DownloadAndImport()
        Assert.Equal(4, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"SD-CUP 2"}, ReceiptLines("Hale"))
        Assert.Equal({"SD-BOWL 1"}, ReceiptLines("Knox"))
    End Sub

    ''' <summary>Accented letters of the orders reach the downloaded file as they are.</summary>
    <Fact>
    Public Sub SureDoneDownloadKeepsAccentedLetters()
        CartServerRun.Write("orders", "SureDone", JArray.Parse("[{""oid"": 8103, ""order"": ""SD-8103"", ""date"": ""2026-12-17 09:00:00"", ""shipdate"": ""0000-00-00"",
            ""billinglastname"": ""Müller"", ""item"": [{""sku"": ""SD-CUP"", ""guid"": ""SD-CUP"", ""title"": ""Cup"", ""order_qty"": 1, ""order_price"": ""4.00""}]}]"))
        SetUpInterface("SureDone{API}", "SDone", SureDoneOrders, "sduser", "sdtoken")
        Dim text = IO.File.ReadAllText(DownloadAndImport())
        Assert.Contains("Müller", text)
    End Sub

    ''' <summary>A reversed order id range stops the download; it does not fetch every order instead.</summary>
    <Fact>
    Public Sub SureDoneReversedIdRangeDownloadsNothing()
        CartServerRun.Write("orders", "SureDone", JArray.Parse("[{""oid"": 8101, ""order"": ""SD-8101"", ""date"": ""2026-12-15 10:00:00"", ""shipdate"": ""0000-00-00"",
            ""item"": [{""sku"": ""SD-CUP"", ""guid"": ""SD-CUP"", ""title"": ""Cup"", ""order_qty"": 2, ""order_price"": ""4.00""}]}]"))
        SetUpInterface("SureDone{API}", "SDone", SureDoneOrders, "sduser", "sdtoken")
        Dim file As String = ""
        InDownloadDialog(Sub(d)
                             d.optIDRange(0).Checked = True
                             d.txtFromOrderID(0).Text = "8102"
                             d.txtToOrderID(0).Text = "8101"
                             d.cmdGoAndImport.PerformClick()
                             file = aaaBase.FileToImport
                         End Sub)
        Assert.False(IO.File.Exists(file), file)
    End Sub

    ''' <summary>The stock edit goes to the API's own host (api.suredone.com), whatever the base URL.</summary>
    <Fact>
    Public Sub SureDoneUploadSendsTheItemsQuantity()
        CartServerRun.Write("items", "SureDone", JArray.Parse("[{""guid"": ""SD-JUG"", ""title"": ""Jug"", ""stock"": 0}]"))
        ProgramRun.AddItems("SD-JUG=9")
        SetUpInterface("SureDone{API}", "SDone", SureDoneOrders, "sduser", "sdtoken")
        Dim msg = Upload()
        Assert.True(CInt(CartServerRun.Records("items", "SureDone")(0)("stock")) = 9, msg)
    End Sub

    <Fact>
    Public Sub ShopifyDownloadsOrdersIntoAFileThatImports()
        CartServerRun.Write("orders", "Shopify", JArray.Parse("[
            {""id"": 9101, ""order_number"": 1101, ""created_at"": ""2026-12-15T10:00:00-05:00"", ""closed_at"": null, ""financial_status"": ""paid"", ""fulfillment_status"": ""fulfilled"", ""email"": ""jo@example.com"",
             ""total_price"": ""11.00"", ""total_tax"": ""0.00"", ""total_discounts"": ""0.00"",
             ""billing_address"": {""first_name"": ""Jo"", ""last_name"": ""Marsh"", ""address1"": ""9 Bell St"", ""city"": ""Flint"", ""province_code"": ""MI"", ""zip"": ""48502"", ""country_code"": ""US"", ""phone"": ""5550501""},
             ""shipping_lines"": [{""title"": ""Standard"", ""price"": ""1.00""}],
             ""line_items"": [{""sku"": ""SH-BAG"", ""title"": ""Bag"", ""quantity"": 2, ""price"": ""5.00""}]},
            {""id"": 9102, ""order_number"": 1102, ""created_at"": ""2026-12-16T11:00:00-05:00"", ""closed_at"": null, ""financial_status"": ""paid"", ""fulfillment_status"": ""fulfilled"", ""email"": ""kit@example.com"",
             ""total_price"": ""8.00"", ""total_tax"": ""0.00"", ""total_discounts"": ""0.00"",
             ""billing_address"": {""first_name"": ""Kit"", ""last_name"": ""Nash"", ""address1"": ""10 Mill Rd"", ""city"": ""Lima"", ""province_code"": ""OH"", ""zip"": ""45801"", ""country_code"": ""US"", ""phone"": ""5550502""},
             ""shipping_lines"": [],
             ""line_items"": [{""sku"": ""SH-BELT"", ""title"": ""Belt"", ""quantity"": 1, ""price"": ""8.00""}]}]"))
        ProgramRun.AddItems("SH-BAG=0", "SH-BELT=0")
        SetUpInterface("Shopify{API}", "Shop", ShopifyStore, "", "shtoken")
        Dim before = CartServerRun.Log().Length
        Dim file = DownloadAndImport(limit:="50")
        ' The pages are asked for with the record limit the user typed.
        Assert.Contains("limit=50&", CartServerRun.Log().Substring(before))
        Assert.Equal(3, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"SH-BAG 2"}, ReceiptLines("Marsh"))
        Assert.Equal({"SH-BELT 1"}, ReceiptLines("Nash"))
    End Sub

    ''' <summary>
    ''' The order range asks for each order id in it (WHERE_Column=o.OrderID), one saved answer each, which the converter joins;
    ''' an empty answer (to the range's last id) ends the range, and the orders before it are converted and imported.
    ''' </summary>
    <Fact>
    Public Sub VolusionDownloadsOrdersIntoAFileThatImports()
        CartServerRun.Write("orders", "Volusion", JArray.Parse("[
            {""OrderID"": 8301, ""OrderDate"": ""12/15/2026 10:00:00 AM"", ""OrderStatus"": ""New"", ""EmailAddress"": ""lu@example.com"", ""BillingFirstName"": ""Lu"", ""BillingLastName"": ""Ortiz"",
             ""BillingAddress1"": ""11 Lake Dr"", ""BillingCity"": ""Gary"", ""BillingState"": ""IN"", ""BillingPostalCode"": ""46402"", ""BillingCountry"": ""United States"", ""BillingPhoneNumber"": ""5550601"",
             ""TotalShippingCost"": ""0.00"", ""SalesTax1"": ""0.00"", ""PaymentAmount"": ""12.00"",
             ""OrderDetails"": [{""ProductCode"": ""VO-FAN"", ""ProductName"": ""Fan"", ""Quantity"": 3, ""ProductPrice"": ""4.00""}]},
            {""OrderID"": 8302, ""OrderDate"": ""12/16/2026 11:00:00 AM"", ""OrderStatus"": ""New"", ""EmailAddress"": ""mo@example.com"", ""BillingFirstName"": ""Mo"", ""BillingLastName"": ""Pratt"",
             ""BillingAddress1"": ""12 Hill Rd"", ""BillingCity"": ""Muncie"", ""BillingState"": ""IN"", ""BillingPostalCode"": ""47305"", ""BillingCountry"": ""United States"", ""BillingPhoneNumber"": ""5550602"",
             ""TotalShippingCost"": ""0.00"", ""SalesTax1"": ""0.00"", ""PaymentAmount"": ""7.00"",
             ""OrderDetails"": [{""ProductCode"": ""VO-RUG"", ""ProductName"": ""Rug"", ""Quantity"": 1, ""ProductPrice"": ""7.00""}]},
            {""OrderID"": 8303, ""EmptyReply"": true}]"))
        ProgramRun.AddItems("VO-FAN=0", "VO-RUG=0")
        SetUpInterface("Volusion{API}", "Volu", CartServerRun.BaseUrl & "net/WebService.aspx", "vouser",
                       cartPath:="?Login=%user%&EncryptedPassword=%pswd%&API_Name=Generic\Orders&SELECT_Columns=*,o.OrderID")
        Dim file = DownloadAndImport("8301-8303")
        Assert.Equal(3, IO.File.ReadAllLines(file).Length)
        Assert.Equal({"VO-FAN 3"}, ReceiptLines("Ortiz"))
        Assert.Equal({"VO-RUG 1"}, ReceiptLines("Pratt"))
    End Sub

    ''' <summary>
    ''' An order id range with only its from id asks for the ids from there on; no parameters asks once for all the
    ''' orders, each in the file once.
    ''' </summary>
    <Fact>
    Public Sub VolusionIdRangeWithOnlyItsFromIdDownloadsFromThatId()
        CartServerRun.Write("orders", "Volusion", JArray.Parse("[
            {""OrderID"": 8301, ""OrderDate"": ""12/15/2026 10:00:00 AM"", ""OrderStatus"": ""New"", ""EmailAddress"": ""lu@example.com"", ""BillingFirstName"": ""Lu"", ""BillingLastName"": ""Ortiz"",
             ""BillingAddress1"": ""11 Lake Dr"", ""BillingCity"": ""Gary"", ""BillingState"": ""IN"", ""BillingPostalCode"": ""46402"", ""BillingCountry"": ""United States"", ""BillingPhoneNumber"": ""5550601"",
             ""TotalShippingCost"": ""0.00"", ""SalesTax1"": ""0.00"", ""PaymentAmount"": ""12.00"",
             ""OrderDetails"": [{""ProductCode"": ""VO-FAN"", ""ProductName"": ""Fan"", ""Quantity"": 3, ""ProductPrice"": ""4.00""}]}]"))
        ProgramRun.AddItems("VO-FAN=0")
        SetUpInterface("Volusion{API}", "Volu", CartServerRun.BaseUrl & "net/WebService.aspx", "vouser",
                       cartPath:="?Login=%user%&EncryptedPassword=%pswd%&API_Name=Generic\Orders&SELECT_Columns=*,o.OrderID")
        Dim file As String = ""
        InDownloadDialog(Sub(d)
                             d.optIDRange(0).Checked = True
                             d.txtFromOrderID(0).Text = "8301"
                             d.txtToOrderID(0).Text = ""
                             d.cmdGoAndImport.PerformClick()
                             file = aaaBase.FileToImport
                         End Sub)
        Assert.Equal(2, IO.File.ReadAllLines(file).Length)
        Assert.Equal(2, IO.File.ReadAllLines(DownloadAndImport()).Length)
    End Sub

    ''' <summary>
    ''' Reset Database Flags with an order id range reopens the closed orders of the range (the download
    ''' takes open orders only), after the two prompts, answered Yes (reopen) and Yes (confirm).
    ''' </summary>
    <Fact>
    Public Sub ShopifyResetReopensTheOrdersOfTheRange()
        CartServerRun.Write("orders", "Shopify", JArray.Parse("[{""id"": 9201, ""closed_at"": ""2026-12-17T10:00:00-05:00"", ""line_items"": []},
            {""id"": 9202, ""closed_at"": ""2026-12-17T10:00:00-05:00"", ""line_items"": []}, {""id"": 9203, ""closed_at"": ""2026-12-17T10:00:00-05:00"", ""line_items"": []}]"))
        SetUpInterface("Shopify{API}", "Shop", ShopifyStore, "", "shtoken")
        InDownloadDialog(Sub(d)
                             d.optIDRange(0).Checked = True
                             d.txtFromOrderID(0).Text = "9201"
                             d.txtToOrderID(0).Text = "9202"
                             d.cmdDataBaseReset.PerformClick()
                         End Sub)
        Assert.Equal({True, True, False}, CartServerRun.Records("orders", "Shopify").Select(Function(o) o("closed_at").Type = JTokenType.Null).ToArray())
    End Sub

    ''' <summary>
    ''' A date range download with "Last date is GMT" ticked takes the days as GMT, not shifted by the store's time
    ''' difference (-3 hours), on a machine whose culture puts the day first as well.
    ''' </summary>
    <Fact>
    Public Sub ShopifyDateRangeDownloadTakesTheGMTTick()
        SetUpInterface("Shopify{API}", "Shop", ShopifyStore, "", "shtoken")
        Dim before = CartServerRun.Log().Length
        InDownloadDialog(Sub(d)
                             aaaBase.FormStoresAdvanced.txtStoreTimeDiff(0).Text = "-3"
                             d.optDateRange(0).Checked = True
                             d.chkLastDateIsGMT(0).Checked = True
                             d.dtpFrom(0).Value = #12/16/2026#
                             d.dtpTo(0).Value = #12/16/2026#
                             DayFirstClick(d.cmdGoAndImport)
                             d.chkLastDateIsGMT(0).Checked = False
                             aaaBase.FormStoresAdvanced.txtStoreTimeDiff(0).Text = ""
                         End Sub)
        Assert.Contains("created_at_min=2026-12-16", CartServerRun.Log().Substring(before))
    End Sub

    ''' <summary>
    ''' Double-clicking the blank auth code asks for the store's token: the install page of the store's app,
    ''' given to the browser and the clipboard, answers with the access token the user pastes into the box.
    ''' </summary>
    <Fact>
    Public Sub ShopifyAuthCodeDoubleClickGivesTheStoresInstallPageWithItsToken()
        SetUpInterface("Shopify{API}", "Shop", ShopifyStore, "", "")
        Dim url = ProgramRun.OnUi(Function()
                                      Dim box = aaaBase.FormMain.txtAuthCode(0)
                                      GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(box, {EventArgs.Empty})
                                      Return Clipboard.GetText()
                                  End Function)
        Assert.StartsWith("https://velmelor.myshopify.com/admin/api/auth?api_key=", url)
        Dim page = New Net.WebClient().DownloadString(url)
        Assert.Matches("Access token: <b>[0-9a-f]{32}</b>", page)
    End Sub

    ''' <summary>Download Orders, then the action on the download dialog, then its Close but do not Import.</summary>
    Private Shared Sub InDownloadDialog(action As Action(Of frmWebDownLoad))
        Dim done As New ManualResetEventSlim
        ProgramRun.OnUi(Sub() aaaBase.FormMain.BeginInvoke(Sub()
                                                              Try
                                                                  aaaBase.FormMain.DoCmdDownload()
                                                              Finally
                                                                  done.Set()
                                                              End Try
                                                          End Sub))
        Dim limit = Date.Now.AddMinutes(2)
        While Not ProgramRun.OnUi(Function() aaaBase.FormWebDownload.Visible) AndAlso Not done.IsSet AndAlso Date.Now < limit
            Thread.Sleep(200)
        End While
        Assert.False(done.IsSet, "no download dialog: " & String.Join(" | ", ProgramRun.Messages))
        Thread.Sleep(500) ' a user clicks once the dialog is shown and idle
        ProgramRun.OnUi(Sub()
                            action(aaaBase.FormWebDownload)
                            If aaaBase.FormWebDownload.Visible Then aaaBase.FormWebDownload.cmdCloseNoImport.PerformClick()
                        End Sub)
        Assert.True(done.Wait(TimeSpan.FromMinutes(3)), "the download dialog did not close")
    End Sub

    ''' <summary>A click on the button while the program runs in a culture that puts the day first (de-DE).</summary>
    Private Shared Sub DayFirstClick(button As Button)
        Dim culture = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            button.PerformClick()
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>Order flagging as a user sets it: the flag SQL after each order, no done-control file ("Use Done Control" unticked by a click, which leaves its row highlighted).</summary>
    Private Shared Sub FlagOrdersBack()
        ProgramRun.OnUi(Sub()
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(9, False)
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetSelected(9, True)
                            aaaBase.FormWebDownload.chkSQLTransOK(0).Checked = True
                        End Sub)
    End Sub

    ''' <summary>
    ''' The upload form made ready as the main window's Upload button makes it, Interface 1 ticked for
    ''' the upload of all items (or of new items, or of the items changed since a date), then the upload
    ''' its Upload All Checked button runs. Returns the reason and the form's status line.
    ''' </summary>
    Private Shared Function Upload(Optional newItems As Boolean = False, Optional since As Date = Nothing) As String
        Return ProgramRun.OnUi(Function()
                                   Dim u = aaaBase.FormWebUpload
                                   u.Logical_Form_Load()
                                   u.chkUpdateAutoActiveItems(0).Checked = True
                                   u.optUpLoadAllItems.Checked = True
                                   If since <> Nothing Then u.optUpLoadByDates.Checked = True : u.dtpFromUpdateItems.Value = since
                                   u.chkUploadAddItemsActive.Checked = newItems
                                   Dim reason = ""
                                   u.DoUpload(False, 0, -3, -3, reason)
                                   Return reason & " " & u.lblMsg.Text
                               End Function)
    End Function

    ''' <summary>The lines (item and quantity) of the sales receipts of the customer in QuickBooks POS.</summary>
    Friend Shared Function ReceiptLines(lastName As String) As String()
        Dim data = XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single())
        Dim ids = data.Elements("CustomerRet").Where(Function(c) c.Element("LastName")?.Value = lastName).Select(Function(c) c.Element("ListID").Value).ToList()
        Return data.Elements("SalesReceiptRet").Where(Function(r) ids.Contains(r.Element("CustomerListID")?.Value)).
            SelectMany(Function(r) r.Elements("SalesReceiptItemRet")).Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value).ToArray()
    End Function
End Class
