' Runs the program's web-cart download and upload jobs end to end through its own windows, against
' records held by the cart server that CartServerRun runs. Each test seeds that server with
' ServerRecords, adds inventory items with ProgramRun.AddItems, and sets interface 1 up with
' UseStore. It then presses Download Orders through DownloadAndImport, or runs the upload form
' through Upload. Results are read back from the downloaded .tdt files, the QuickBooks POS XML
' data file in ProgramRun.DataDir, or the server's records and request log. Settings live in the
' running program and are shared by every test, so tests that change more than UseStore sets
' restore it in Finally blocks.
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports Newtonsoft.Json.Linq
Imports VelmeLor

''' <summary>
''' The download and upload jobs of the SOAP and other web API carts (nsCommerce, weltaVio, PayPal,
''' ProStores, Amazon, eBay), each run from the program's own button against the cart stand-in
''' server.
''' </summary>
<Collection("Program")>
Public Class WebApiCartTests
    ''' <summary>
    ''' Read once from CartServerRun; the base URLs built from it send the program's requests to the
    ''' cart server these tests seed.
    ''' </summary>
    Private Shared ReadOnly Port As Integer = CartServerRun.Port

    ''' <summary>
    ''' xUnit builds a new instance for each Fact, so this runs before every test: the program and
    ''' cart server are started and the support folders are copied again each time.
    ''' </summary>
    Public Sub New()
        ProgramRun.Start()
        CartServerRun.Start()
        InstallSupportFiles()
    End Sub

    ''' <summary>
    ''' JArray.Parse throws on malformed JSON, so a slip in a test's inline data fails here, before
    ''' any window is touched; pCollection is the server's record set ("orders", "items",
    ''' "contacts", "tokens").
    ''' </summary>
    Private Shared Sub ServerRecords(pCollection As String, pCart As String, pRecords As String)
        CartServerRun.Write(pCollection, pCart, JArray.Parse(pRecords))
    End Sub

    ''' <summary>
    ''' Sets interface 1 up as the user does on its tab: the cart chosen in its combo (the restart
    ''' and defaults prompts answered No), customers by last and first name (so that the cart's
    ''' first-time defaults are not laid over the settings), its name, base URL, cart ID, path,
    ''' password and authorization code; then selects it as the current interface.
    ''' </summary>
    Private Shared Sub UseStore(pCart As String, pName As String, pBaseURL As String, Optional pCartID As String = "", Optional pCartPath As String = "", Optional pAuthCode As String = "", Optional pPassword As String = "")
        ' Choosing a cart can raise these two prompts, and each gets a canned "No". The Any check
        ' keeps repeated UseStore calls from adding duplicate rules. The lock makes the check and
        ' the add one step.
        SyncLock ProgramRun.Messages
            For Each Rule In {"Initial Cart set, program must restart", "Restore defaults to change of carts"}
                If Not ProgramRun.Answers.Any(Function(a) a.Key = Rule) Then ProgramRun.Answers.Add(New KeyValuePair(Of String, String)(Rule, "No"))
            Next
        End SyncLock
        ' All of the setup runs in one OnUi call on the UI thread. The cart is chosen before the
        ' other fields are written, so that whatever its change handling does runs first and the
        ' test's values are the ones left.
        ProgramRun.OnUi(Sub()
                            Dim F = aaaBase.FormMain
                            ' The tax category and non-taxable item names are filled on the
                            ' settings form before the store is set up.
                            aaaBase.FormSettings.cboTaxCategory.Text = "Tax"
                            aaaBase.FormSettings.cboNonTaxItem.Text = "Non"
                            F.chkAddCust.Checked = True
                            F.chkAddItem.Checked = False
                            ' Interface 1 is slot 0 of every control array below; the download and
                            ' upload in these tests act on that slot only.
                            aaaBase.ThisStoreNdx = 0
                            F.txtStoreName(0).Text = pName
                            F.cboCart(0).SelectedIndex = F.cboCart(0).Items.IndexOf(pCart)
                            F.optCustLastAndFirst(0).Checked = True
                            F.txtBaseURL(0).Text = pBaseURL
                            F.txtCartID(0).Text = pCartID
                            F.txtCartPath(0).Text = pCartPath
                            F.txtAuthCode(0).Text = pAuthCode
                            F.txtPW(0).Text = pPassword
                            ' Setting Text from code raises no Validating or Leave event, so the
                            ' handlers the user's edit would trigger are called directly. The
                            ' password handler runs only when a password is given; the
                            ' authorization-code check always runs.
                            If pPassword <> "" Then aaaBase.DoTxtPW(0)
                            aaaBase.DoAuthCodeValidate(0)
                            ' Rebuilds the current-interface list from the fields just written,
                            ' then selects its first entry so that Download Orders and Upload use
                            ' interface 1.
                            F.FillStoreCurrent()
                            F.cboStoreCurrent.SelectedIndex = 0
                        End Sub)
    End Sub

    ''' <summary>Download Orders of the orders of a date range, From pFrom To pTo, and imports them.</summary>
    Private Shared Sub DownloadAndImportDates(pFrom As Date, pTo As Date)
        ' The date choices are passed as pChoose, so they are applied inside the download dialog
        ' once it is open rather than before the click.
        DownloadAndImport(Sub()
                              aaaBase.FormWebDownload.optDateRange(0).Checked = True
                              aaaBase.FormWebDownload.dtpFrom(0).Value = pFrom
                              aaaBase.FormWebDownload.dtpTo(0).Value = pTo
                          End Sub)
    End Sub

    ''' <summary>
    ''' Download Orders on the main window, then (after pChoose, the user's choices in it) DownLoad and
    ''' Import in the download dialog it shows; waits until the main window's download has returned.
    ''' </summary>
    Private Shared Sub DownloadAndImport(Optional pChoose As Action = Nothing)
        ' The file view (Show Files) hides the download buttons: the status view brings them back.
        ProgramRun.OnUi(Sub() If aaaBase.FormMain.filXLS.Visible Then aaaBase.FormMain.cmdShowStatus.PerformClick())
        ' CanSelect is false unless the button is both visible and enabled. The check returns
        ' lblMsg's text, so a failed assertion shows the program's own status line instead of a
        ' bare false.
        Dim NotReady = ProgramRun.OnUi(Function() If(aaaBase.FormMain.cmdDownload.CanSelect AndAlso CommonM.MainComplete, "", "Download Orders is not enabled: " & aaaBase.FormMain.lblMsg.Text))
        Assert.True(NotReady = "", NotReady)
        ' Set in the Finally below, so a click that throws still wakes the waits further down.
        Dim Done As New ManualResetEventSlim
        ' OnUi only posts the click with BeginInvoke and returns at once. The click runs later on
        ' the UI thread and may not return while the download dialog is open; run directly, it
        ' would hold OnUi, and the test thread could never fill in or press the dialog.
        ProgramRun.OnUi(Sub() aaaBase.FormMain.BeginInvoke(Sub()
                                                                 Try
                                                                     aaaBase.FormMain.cmdDownload.PerformClick()
                                                                 Finally
                                                                     Done.Set()
                                                                 End Try
                                                             End Sub))
        ' Polls every 200 ms for up to three minutes. It ends when the dialog appears, when the
        ' click has already returned (no dialog was shown), or when time runs out.
        Dim Limit = Date.Now.AddMinutes(3)
        While Not ProgramRun.OnUi(Function() aaaBase.FormWebDownload.Visible) AndAlso Not Done.IsSet AndAlso Date.Now < Limit
            Thread.Sleep(200)
        End While
        ' If Done is already set, the click finished without a dialog, so there is nothing to
        ' press. Otherwise the test's choices are applied and DownLoad and Import is clicked.
        If Not Done.IsSet Then
            If pChoose IsNot Nothing Then ProgramRun.OnUi(pChoose)
            ProgramRun.OnUi(Sub() aaaBase.FormWebDownload.cmdGoAndImport.PerformClick())
            ' A failed download leaves the dialog open: Close but do not Import.
            ProgramRun.OnUi(Sub() If aaaBase.FormWebDownload.Visible Then aaaBase.FormWebDownload.cmdCloseNoImport.PerformClick())
        End If
        ' The five-minute wait also covers the import that follows the dialog, and a download that
        ' never returns fails the test instead of hanging it.
        Assert.True(Done.Wait(TimeSpan.FromMinutes(5)), "the download did not return")
    End Sub

    ''' <summary>What the installer puts in the working folder: the files of src/MAPs, src/SQL and src/XMLs in its folders of those names.</summary>
    Private Shared Sub InstallSupportFiles()
        ' Walks up from the test assembly's folder until it finds a folder holding src/MAPs, so
        ' that folder must exist somewhere above the build output.
        Dim Root = Path.GetDirectoryName(GetType(WebApiCartTests).Assembly.Location)
        While Not Directory.Exists(Path.Combine(Root, "src", "MAPs"))
            Root = Path.GetDirectoryName(Root)
        End While
        ' MAPs is known to exist because of the loop above; SQL and XMLs are skipped when absent.
        ' Overwrite is True because this runs once per test into the same folders.
        For Each Folder In {"MAPs", "SQL", "XMLs"}
            If Not Directory.Exists(Path.Combine(Root, "src", Folder)) Then Continue For
            Directory.CreateDirectory(ProdFile(Folder))
            For Each FFn In Directory.GetFiles(Path.Combine(Root, "src", Folder))
                IO.File.Copy(FFn, ProdFile(Path.Combine(Folder, Path.GetFileName(FFn))), True)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Resolves a name under the program's documents folder inside ProgramRun.DataDir, where the
    ''' installed support folders, the settings and the downloaded .tdt files live.
    ''' </summary>
    Private Shared Function ProdFile(pName As String) As String
        Return Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", pName)
    End Function

    ''' <summary>The lines (item and quantity) of the sales order of that number in QuickBooks POS.</summary>
    Private Shared Function OrderLines(pNumber As String) As String()
        ' Both Single calls throw on zero or on more than one match: there must be exactly one
        ' QBPOS-*.xml data file and one sales order with that number. The ?. skips orders that
        ' have no SalesOrderNumber element.
        Dim Order = XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single()).Elements("SalesOrderRet").Single(Function(o) o.Element("SalesOrderNumber")?.Value = pNumber)
        ' Each line becomes "ALU Qty". The second order of the next test, 1002, gives "NS-WIDGET
        ' 1" and "NS-GADGET 3", in the order they are stored.
        Return Order.Elements("SalesOrderItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value).ToArray()
    End Function

    <Fact>
    Public Sub NsCommerceDownloadsTwoOrdersAndImportsThem()
        ServerRecords("orders", "nsCommerce", "[
            {""OrderId"": 5001, ""OrderNumber"": 1001, ""CreateDate"": ""2026-01-05T10:00:00"", ""Status"": {""OrderStatusId"": 1, ""Name"": ""New""},
             ""Customer"": {""FirstName"": ""Ann"", ""LastName"": ""Lee"", ""EmailAddress"": ""ann@example.com""},
             ""LineItemList"": [{""ProductId"": 7001, ""PartNumber"": ""NS-WIDGET"", ""Name"": ""Widget"", ""Qty"": 2, ""UnitPrice"": 5.5}]},
            {""OrderId"": 5002, ""OrderNumber"": 1002, ""CreateDate"": ""2026-01-06T11:00:00"", ""Status"": {""OrderStatusId"": 1, ""Name"": ""New""},
             ""Customer"": {""FirstName"": ""Bob"", ""LastName"": ""Ray"", ""EmailAddress"": ""bob@example.com""},
             ""LineItemList"": [{""ProductId"": 7001, ""PartNumber"": ""NS-WIDGET"", ""Name"": ""Widget"", ""Qty"": 1, ""UnitPrice"": 5.5},
                               {""ProductId"": 7002, ""PartNumber"": ""NS-GADGET"", ""Name"": ""Gadget"", ""Qty"": 3, ""UnitPrice"": 2}]}]")
        ' The items must exist before the import, so that the order lines can find them by ALU.
        ProgramRun.AddItems("NS-WIDGET", "NS-GADGET")
        UseStore("nsCommerce{API}", "NSStore", "http://127.0.0.1:" & Port & "/ns/SoapService.asmx", pAuthCode:="NSTOKEN1")
        DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
        ' Only the two-line order is checked, which shows that both of its lines came through in
        ' order with their own quantities.
        Assert.Equal({"NS-WIDGET 1", "NS-GADGET 3"}, OrderLines("1002"))
    End Sub

    ''' <summary>
    ''' Download of the orders of all statuses but the ignored ones (two, comma-separated), then of only
    ''' the accepted ones (two): the file downloaded leaves out the orders of each listed status, then
    ''' holds them.
    ''' </summary>
    <Fact>
    Public Sub NsCommerceDownloadLeavesOutEachIgnoredStatusAndTakesEachAcceptedOne()
        ' A template order: %n% becomes 01, 02 or 03, which gives order IDs 5301 to 5303, order
        ' numbers 1301 to 1303, status IDs 1 to 3, and a customer of each.
        Dim Order = "{""OrderId"": 53%n%, ""OrderNumber"": 13%n%, ""CreateDate"": ""2026-01-08T10:00:00"", ""Status"": {""OrderStatusId"": %n%, ""Name"": ""S%n%""},
             ""Customer"": {""FirstName"": ""Cal"", ""LastName"": ""Status%n%"", ""EmailAddress"": ""cal%n%@example.com""},
             ""LineItemList"": [{""ProductId"": 7301, ""PartNumber"": ""NS-CUP"", ""Name"": ""Cup"", ""Qty"": 1, ""UnitPrice"": 3}]}"
        ServerRecords("orders", "nsCommerce", "[" & String.Join(",", {"01", "02", "03"}.Select(Function(n) Order.Replace("%n%", n))) & "]")
        ProgramRun.AddItems("NS-CUP")
        UseStore("nsCommerce{API}", "NSStore", "http://127.0.0.1:" & Port & "/ns/SoapService.asmx", pAuthCode:="NSTOKEN1")
        ' The lambda rereads the interface's .tdt file on each call, skips its header line, and
        ' takes the second tab-separated column, the order number. It is called after each
        ' download so that it sees the rewritten file.
        Dim Orders = Function() IO.File.ReadAllLines(ProdFile("LorveTorDownloadNSStorensCommerce.tdt")).Skip(1).Select(Function(l) l.Split(vbTab)(1)).ToArray()
        Try
            ' Ignoring statuses 2 and 3 leaves only the status-1 order, 1301.
            ProgramRun.OnUi(Sub() aaaBase.FormMain.txtOrderStatusCodesIgnore(0).Text = "2,3")
            DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
            Assert.Equal({"1301"}, Orders())
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.txtOrderStatusCodesIgnore(0).Text = ""
                                ' With the ignore list cleared and 2 and 3 accepted, the same
                                ' three orders give 1302 and 1303 and leave out 1301.
                                aaaBase.FormMain.txtOrderStatusCodesAccept(0).Text = "2,3"
                            End Sub)
            DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
            Assert.Equal({"1302", "1303"}, Orders())
        Finally
            ' The status lists are program settings that outlive this test, so both are cleared
            ' even when an assertion fails.
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.txtOrderStatusCodesIgnore(0).Text = ""
                                aaaBase.FormMain.txtOrderStatusCodesAccept(0).Text = ""
                            End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub ProStoresDownloadsTwoInvoicesAndImportsThem()
        ServerRecords("orders", "ProStores", "[
            {""InvoiceNumber"": 2001, ""EnterDate"": ""2026-02-01T09:00:00"", ""Status"": ""Paid"", ""BillToFirstName"": ""Cy"", ""BillToLastName"": ""Dow"",
             ""BillToEmail"": ""cy@example.com"", ""BillToCity"": ""Reno"", ""InvoiceDetail"": [{""Product"": ""PS-MUG"", ""Quantity"": 2, ""LineItemPrice"": 7}]},
            {""InvoiceNumber"": 2002, ""EnterDate"": ""2026-02-02T09:00:00"", ""Status"": ""Paid"", ""BillToFirstName"": ""Di"", ""BillToLastName"": ""Eve"",
             ""BillToEmail"": ""di@example.com"", ""BillToCity"": ""Elko"", ""InvoiceDetail"": [{""Product"": ""PS-CUP"", ""Quantity"": 1, ""LineItemPrice"": 3}]}]")
        ProgramRun.AddItems("PS-MUG", "PS-CUP")
        ' The cart path also appears as a segment of the base URL; the two are set to the same
        ' store name.
        UseStore("ProStores", "PSStore", "http://127.0.0.1:" & Port & "/servlet/xte/rest/mystore/xml", pCartPath:="mystore", pAuthCode:="PSTOKEN1")
        DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
        ' Invoice 2002 holds one line, so this checks that the second invoice was imported on its
        ' own.
        Assert.Equal({"PS-CUP 1"}, OrderLines("2002"))
    End Sub

    <Fact>
    Public Sub WeltaVioDownloadsTwoOrdersWithTheirContactsAndImportsThem()
        ServerRecords("orders", "weltaVio", "[
            {""orderId"": 3001, ""entityId"": 701, ""orderType"": 2, ""createDate"": ""2026-03-01T08:00:00"", ""lastUpdateDate"": ""2026-03-01T08:00:00"",
             ""products"": [{""productCode"": ""WV-HAT"", ""productName"": ""Hat"", ""units"": 1, ""unitPrice"": 12}]},
            {""orderId"": 3002, ""entityId"": 702, ""orderType"": 2, ""createDate"": ""2026-03-02T08:00:00"", ""lastUpdateDate"": ""2026-03-02T08:00:00"",
             ""products"": [{""productCode"": ""WV-HAT"", ""productName"": ""Hat"", ""units"": 2, ""unitPrice"": 12},
                            {""productCode"": ""WV-SCARF"", ""productName"": ""Scarf"", ""units"": 1, ""unitPrice"": 9}]}]")
        ' Contacts are a separate record set; each order's entityId (701, 702) names its contact.
        ServerRecords("contacts", "weltaVio", "[{""entityId"": 701, ""firstName"": ""Eli"", ""lastName"": ""Fox"", ""username"": ""eli@example.com""},
            {""entityId"": 702, ""firstName"": ""Flo"", ""lastName"": ""Gee"", ""username"": ""flo@example.com""}]")
        ProgramRun.AddItems("WV-HAT", "WV-SCARF")
        UseStore("weltaVio", "wvstore", "https://wvstore.worldsecuresystems.com/CatalystWebService/CatalystCRMWebservice.asmx", pCartID:="wvuser", pCartPath:="4321", pPassword:="wvsecret")
        DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
        ' Max picks the greatest file name among this store's downloads, and the wildcard allows
        ' for a suffix after the store name.
        Dim Tdt = IO.File.ReadAllText(Directory.GetFiles(ProdFile("Data"), "LorveTorDownloadwvstore*.tdt").Max())
        ' The line of order 3002 holds its order ID, its orderType 2 and its create time, then the
        ' first and last name of contact 702. The names came from the contacts, not from the
        ' order.
        Assert.Contains("3002" & vbTab & "2" & vbTab & "2026-03-02T08:00:00" & vbTab & "Flo" & vbTab & "Gee", Tdt)
        Assert.Equal({"WV-HAT 2", "WV-SCARF 1"}, OrderLines("3002"))
    End Sub

    <Fact>
    Public Sub AmazonReportOfTwoOrdersIsDownloadedAndImported()
        ServerRecords("orders", "Amazon", "[
            {""order-id"": ""111-0000001-0000001"", ""purchase-date"": ""2026-04-02T10:00:00+00:00"", ""buyer-email"": ""gus@example.com"", ""buyer-name"": ""Gus Hale"",
             ""recipient-name"": ""Gus Hale"", ""ship-city"": ""Provo"", ""ship-state"": ""UT"", ""ship-postal-code"": ""84601"", ""ship-country"": ""US"",
             ""items"": [{""order-item-id"": ""1"", ""sku"": ""AZ-LAMP"", ""product-name"": ""Lamp"", ""quantity-purchased"": 1, ""item-price"": 20}]},
            {""order-id"": ""111-0000002-0000002"", ""purchase-date"": ""2026-04-03T10:00:00+00:00"", ""buyer-email"": ""ida@example.com"", ""buyer-name"": ""Ida Jones"",
             ""recipient-name"": ""Ida Jones"", ""ship-city"": ""Ogden"", ""ship-state"": ""UT"", ""ship-postal-code"": ""84401"", ""ship-country"": ""US"",
             ""items"": [{""order-item-id"": ""2"", ""sku"": ""AZ-LAMP"", ""product-name"": ""Lamp"", ""quantity-purchased"": 2, ""item-price"": 40},
                         {""order-item-id"": ""3"", ""sku"": ""AZ-BULB"", ""product-name"": ""Bulb"", ""quantity-purchased"": 4, ""item-price"": 8}]},
            {""order-id"": ""111-0000003-0000003"", ""purchase-date"": ""2026-05-09T10:00:00+00:00"", ""buyer-email"": ""jo@example.com"", ""buyer-name"": ""Jo Kim"",
             ""items"": [{""order-item-id"": ""4"", ""sku"": ""AZ-BULB"", ""product-name"": ""Bulb"", ""quantity-purchased"": 1, ""item-price"": 2}]}]")
        ProgramRun.AddItems("AZ-LAMP", "AZ-BULB")
        UseStore("Amazon{API}", "AZStore", "", pAuthCode:="A1MERCHANT", pPassword:="ATVPDKIKX0DER")
        ' Customers are matched by name only, overriding the last-and-first option that UseStore
        ' set; these orders carry a single buyer-name field.
        ProgramRun.OnUi(Sub() aaaBase.FormMain.optCustNameOnly(0).Checked = True)
        DownloadAndImportDates(#4/1/2026#, #4/30/2026#)
        Dim Report = IO.File.ReadAllLines(Directory.GetFiles(ProdFile("Data"), "LorveTorDownloadAZStore*.tdt").Max())
        ' The range takes in the first two orders and not the third. That gives a header plus one
        ' item line and two item lines: 1 + 1 + 2 = 4.
        Assert.Equal(4, Report.Length)
        Assert.Equal({"AZ-LAMP 2", "AZ-BULB 4"}, OrderLines("111-0000002-0000002"))
        ' These message texts must not appear; the import must finish without either Amazon
        ' warning.
        Assert.DoesNotContain(ProgramRun.Messages, Function(m) m.Contains("Amazon Module") OrElse m.Contains("Amazon Mixed levels"))
    End Sub

    <Fact>
    Public Sub AmazonFBAShipmentsReportOfTwoOrdersIsDownloadedAndImported()
        ServerRecords("orders", "AmazonFBA", "[
            {""amazon-order-id"": ""112-0000001-0000001"", ""purchase-date"": ""2026-08-04T10:00:00+00:00"", ""buyer-email"": ""kit@example.com"", ""buyer-name"": ""Kit Lowe"",
             ""recipient-name"": ""Kit Lowe"", ""ship-city"": ""Boise"", ""ship-state"": ""ID"", ""ship-postal-code"": ""83702"", ""ship-country"": ""US"",
             ""items"": [{""shipment-item-id"": ""S1"", ""sku"": ""FBA-KETTLE"", ""product-name"": ""Kettle"", ""quantity-shipped"": 1, ""item-price"": 25}]},
            {""amazon-order-id"": ""112-0000002-0000002"", ""purchase-date"": ""2026-08-05T10:00:00+00:00"", ""buyer-email"": ""max@example.com"", ""buyer-name"": ""Max Neil"",
             ""recipient-name"": ""Max Neil"", ""ship-city"": ""Nampa"", ""ship-state"": ""ID"", ""ship-postal-code"": ""83651"", ""ship-country"": ""US"",
             ""items"": [{""shipment-item-id"": ""S2"", ""sku"": ""FBA-KETTLE"", ""product-name"": ""Kettle"", ""quantity-shipped"": 2, ""item-price"": 50},
                         {""shipment-item-id"": ""S3"", ""sku"": ""FBA-FILTER"", ""product-name"": ""Filter"", ""quantity-shipped"": 3, ""item-price"": 9}]}]")
        ProgramRun.AddItems("FBA-KETTLE", "FBA-FILTER")
        UseStore("AmazonFBA{API}", "FBAStore", "", pAuthCode:="A1MERCHANT", pPassword:="ATVPDKIKX0DER")
        ' As in the Amazon test, customers are matched by the single buyer name.
        ProgramRun.OnUi(Sub() aaaBase.FormMain.optCustNameOnly(0).Checked = True)
        DownloadAndImportDates(#8/1/2026#, #8/31/2026#)
        Dim Report = IO.File.ReadAllLines(Directory.GetFiles(ProdFile("Data"), "LorveTorDownloadFBAStore*.tdt").Max())
        ' The header plus one shipment line for the first order and two for the second: 4 lines.
        Assert.Equal(4, Report.Length)
        Assert.Equal({"FBA-KETTLE 2", "FBA-FILTER 3"}, OrderLines("112-0000002-0000002"))
    End Sub

    <Fact>
    Public Sub PayPalDownloadsTheDetailsOfTwoPaymentsAndImportsThem()
        ServerRecords("orders", "PayPal", "[
            {""TransactionID"": ""5PP00001"", ""Type"": ""Payment"", ""Timestamp"": ""2026-06-10T10:00:00Z"", ""Status"": ""Completed"", ""PayerDisplayName"": ""Kay Lim"", ""GrossAmount"": 15,
             ""PaymentTransactionDetails"": {""PayerInfo"": {""Payer"": ""kay@example.com"", ""PayerName"": {""FirstName"": ""Kay"", ""LastName"": ""Lim""}},
               ""PaymentInfo"": {""TransactionID"": ""5PP00001"", ""PaymentDate"": ""2026-06-10T10:00:00Z"", ""GrossAmount"": 15},
               ""PaymentItemInfo"": {""PaymentItem"": [{""Name"": ""Pen"", ""Number"": ""PP-PEN"", ""Quantity"": 3, ""Amount"": 5}]}}},
            {""TransactionID"": ""5PP00002"", ""Type"": ""Payment"", ""Timestamp"": ""2026-06-10T14:00:00Z"", ""Status"": ""Completed"", ""PayerDisplayName"": ""Lou Moe"", ""GrossAmount"": 9,
             ""PaymentTransactionDetails"": {""PayerInfo"": {""Payer"": ""lou@example.com"", ""PayerName"": {""FirstName"": ""Lou"", ""LastName"": ""Moe""}},
               ""PaymentInfo"": {""TransactionID"": ""5PP00002"", ""PaymentDate"": ""2026-06-10T14:00:00Z"", ""GrossAmount"": 9},
               ""PaymentItemInfo"": {""PaymentItem"": [{""Name"": ""Pen"", ""Number"": ""PP-PEN"", ""Quantity"": 1, ""Amount"": 5}, {""Name"": ""Ink"", ""Number"": ""PP-INK"", ""Quantity"": 2, ""Amount"": 2}]}}}]")
        ProgramRun.AddItems("PP-PEN", "PP-INK")
        UseStore("PayPal{XML}", "PPStore", "", pCartID:="seller@example.com", pCartPath:="api_user", pAuthCode:="SIGNATURE1", pPassword:="pppass")
        ' From and To are the same day, and both payments fall on it.
        DownloadAndImportDates(#6/10/2026#, #6/10/2026#)
        Dim Tdt = IO.File.ReadAllLines(ProdFile(Path.Combine("Data", "LorveTorDownloadPPStore.tdt")))
        ' The header plus one item line for the first payment and two for the second: 4 lines.
        Assert.Equal(4, Tdt.Length)
        Assert.Equal({"PP-PEN 1", "PP-INK 2"}, OrderLines("5PP00002"))
    End Sub

    ''' <summary>
    ''' A 3-hour slice of more transactions than a search gives (100): the next search starts after the
    ''' last one given, so the payment after them is fetched and imported too.
    ''' </summary>
    <Fact>
    Public Sub PayPalTruncatedSearchGoesOnAfterItsLastTransaction()
        ' A template transaction: %n% is its three-digit number, %type% is Payment or Transfer,
        ' and %time% is its timestamp.
        Dim Row = "{""TransactionID"": ""7PP%n%"", ""Type"": ""%type%"", ""Timestamp"": ""%time%"", ""Status"": ""Completed"", ""GrossAmount"": 4,
             ""PaymentTransactionDetails"": {""PayerInfo"": {""Payer"": ""p%n%@example.com"", ""PayerName"": {""FirstName"": ""Pat"", ""LastName"": ""Slice%n%""}},
               ""PaymentInfo"": {""TransactionID"": ""7PP%n%"", ""PaymentDate"": ""%time%"", ""GrossAmount"": 4},
               ""PaymentItemInfo"": {""PaymentItem"": [{""Name"": ""Clip"", ""Number"": ""PP-CLIP"", ""Quantity"": 1, ""Amount"": 4}]}}}"
        ' This makes 101 transactions, 000 to 100, one second apart. Only 000 and 100 are
        ' Payments. A search that stops at 100 results gives 000 through 099, so 100, stamped 100
        ' seconds later, is reached only by a further search that starts after 099.
        ServerRecords("orders", "PayPal", "[" & String.Join(",", Enumerable.Range(0, 101).Select(Function(i) Row.Replace("%n%", i.ToString("000")).Replace("%type%", If(i = 0 OrElse i = 100, "Payment", "Transfer")).
                                                                                   Replace("%time%", #6/12/2026 1:00:00 AM#.AddSeconds(i).ToString("yyyy-MM-dd'T'HH:mm:ss'Z'")))) & "]")
        ProgramRun.AddItems("PP-CLIP")
        UseStore("PayPal{XML}", "PPStore", "", pCartID:="seller@example.com", pCartPath:="api_user", pAuthCode:="SIGNATURE1", pPassword:="pppass")
        DownloadAndImportDates(#6/12/2026#, #6/12/2026#)
        ' Importing 7PP100 shows that the later search ran and that its payment's details were
        ' fetched.
        Assert.Equal({"PP-CLIP 1"}, OrderLines("7PP100"))
    End Sub

    ''' <summary>A cart ID of two parts, user;account: the detail requests, as the search, are for the account.</summary>
    <Fact>
    Public Sub PayPalCartIdOfTwoPartsAsksTheDetailsForItsAccount()
        ServerRecords("orders", "PayPal", "[{""TransactionID"": ""8PP00001"", ""Type"": ""Payment"", ""Timestamp"": ""2026-06-14T10:00:00Z"", ""Status"": ""Completed"", ""GrossAmount"": 5,
             ""PaymentTransactionDetails"": {""PayerInfo"": {""Payer"": ""max@example.com"", ""PayerName"": {""FirstName"": ""Max"", ""LastName"": ""Orr""}},
               ""PaymentInfo"": {""TransactionID"": ""8PP00001"", ""PaymentDate"": ""2026-06-14T10:00:00Z"", ""GrossAmount"": 5},
               ""PaymentItemInfo"": {""PaymentItem"": [{""Name"": ""Pen"", ""Number"": ""PP-PEN"", ""Quantity"": 1, ""Amount"": 5}]}}}]")
        ProgramRun.AddItems("PP-PEN")
        ' The cart ID has two parts separated by ";", and the part after it is the account.
        UseStore("PayPal{XML}", "PPStore", "", pCartID:="api_user;seller@example.com", pCartPath:="api_user", pAuthCode:="SIGNATURE1", pPassword:="pppass")
        ' The log length before the download marks where this test's requests begin, so Substring
        ' keeps only the calls this download made.
        Dim Before = CartServerRun.Log().Length
        DownloadAndImportDates(#6/14/2026#, #6/14/2026#)
        Dim Calls = CartServerRun.Log().Substring(Before)
        Assert.Contains("<GetTransactionDetailsReq", Calls)
        ' A detail request was made, and none of them sent the whole two-part cart ID as its
        ' Subject.
        Assert.DoesNotContain("<Subject>api_user;seller@example.com</Subject>", Calls)
    End Sub

    <Fact>
    Public Sub EBayTokenIsFetchedByDoubleClickingTheAuthorizationCode()
        UseStore("EBay{API}", "EBStore", "seller1")
        ' WinForms has no public way to raise DoubleClick, so the protected OnDoubleClick is
        ' invoked through reflection. This fires the box's DoubleClick handlers as a user's
        ' double-click would.
        ProgramRun.OnUi(Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(aaaBase.FormMain.txtAuthCode(0), {EventArgs.Empty}))
        ' The latest token the server holds in its eBay tokens set; once the handler has run, the
        ' authorization-code box must resolve to it.
        Dim Token = CartServerRun.Records("tokens", "EBay").Last()("eBayAuthToken").ToString
        Assert.Equal(Token, ProgramRun.OnUi(Function() CommonM.GetAuthCode(aaaBase.FormMain.txtAuthCode(0).Text)))
    End Sub

    ''' <summary>Download Orders runs the order downloader beside the program, which asks the API for the orders of the dates with the user's token.</summary>
    <Fact>
    Public Sub EBayDownloadsTwoOrdersAndImportsThem()
        ' The seeded token is the same value that UseStore puts in the authorization-code box
        ' below.
        ServerRecords("tokens", "EBay", "[{""eBayAuthToken"": ""AgAAAA**EBTOKEN""}]")
        ServerRecords("orders", "EBay", "[
            {""OrderID"": ""110-1001"", ""OrderStatus"": ""Completed"", ""CreatedTime"": ""2026-10-05T10:00:00.000Z"", ""Total"": 12,
             ""ShippingAddress"": {""Name"": ""Nia Otto"", ""Street1"": ""1 Elm St"", ""CityName"": ""Mesa"", ""StateOrProvince"": ""AZ"", ""PostalCode"": ""85201"", ""Country"": ""US""},
             ""TransactionArray"": {""Transaction"": [{""Buyer"": {""Email"": ""nia@example.com""}, ""Item"": {""ItemID"": ""3301"", ""SKU"": ""EB-COIN"", ""Title"": ""Coin""}, ""QuantityPurchased"": 2, ""TransactionPrice"": 6}]}},
            {""OrderID"": ""110-1002"", ""OrderStatus"": ""Completed"", ""CreatedTime"": ""2026-10-06T10:00:00.000Z"", ""Total"": 21,
             ""ShippingAddress"": {""Name"": ""Pat Quinn"", ""Street1"": ""2 Oak St"", ""CityName"": ""Yuma"", ""StateOrProvince"": ""AZ"", ""PostalCode"": ""85364"", ""Country"": ""US""},
             ""TransactionArray"": {""Transaction"": [{""Buyer"": {""Email"": ""pat@example.com""}, ""Item"": {""ItemID"": ""3301"", ""SKU"": ""EB-COIN"", ""Title"": ""Coin""}, ""QuantityPurchased"": 1, ""TransactionPrice"": 6},
                                                     {""Buyer"": {""Email"": ""pat@example.com""}, ""Item"": {""ItemID"": ""3302"", ""SKU"": ""EB-STAMP"", ""Title"": ""Stamp""}, ""QuantityPurchased"": 3, ""TransactionPrice"": 5}]}},
            {""OrderID"": ""110-1003"", ""OrderStatus"": ""Completed"", ""CreatedTime"": ""2026-11-20T10:00:00.000Z"", ""Total"": 6,
             ""TransactionArray"": {""Transaction"": [{""Item"": {""ItemID"": ""3301"", ""SKU"": ""EB-COIN"", ""Title"": ""Coin""}, ""QuantityPurchased"": 1, ""TransactionPrice"": 6}]}}]")
        ProgramRun.AddItems("EB-COIN", "EB-STAMP")
        ' For this cart the base URL field is given "seller1", as in the token test above.
        UseStore("EBay{API}", "EBStore", "seller1", pAuthCode:="AgAAAA**EBTOKEN")
        ProgramRun.OnUi(Sub() aaaBase.FormMain.optCustNameOnly(0).Checked = True)
        ' The range covers the first two orders and not 110-1003, whose created time falls after
        ' it.
        DownloadAndImportDates(#10/1/2026#, #10/31/2026#)
        Assert.Equal({"EB-COIN 1", "EB-STAMP 3"}, OrderLines("110-1002"))
        ' The third order is absent from the downloaded file itself, not only from the import.
        Assert.DoesNotContain("110-1003", IO.File.ReadAllText(Directory.GetFiles(ProdFile("Data"), "LorveTorDownloadEBay*.tdt").Max()))
    End Sub

    ''' <summary>The weltaVio store, its product and variant codes taken from the named item fields.</summary>
    Private Shared Sub UseWeltaVio(pProductCode As String, pVariantCode As String)
        UseStore("weltaVio", "wvstore", "https://wvstore.worldsecuresystems.com/CatalystWebService/CatalystCRMWebservice.asmx", pCartID:="wvuser", pCartPath:="4321", pPassword:="wvsecret")
        ProgramRun.OnUi(Sub()
                            ' These two combos name the item fields that the upload takes the
                            ' product code and the variant code from; "--None--" is passed when no
                            ' variant code is used.
                            aaaBase.FormCartDefaults.cboBusCatProductCode.Text = pProductCode
                            aaaBase.FormCartDefaults.cboBusCatVariantCode.Text = pVariantCode
                        End Sub)
    End Sub

    ''' <summary>
    ''' The upload form made ready as the main window's Upload button makes it, Interface 1 ticked for
    ''' the upload of all items, then the upload its Upload All Checked button runs; returns the
    ''' reason and the form's status line.
    ''' </summary>
    Private Shared Function Upload() As String
        ' All of it runs on the UI thread because every step touches the upload form's controls.
        ' The form is readied with Logical_Form_Load, as the main window's Upload button readies
        ' it.
        Return ProgramRun.OnUi(Function()
                                   Dim U = aaaBase.FormWebUpload
                                   U.Logical_Form_Load()
                                   U.chkUpdateAutoActiveItems(0).Checked = True
                                   U.optUpLoadAllItems.Checked = True
                                   U.chkUploadAddItemsActive.Checked = False
                                   Dim Reason = ""
                                   ' Reason is filled by DoUpload and read afterwards. It is
                                   ' joined to lblMsg so that a failed assertion shows why the
                                   ' upload stopped.
                                   U.DoUpload(False, 0, -3, -3, Reason)
                                   Return Reason & " " & U.lblMsg.Text
                               End Function)
    End Function

    <Fact>
    Public Sub ProStoresUploadSetsTheProductsQuantity()
        ' One product at quantity 0; after the upload it must show the item's 6.
        ServerRecords("items", "ProStores", "[{""ProductNumber"": ""16001"", ""SKU"": ""PS-TRAY"", ""Quantity"": 0}]")
        ProgramRun.AddItems("PS-TRAY=6")
        UseStore("ProStores", "PSStore", "http://127.0.0.1:" & Port & "/servlet/xte/rest/mystore/xml", pCartPath:="mystore", pAuthCode:="PSTOKEN1")
        Dim Msg = Upload()
        Assert.True(CInt(CartServerRun.Records("items", "ProStores")(0)("Quantity")) = 6, Msg)
    End Sub

    ''' <summary>
    ''' The upload finds the cart's product ID of each item (named apart from its ALU) in the
    ''' program's item list, where the import of a downloaded order put it (the map's DBProductID
    ''' column); an item added later, of no order, is read from the cart by its part number.
    ''' </summary>
    <Fact>
    Public Sub NsCommerceUploadSetsTheStockOfEachProductItsOrdersSold()
        ' The order's two lines name cart products 7101 and 7102, and importing it is how the
        ' program learns those product IDs.
        ServerRecords("orders", "nsCommerce", "[{""OrderId"": 5101, ""OrderNumber"": 1101, ""CreateDate"": ""2026-01-07T10:00:00"", ""Status"": {""OrderStatusId"": 1, ""Name"": ""New""},
            ""Customer"": {""FirstName"": ""Cal"", ""LastName"": ""Orr"", ""EmailAddress"": ""cal@example.com""},
            ""LineItemList"": [{""ProductId"": 7101, ""PartNumber"": ""NS-TRAY"", ""Name"": ""Tray"", ""Qty"": 1, ""UnitPrice"": 4},
                               {""ProductId"": 7102, ""PartNumber"": ""NS-JUG"", ""Name"": ""Jug"", ""Qty"": 1, ""UnitPrice"": 4}]}]")
        ' Products 7101 and 7102 have no PartNumber on the cart, so they can be found only by the
        ' IDs that the import recorded. 7103 has a PartNumber and is found by it.
        ServerRecords("items", "nsCommerce", "[{""ProductId"": 7101, ""Name"": ""Tray"", ""QtyInStock"": 0}, {""ProductId"": 7102, ""Name"": ""Jug"", ""QtyInStock"": 0},
            {""ProductId"": 7103, ""PartNumber"": ""NS-CAP"", ""Name"": ""Cap"", ""QtyInStock"": 0}]")
        ' These items carry a name apart from their ALU, with on-hand quantities 5 and 7.
        ProgramRun.AddItems("NS-TRAY=5;Tray", "NS-JUG=7;Jug")
        UseStore("nsCommerce{API}", "NSStore", "http://127.0.0.1:" & Port & "/ns/SoapService.asmx", pAuthCode:="NSTOKEN1")
        DownloadAndImport(Sub() aaaBase.FormWebDownload.optNoParms(0).Checked = True)
        ' Added after the import, so no order gave this item a product ID. Its stock reaches the
        ' cart only through the part-number lookup.
        ProgramRun.AddItems("NS-CAP=9;Cap")
        Dim Msg = Upload()
        ' The cart's records are compared in their stored order (7101, 7102, 7103) with quantities
        ' 5, 7 and 9.
        Assert.True(CartServerRun.Records("items", "nsCommerce").Select(Function(i) CInt(i("QtyInStock"))).SequenceEqual({5, 7, 9}), Msg)
    End Sub

    <Fact>
    Public Sub WeltaVioUploadSetsTheProductsStock()
        ServerRecords("items", "weltaVio", "[{""productId"": 9101, ""productCode"": ""WV-BELT"", ""productName"": ""Belt"", ""inStock"": 0}]")
        ProgramRun.AddItems("WV-BELT=4")
        ' The product code is taken from the item's ALU, and no variant code is used.
        UseWeltaVio("ALU", "--None--")
        Dim Msg = Upload()
        Assert.True(CInt(CartServerRun.Records("items", "weltaVio")(0)("inStock")) = 4, Msg)
    End Sub

    ''' <summary>The stock of a variant goes to the variant of its own code, not to one listed before it whose code begins with it.</summary>
    <Fact>
    Public Sub WeltaVioUploadSetsTheStockOfTheVariantOfItsCode()
        ' WV-SOCK-10 is listed before WV-SOCK-1, and its code begins with "WV-SOCK-1", so a prefix
        ' match would send the stock to the wrong variant.
        ServerRecords("items", "weltaVio", "[{""productId"": 9201, ""productCode"": ""Sock"", ""productName"": ""Sock"", ""inStock"": 0,
            ""variations"": [{""ProductVariation"": {""code"": ""WV-SOCK-10"", ""inStock"": 1}}, {""ProductVariation"": {""code"": ""WV-SOCK-1"", ""inStock"": 2}}]}]")
        ProgramRun.AddItems("WV-SOCK-1=4;Sock")
        ' The product is found by the item's name (Sock), and the variant by its ALU.
        UseWeltaVio("Name", "ALU")
        Upload()
        ' The request log must show the code WV-SOCK-1 followed directly by inStock 4; any
        ' whitespace between the two elements is allowed.
        Assert.Matches("<cat:code>WV-SOCK-1</cat:code>\s*<cat:inStock>4<", CartServerRun.Log())
    End Sub

    ''' <summary>The product code from the item's custom field, for an item that the upload adds to the program's item list.</summary>
    <Fact>
    Public Sub WeltaVioUploadTakesTheProductCodeFromTheItemsCustomField()
        ServerRecords("items", "weltaVio", "[{""productId"": 9102, ""productCode"": ""WV-HAT"", ""productName"": ""Hat"", ""inStock"": 0}]")
        ' Adds the item straight through a QuickBooks POS request. Its ALU, HAT-1, differs from
        ' the cart code, and the cart code is held only in the custom field WebCode.
        ProgramRun.OnUi(Sub() QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><ItemInventoryAddRq><ItemInventoryAdd><ItemType t=""ENItemType"">itInventory</ItemType>" &
            "<ALU>HAT-1</ALU><Desc1>HAT-1</Desc1><QuantityOnHand>3</QuantityOnHand><DataExtRet><OwnerID>0</OwnerID><DataExtName>WebCode</DataExtName><DataExtValue>WV-HAT</DataExtValue></DataExtRet>" &
            "</ItemInventoryAdd></ItemInventoryAddRq></QBPOSXMLMsgsRq></QBPOSXML>"))
        UseWeltaVio("WebCode", "--None--")
        ' The custom-field names and their count are program-wide state, saved here so that the
        ' Finally can put them back.
        Dim Names = QBPOSCommon.CustFld4ItemsAR, Count = QBPOSCommon.cf4Indx
        ProgramRun.OnUi(Sub()
                            ' WebCode is made the one known item custom field, so that the upload
                            ' reads its value for the product code.
                            QBPOSCommon.CustFld4ItemsAR = {"WebCode", ""}
                            QBPOSCommon.cf4Indx = 1
                        End Sub)
        Try
            Dim Msg = Upload()
            ' The 3 is the QuantityOnHand of the added item, which reaches product WV-HAT only
            ' through the custom field.
            Assert.True(CInt(CartServerRun.Records("items", "weltaVio")(0)("inStock")) = 3, Msg)
        Finally
            ProgramRun.OnUi(Sub()
                                QBPOSCommon.CustFld4ItemsAR = Names
                                QBPOSCommon.cf4Indx = Count
                            End Sub)
        End Try
    End Sub

    ''' <summary>A settlement report is listed by its dates, saved as a file of its own named by its settlement ID, and its orders imported as sales receipts (it names no buyer).</summary>
    <Fact>
    Public Sub AmazonSettlementReportIsDownloadedAndImported()
        ' Settlement 5551 has three rows in the requested month: two for order 113-1 (a price row
        ' and a fee row) and one for 113-2. Settlement 5552 falls outside the range.
        ServerRecords("orders", "AmazonSettlement", "[
            {""settlement-id"": ""5551"", ""order-id"": ""113-1"", ""posted-date"": ""2026-07-02"", ""amount-type"": ""ItemPrice"", ""amount-description"": ""Principal"", ""amount"": 30, ""sku"": ""AZ-MUG"", ""quantity-purchased"": 2},
            {""settlement-id"": ""5551"", ""order-id"": ""113-1"", ""posted-date"": ""2026-07-02"", ""amount-type"": ""ItemFees"", ""amount-description"": ""Commission"", ""amount"": -4.5, ""sku"": ""AZ-MUG""},
            {""settlement-id"": ""5551"", ""order-id"": ""113-2"", ""posted-date"": ""2026-07-03"", ""amount-type"": ""ItemPrice"", ""amount-description"": ""Principal"", ""amount"": 12, ""sku"": ""AZ-TEA"", ""quantity-purchased"": 3},
            {""settlement-id"": ""5552"", ""order-id"": ""113-3"", ""posted-date"": ""2026-09-01"", ""amount-type"": ""ItemPrice"", ""amount-description"": ""Principal"", ""amount"": 8, ""sku"": ""AZ-TEA"", ""quantity-purchased"": 1}]")
        ProgramRun.AddItems("AZ-MUG", "AZ-TEA")
        UseStore("AmazonSettlement{API}", "AZSettle", "", pAuthCode:="A1MERCHANT", pPassword:="ATVPDKIKX0DER")
        ' Switches the import to sales receipts; the Finally puts back the sales-order choice that
        ' the other tests' OrderLines reads.
        ProgramRun.OnUi(Sub() aaaBase.FormMain.optSalesReceipt.Checked = True)
        Try
            DownloadAndImportDates(#7/1/2026#, #7/31/2026#)
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormMain.optSalesOrder.Checked = True)
        End Try
        ' Exactly one file, named after settlement 5551; the out-of-range settlement 5552 must not
        ' have been saved.
        Assert.Single(Directory.GetFiles(ProdFile("Data"), "LorveTorDownloadAZSettle*_5551.tdt"))
        ' The month pattern would also pick up a receipt from settlement 5552, so one imported by
        ' mistake would add a third entry and fail the match below.
        Dim Receipts = XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single()).Elements("SalesReceiptRet").Where(Function(r) r.Element("TxnDate").Value Like "0[79]/*/2026")
        ' Order 113-1 gives a price line (AZ-MUG, quantity 2, 30.00) and a fee line with no Qty
        ' element. ?.Value gives Nothing there, hence the double space before -4.50. Order 113-2
        ' gives AZ-TEA, quantity 3, 12.00.
        Assert.Equal({"AZ-MUG 2 30.00, AZ-MUG  -4.50", "AZ-TEA 3 12.00"}, Receipts.Select(Function(r) String.Join(", ", r.Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty")?.Value & " " & l.Element("ExtendedPrice").Value))))
    End Sub
End Class
