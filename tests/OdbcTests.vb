' Drives the program's download, import, flag-back, reset and upload jobs against a live cart
' database reached through the ODBC connection string in VELMELOR_ODBC. Each test first rebuilds
' the cart tables with MakeCart or its own table. SetUpInterface then points interface 0 at that
' database, and the program's controls are worked on its UI thread through ProgramRun.OnUi.
' InDownloadDialog posts the main window's click so the test thread can work the download dialog
' while that click is still running; DownloadAndImport and DownloadOnly wrap it. Results are
' checked in the cart tables through Sql and in the QBPOS XML file through QBPOSData and Receipt.
Imports System.Data.Odbc
Imports System.Threading
Imports System.Windows.Forms
Imports System.Xml.Linq
Imports VelmeLor

''' <summary>
''' The download and upload jobs of the cart-database interfaces, through the program's own code
''' against the MariaDB that tests/run.sh starts (VELMELOR_ODBC): an osCommerce{ODBC} interface whose base
''' URL is the connection string, with the shipped SQL\osCommerce.SQL, SQL\osCommerceItemUpdate.SQL and
''' MAPs\osCommerce.Map, and the cart tables and rows each test makes.
''' </summary>
<Collection("Program")>
Public Class OdbcTests
    ''' <summary>
    ''' Read once per run; every Sql call and the interface's base URL use it, so it must be set
    ''' before these tests start.
    ''' </summary>
    Private Shared ReadOnly ConnStr As String = Environment.GetEnvironmentVariable("VELMELOR_ODBC")
    ''' <summary>
    ''' The tests write their SQL and map files into this folder's SQL and MAPs subfolders, and the
    ''' interfaces set up here then read them.
    ''' </summary>
    Private Shared ReadOnly ProdFolder As String = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor")
    ''' <summary>
    ''' Shared by all tests of the class, so the two cart items are added to QBPOS by the first
    ''' SetUpInterface call only, not by every test.
    ''' </summary>
    Private Shared ItemsAdded As Boolean

    ''' <summary>
    ''' xUnit makes a new instance for each test, so this runs before every test: it adds the
    ''' automatic answers for prompts containing these phrases, then makes sure the program is
    ''' running.
    ''' </summary>
    Public Sub New()
        SyncLock ProgramRun.Messages
            ' KeyValuePair compares both key and value, so Contains stops the same rule being
            ' added again on each construction.
            For Each rule In {New KeyValuePair(Of String, String)("Initial Cart set", "No"), New KeyValuePair(Of String, String)("Invoke Connection String", "No")}
                If Not ProgramRun.Answers.Contains(rule) Then ProgramRun.Answers.Add(rule)
            Next
        End SyncLock
        ' Called on every construction, as the import tests' Ready does too, so it must return at
        ' once when the program is already running.
        ProgramRun.Start()
    End Sub

    ''' <summary>Runs a statement on the cart database, the values as parameters; returns the first value it selects.</summary>
    Private Shared Function Sql(statement As String, ParamArray values() As Object) As Object
        ' A fresh connection for each statement, so each statement stands alone and no connection
        ' stays open between tests.
        Using cn As New OdbcConnection(ConnStr)
            cn.Open()
            Using cmd As New OdbcCommand(statement, cn)
                For Each v In values
                    ' ODBC parameters are positional: each ? is bound in the order the values are
                    ' added, so the p0, p1 names only need to differ. For example, the customers
                    ' insert binds 7001, Ann and the last name to its three marks.
                    cmd.Parameters.AddWithValue("p" & cmd.Parameters.Count, v)
                Next
                ' Returns the first column of the first row. DDL and INSERT callers ignore the
                ' result, and only COUNT and SELECT callers use it.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>The osCommerce tables the shipped SQL reads, with two new orders of the two customers named.</summary>
    Private Shared Sub MakeCart(lastName1 As String, lastName2 As String)
        ' Drops and recreates every table each time, so each test starts from exactly the two
        ' orders below, whatever an earlier test flagged or added.
        For Each table In {"orders", "orders_products", "orders_total", "customers", "products"}
            Sql("DROP TABLE IF EXISTS " & table)
        Next
        Sql("CREATE TABLE customers (customers_id INT PRIMARY KEY, customers_firstname VARCHAR(32), customers_lastname VARCHAR(32))")
        ' lorvetor_qb_imported defaults to 0, so new orders count as not yet imported; the
        ' flag-back and reset tests set it and clear it.
        Sql("CREATE TABLE orders (orders_id INT PRIMARY KEY, customers_id INT, customers_street_address VARCHAR(64), customers_city VARCHAR(32), customers_postcode VARCHAR(10), customers_state VARCHAR(32), customers_telephone VARCHAR(32), customers_email_address VARCHAR(96), date_purchased DATETIME, lorvetor_qb_imported INT NOT NULL DEFAULT 0)")
        Sql("CREATE TABLE orders_products (orders_products_id INT AUTO_INCREMENT PRIMARY KEY, orders_id INT, products_model VARCHAR(32), products_name VARCHAR(64), final_price DECIMAL(15,4), products_quantity INT)")
        Sql("CREATE TABLE orders_total (orders_total_id INT AUTO_INCREMENT PRIMARY KEY, orders_id INT, title VARCHAR(64), text VARCHAR(64), value DECIMAL(15,4), class VARCHAR(32), sort_order INT)")
        Sql("CREATE TABLE products (products_id INT PRIMARY KEY, products_model VARCHAR(32), products_quantity INT)")
        ' Each row holds the order id (also used as customer id), first name, last name, model,
        ' product name, price and quantity. Order 7001 gives 12.5 × 2 = 25 and order 7002 gives
        ' 7.25 × 1 = 7.25, the totals Receipt later returns.
        For Each o In {New Object() {7001, "Ann", lastName1, "ODBCA-1", "Odbc Widget", 12.5D, 2}, New Object() {7002, "Bob", lastName2, "ODBCA-2", "Odbc Gadget", 7.25D, 1}}
            Dim total = CDec(o(5)) * CInt(o(6))
            Sql("INSERT INTO customers VALUES (?, ?, ?)", o(0), o(1), o(2))
            ' date_purchased is NOW(), so both orders fall on today; the date-range test moves
            ' 7001 back two days.
            Sql("INSERT INTO orders (orders_id, customers_id, customers_street_address, customers_city, customers_postcode, customers_state, customers_telephone, customers_email_address, date_purchased) VALUES (?, ?, ?, ?, ?, ?, ?, ?, NOW())", o(0), o(0), "1 Main St", "Springfield", "62701", "IL", "555-0100", "odbc@example.com")
            Sql("INSERT INTO orders_products (orders_id, products_model, products_name, final_price, products_quantity) VALUES (?, ?, ?, ?, ?)", o(0), o(3), o(4), o(5), o(6))
            ' One ot_total row per order, its text formatted like $25.00; the null-title test
            ' expects that text as field 16 of order 7001's line.
            Sql("INSERT INTO orders_total (orders_id, title, text, value, class, sort_order) VALUES (?, ?, ?, ?, ?, ?)", o(0), "Total:", total.ToString("$0.00"), total, "ot_total", 1)
        Next
    End Sub

    ''' <summary>
    ''' The items in QBPOS, then Interface 1 set up as a user sets it: the cart picked in its combo (its cart
    ''' path becomes FILE:osCommerce.SQL), its name, the connection string as base URL, customers by last and
    ''' first name, and the flag-back SQL file when one is named.
    ''' </summary>
    Private Shared Sub SetUpInterface(Optional cart As String = "osCommerce{ODBC}", Optional flagSql As String = "")
        ' Adds ODBCA-1 and ODBCA-2 on the first call only. The imports need them to exist already,
        ' because chkAddItem is cleared below.
        If Not ItemsAdded Then ProgramRun.AddItems("ODBCA-1=0", "ODBCA-2=0")
        ItemsAdded = True
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            ' Makes interface 0 the current one, matching the (0) controls set
                            ' below.
                            aaaBase.ThisStoreNdx = 0
                            aaaBase.FormSettings.chkTaxNone.Checked = True
                            f.chkAddCust.Checked = True
                            f.chkAddItem.Checked = False
                            f.optSalesReceipt.Checked = True
                            ' Picked by index in the combo's item list rather than by Text.
                            ' IndexOf gives -1 for a name not in the list, which leaves no cart
                            ' selected.
                            f.cboCart(0).SelectedIndex = f.cboCart(0).Items.IndexOf(cart)
                            f.optCustLastAndFirst(0).Checked = True
                            f.txtStoreName(0).Text = "OdbcShop"
                            f.txtBaseURL(0).Text = ConnStr
                            ' Read after the cart is picked. The tests that pass Cart32{ODBC}
                            ' write their own Cart32.SQL and Cart32.Map beforehand.
                            f.txtCartPath(0).Text = "FILE:" & aaaBase.CartProfile & ".SQL"
                            ' Option 9, which the import tests' Ready turns on, is cleared here,
                            ' since both test classes share one running program.
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(9, False)
                            ' Flag-back is on only when a flag SQL file is named. Most tests
                            ' therefore leave their orders unflagged, and the same orders can be
                            ' downloaded again.
                            aaaBase.FormWebDownload.chkSQLTransOK(0).Checked = flagSql <> ""
                            aaaBase.FormWebDownload.txtTrnsOKSQLStringFFN(0).Text = flagSql
                            ' Runs after all settings above, so the current-store list is rebuilt
                            ' from them; index 0 then picks interface 0.
                            f.FillStoreCurrent()
                            f.cboStoreCurrent.SelectedIndex = 0
                        End Sub)
    End Sub

    ''' <summary>
    ''' Clicks the main window's button; in the download dialog it opens, picks "No parameters" and runs
    ''' pInDialog (which clicks the dialog's button), then closes the dialog if it is still up. Returns the
    ''' result of pInDialog once the main window's click has ended.
    ''' </summary>
    Private Shared Function InDownloadDialog(pMainButton As Func(Of Button), pInDialog As Func(Of frmWebDownLoad, String)) As String
        ' Set by the posted click when it returns or throws. This lets the test thread tell a
        ' dialog that never opened from one still open.
        Dim done As New ManualResetEventSlim
        ' The click is posted with BeginInvoke instead of run inside OnUi. The click does not
        ' return while the dialog is up, so running it directly would block OnUi and the test
        ' thread with it.
        ProgramRun.OnUi(Sub() aaaBase.FormMain.BeginInvoke(Sub()
                                                              Try
                                                                  pMainButton().PerformClick()
                                                              Finally
                                                                  done.Set()
                                                              End Try
                                                          End Sub))
        ' Polls every 200 ms for up to two minutes, until the dialog shows or the click has
        ' already ended. Each check runs on the UI thread, which still answers because the open
        ' dialog keeps its message loop running.
        Dim limit = Date.Now.AddMinutes(2)
        While Not ProgramRun.OnUi(Function() aaaBase.FormWebDownload.Visible) AndAlso Not done.IsSet AndAlso Date.Now < limit
            Thread.Sleep(200)
        End While
        ' If the click ended before any dialog appeared, the messages gathered so far are joined
        ' into the failure text to show why.
        Assert.False(done.IsSet, "no download dialog: " & String.Join(" | ", ProgramRun.Messages))
        Dim result = ProgramRun.OnUi(Function()
                                         Dim d = aaaBase.FormWebDownload
                                         ' No parameters is set first as the default; pInDialog
                                         ' may pick another range, as the date and last-ID tests
                                         ' do, before it clicks.
                                         d.optNoParms(0).Checked = True
                                         Dim r = pInDialog(d)
                                         ' Close without import is clicked only when the dialog is
                                         ' still shown, so a dialog the action already closed is
                                         ' not clicked again.
                                         If d.Visible Then d.cmdCloseNoImport.PerformClick()
                                         Return r
                                     End Function)
        ' The result is taken while the click is still running. Waiting for done afterwards makes
        ' sure the import or upload it started has finished before the test checks any data.
        Assert.True(done.Wait(TimeSpan.FromMinutes(3)), "the download did not end")
        Return result
    End Function

    ''' <summary>Download Orders, then DownLoad and Import; returns the order file written.</summary>
    Private Shared Function DownloadAndImport() As String
        Return InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                             d.cmdGoAndImport.PerformClick()
                                                                             ' Read right after the click, so it names the file
                                                                             ' this download wrote.
                                                                             Return aaaBase.FileToImport
                                                                         End Function)
    End Function

    ''' <summary>Download Orders, then Download Only to a file; returns the lines of the order file written.</summary>
    Private Shared Function DownloadOnly() As String()
        Dim file = InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                                d.cmdGo.PerformClick()
                                                                                Return aaaBase.FileToImport
                                                                            End Function)
        Return IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray()
    End Function

    Private Shared Function QBPOSData() As XElement
        ' Loaded on the UI thread, so the file is read between program actions. Single fails if
        ' the data folder holds no QBPOS-*.xml file or several.
        Return ProgramRun.OnUi(Function() XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single()))
    End Function

    ''' <summary>The lines (item, quantity and price) and the total of the customer's sales receipt in QBPOS.</summary>
    Private Shared Function Receipt(lastName As String) As String
        Dim data = QBPOSData()
        ' Single fails when the last name matches no customer or more than one, so each test uses
        ' last names of its own.
        Dim id = data.Elements("CustomerRet").Single(Function(c) c.Element("LastName")?.Value = lastName).Element("ListID").Value
        Dim r = data.Elements("SalesReceiptRet").Single(Function(x) x.Element("CustomerListID")?.Value = id)
        ' Values are taken as written in the file, e.g. ODBCA-1 2 12.50 = 25, the total without
        ' trailing zeros.
        Return String.Join(", ", r.Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value)) & " = " & r.Element("Total").Value
    End Function

    ''' <summary>
    ''' Default interface end to end: the order file written by the shipped SQL, then one receipt
    ''' for each of the two orders.
    ''' </summary>
    <Fact>
    Public Sub DownloadSelectsTheOrdersIntoTheFileThatImports()
        MakeCart("Odbcorda", "Odbcordb")
        SetUpInterface()
        Dim file = DownloadAndImport()
        ' The heading plus one line per order gives three non-blank lines.
        Dim lines = IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray()
        Assert.Equal(3, lines.Length)
        Assert.StartsWith("orders_id" & vbTab & "customers_firstname" & vbTab, lines(0))
        Assert.StartsWith("7001" & vbTab & "Ann" & vbTab & "Odbcorda" & vbTab, lines(1))
        Assert.Equal("ODBCA-1 2 12.50 = 25", Receipt("Odbcorda"))
        Assert.Equal("ODBCA-2 1 7.25 = 7.25", Receipt("Odbcordb"))
    End Sub

    ''' <summary>A column to mask that comes first in the query (orders_id) is masked in the order file.</summary>
    <Fact>
    Public Sub ColumnToMaskFirstInTheQueryIsMasked()
        MakeCart("Odbcmaska", "Odbcmaskb")
        SetUpInterface()
        ProgramRun.OnUi(Sub() aaaBase.FormSettings.txtODBCFldsToMask(3).Text = "orders_id")
        Try
            Assert.StartsWith("***masked***" & vbTab & "Ann" & vbTab, DownloadOnly()(1))
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormSettings.txtODBCFldsToMask(3).Text = "")
        End Try
    End Sub

    ''' <summary>The download window's date range takes the orders from its From date to its To date.</summary>
    <Fact>
    Public Sub DateRangeDownloadsTheOrdersFromTheFromDate()
        MakeCart("Odbcrangea", "Odbcrangeb")
        ' 7001 moved two days back still lies after the From date three days back, so both orders
        ' come, 7001 first.
        Sql("UPDATE orders SET date_purchased = ? WHERE orders_id = ?", Today.AddDays(-2), 7001)
        SetUpInterface()
        Dim file = InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                                d.optDateRange(0).Checked = True
                                                                                d.dtpFrom(0).Value = Today.AddDays(-3)
                                                                                d.dtpTo(0).Value = Today
                                                                                d.cmdGo.PerformClick()
                                                                                Return aaaBase.FileToImport
                                                                            End Function)
        Dim lines = IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray()
        ' Skip(1) passes over the heading; the first tab-separated field of each order line is its
        ' orders_id.
        Assert.Equal({"7001", "7002"}, lines.Skip(1).Select(Function(l) l.Split(vbTab(0))(0)).ToArray())
    End Sub

    ''' <summary>An interface's own SQL with a WHERE and a GROUP BY list of over 120 characters before ORDER BY, from a last order ID.</summary>
    <Fact>
    Public Sub LastIDGoesBeforeALongGroupBy()
        MakeCart("Odbcgrpa", "Odbcgrpb")
        ' The column list runs past 120 characters, and the statement has WHERE, GROUP BY and
        ' ORDER BY. The last-ID condition has to join the existing WHERE ahead of GROUP BY for the
        ' SQL to run.
        Dim cols = "orders.orders_id, customers.customers_firstname, customers.customers_lastname, orders.customers_street_address, orders.customers_city, orders.customers_postcode"
        ' Written as Cart32.SQL and Cart32.Map, which the Cart32{ODBC} interface set up below
        ' reads.
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "Cart32.SQL"), "SELECT " & cols & " FROM orders, customers WHERE orders.customers_id = customers.customers_id GROUP BY " & cols & " ORDER BY orders.orders_id" & vbLf)
        IO.File.WriteAllText(Path.Combine(ProdFolder, "MAPs", "Cart32.Map"), "HdrRow=1" & vbLf & "DocNum" & vbTab & "orders_id" & vbLf & "Fname" & vbTab & "customers_firstname" & vbLf & "Lname" & vbTab & "customers_lastname" & vbLf)
        SetUpInterface("Cart32{ODBC}")
        Dim file = InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                                d.optLastID(0).Checked = True
                                                                                ' Last order ID 7001 takes only later orders, so
                                                                                ' 7002 alone is written.
                                                                                d.txtLastOrderID(0).Text = "7001"
                                                                                d.cmdGo.PerformClick()
                                                                                Return aaaBase.FileToImport
                                                                            End Function)
        Dim lines = IO.File.ReadAllLines(file).Where(Function(l) l <> "").ToArray()
        Assert.Equal({"7002"}, lines.Skip(1).Select(Function(l) l.Split(vbTab(0))(0)).ToArray())
    End Sub

    ''' <summary>Order totals with no title (NULL) in the per-order statement: the orders are written, the title empty.</summary>
    <Fact>
    Public Sub NullInThePerOrderStatementIsAnEmptyField()
        MakeCart("Odbcnulla", "Odbcnullb")
        ' Every total's title is NULL; order 7001's line must still come, with field 15 (the
        ' title) empty and field 16 (the text) $25.00.
        Sql("UPDATE orders_total SET title = NULL")
        SetUpInterface()
        Dim fields = DownloadOnly().Single(Function(l) l.StartsWith("7001" & vbTab)).Split(vbTab)
        Assert.Equal({"", "$25.00"}, {fields(15), fields(16)})
    End Sub

    ''' <summary>An interface's own SQL whose first order line has no product id (NULL): both orders are written.</summary>
    <Fact>
    Public Sub OrderLineWithNullProductIDIsWritten()
        MakeCart("Odbcnoida", "Odbcnoidb")
        ' The second statement puts each line's products_model into %productid%, here NULL for
        ' order 7001's only line.
        Sql("UPDATE orders_products SET products_model = NULL WHERE orders_id = ?", 7001)
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "Cart32.SQL"), "SELECT o.orders_id, c.customers_lastname, op.products_model FROM orders o, orders_products op, customers c WHERE o.orders_id = op.orders_id AND o.customers_id = c.customers_id ORDER BY o.orders_id;" & vbLf &
                             "SELECT products_quantity FROM products WHERE products_model = '%productid%';" & vbLf)
        IO.File.WriteAllText(Path.Combine(ProdFolder, "MAPs", "Cart32.Map"), "HdrRow=1" & vbLf & "DocNum" & vbTab & "orders_id" & vbLf & "Lname" & vbTab & "customers_lastname" & vbLf & "DBNameProductID" & vbTab & "products_model" & vbLf)
        SetUpInterface("Cart32{ODBC}")
        Assert.Equal({"7001", "7002"}, DownloadOnly().Skip(1).Select(Function(l) l.Split(vbTab(0))(0)).ToArray())
    End Sub

    <Fact>
    Public Sub ImportedOrdersAreFlaggedAndNotSelectedAgain()
        MakeCart("Odbcflaga", "Odbcflagb")
        ' %OrderID% is filled for each imported order, so both orders get flag 1 and the next
        ' download selects nothing.
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "OdbcShopFlag.SQL"), "UPDATE orders SET lorvetor_qb_imported = 1 WHERE orders_id = %OrderID%;" & vbLf)
        SetUpInterface(flagSql:="OdbcShopFlag.SQL")
        DownloadAndImport()
        ' COUNT(*) comes back as a 64-bit integer, so it is compared as 2L after CLng.
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM orders WHERE lorvetor_qb_imported = ?", 1)))
        Assert.Empty(DownloadOnly())
    End Sub

    ''' <summary>ZenCart{ODBC}, which the program folds into osCommerce, on the same shipped SQL and map.</summary>
    <Fact>
    Public Sub ZenCartDownloadsImportsAndFlagsOnTheOsCommerceFiles()
        MakeCart("Odbczena", "Odbczenb")
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "ZenShopFlag.SQL"), "UPDATE orders SET lorvetor_qb_imported = 1 WHERE orders_id = %OrderID%;" & vbLf)
        ' The same flag-back as the default interface, with the cart name and flag file passed by
        ' position.
        SetUpInterface("ZenCart{ODBC}", "ZenShopFlag.SQL")
        DownloadAndImport()
        Assert.Equal("ODBCA-1 2 12.50 = 25", Receipt("Odbczena"))
        Assert.Equal(2L, CLng(Sql("SELECT COUNT(*) FROM orders WHERE lorvetor_qb_imported = ?", 1)))
    End Sub

    <Fact>
    Public Sub ResetDatabaseFlagsClearsTheImportedFlags()
        MakeCart("Odbcreseta", "Odbcresetb")
        ' Both orders are flagged first, so a reset that affects 2 rows shows it cleared them all.
        Sql("UPDATE orders SET lorvetor_qb_imported = ?", 1)
        ' %qbimportedflag% and %flag% expand to the flag column and 0, as the exact message
        ' checked below shows.
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "OdbcShopReset.SQL"), "UPDATE orders SET %qbimportedflag% = %flag%" & vbLf)
        SetUpInterface()
        SyncLock ProgramRun.Messages
            ' Inserted at the front so they are matched before any earlier rule; one answers the
            ' reset question, the other its confirmation.
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("RESET imported flag", "Yes"))
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("confirm the database Reset", "Yes"))
        End SyncLock
        Dim msg = InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                               d.txtResetSQLFile(0).Text = "OdbcShopReset.SQL"
                                                                               d.cmdDataBaseReset.PerformClick()
                                                                               Return d.lblMsg.Text
                                                                           End Function)
        ' Exact text, including the three spaces between the expanded statement and completed.
        Assert.Equal("UPDATE orders SET lorvetor_qb_imported = 0   completed, rows affected=2", msg)
        Assert.Equal(0L, CLng(Sql("SELECT COUNT(*) FROM orders WHERE lorvetor_qb_imported = ?", 1)))
    End Sub

    ''' <summary>Reset Database Flags with the last order date option: the reset runs with the date condition.</summary>
    <Fact>
    Public Sub ResetWithLastOrderDateRunsWithTheDateCondition()
        MakeCart("Odbcrsdta", "Odbcrsdtb")
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "OdbcShopReset.SQL"), "UPDATE orders SET %qbimportedflag% = %flag%" & vbLf)
        SetUpInterface()
        SyncLock ProgramRun.Messages
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("RESET imported flag", "Yes"))
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("confirm the database Reset", "Yes"))
        End SyncLock
        Dim msg = InDownloadDialog(Function() aaaBase.FormMain.cmdDownload, Function(d)
                                                                               d.txtResetSQLFile(0).Text = "OdbcShopReset.SQL"
                                                                               d.optLastOrderDate(0).Checked = True
                                                                               ' The From time is 09:00 ten days back. Only the
                                                                               ' appended date_purchased condition in the message
                                                                               ' is checked, not which rows changed.
                                                                               d.dtpFromLast(0).Value = Today.AddDays(-10).AddHours(9)
                                                                               d.cmdDataBaseReset.PerformClick()
                                                                               Return d.lblMsg.Text
                                                                           End Function)
        Assert.Contains("completed", msg)
        Assert.Contains(" date_purchased > '", msg)
    End Sub

    ''' <summary>The trial reads 25 rows of the per-order statement (the order totals) and says so.</summary>
    <Fact>
    Public Sub TrialKeepsTwentyFiveTotalsOfAnOrder()
        MakeCart("Odbccapa", "Odbccapb")
        ' Thirty fees on 7002, with sort orders 2 to 31 after its Total: row, make 31 total rows
        ' against the limit of 25.
        For i = 1 To 30
            Sql("INSERT INTO orders_total (orders_id, title, text, value, class, sort_order) VALUES (?, ?, ?, ?, ?, ?)", 7002, "Fee " & i, "$1.00", 1, "ot_fee", i + 1)
        Next
        SetUpInterface()
        Dim seen = ProgramRun.Messages.Count
        Dim fields = DownloadOnly().Single(Function(l) l.StartsWith("7002" & vbTab)).Split(vbTab)
        ' 14 columns of the order, three slots of 6 for the extra statement, then the order's totals.
        Dim totals = Enumerable.Range(0, 40).Select(Function(k) 33 + 6 * k).TakeWhile(Function(c) c < fields.Length AndAlso fields(c) <> "").Select(Function(c) fields(c)).ToArray()
        Assert.Equal(25, totals.Length)
        ' The 25 rows kept are Total: and then Fee 1 to Fee 24, so Fee 25 onward are dropped.
        Assert.Equal({"Total:", "Fee 24"}, {totals.First(), totals.Last()})
        ' Skip(seen) looks only at messages raised during this download.
        Assert.Contains(ProgramRun.Messages.Skip(seen), Function(m) m.StartsWith("Trial Version Limited to 25 records"))
    End Sub

    ''' <summary>
    ''' Upload of quantities, first through the shipped item-update command, then through the
    ''' store's own command file.
    ''' </summary>
    <Fact>
    Public Sub UploadWritesTheQuantityToTheCartsProducts()
        MakeCart("Odbcupa", "Odbcupb")
        Sql("INSERT INTO products VALUES (?, ?, ?)", 509, "ODBCA-9", 40)
        SetUpInterface()
        ' ODBCA-9 is added with 7 on hand; the upload must write 7 over the cart's 40.
        ProgramRun.AddItems("ODBCA-9=7")
        Dim seen = ProgramRun.Messages.Count
        ProgramRun.OnUi(Sub()
                            Dim u = aaaBase.FormWebUpload
                            ' The form's load code runs first; the automatic-items and all-items
                            ' options are set after it, just before the upload.
                            u.Logical_Form_Load()
                            u.chkUpdateAutoActiveItems(0).Checked = True
                            u.optUpLoadAllItems.Checked = True
                            u.chkUploadAddItemsActive.Checked = False
                            u.DoUpload(False, 0, -3, -3, "")
                        End Sub)
        Assert.Equal(7, CInt(Sql("SELECT products_quantity FROM products WHERE products_id = ?", 509)))
        Assert.DoesNotContain(ProgramRun.Messages.Skip(seen), Function(m) m.Contains("Err="))
        ' The store's own command also sets the price: an item with no price in QBPOS keeps the cart's price.
        Sql("ALTER TABLE products ADD final_price DECIMAL(15,4) NOT NULL DEFAULT 9.5")
        Sql("INSERT INTO products (products_id, products_model, products_quantity) VALUES (?, ?, ?)", 508, "ODBCA-8", 40)
        ' ODBCA-8 is added straight through the session manager with 4 on hand and no price.
        ProgramRun.OnUi(Sub() QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><ItemInventoryAddRq><ItemInventoryAdd><ItemType t=""ENItemType"">itInventory</ItemType><ALU>ODBCA-8</ALU><Desc1>ODBCA-8</Desc1><QuantityOnHand>4</QuantityOnHand></ItemInventoryAdd></ItemInventoryAddRq></QBPOSXMLMsgsRq></QBPOSXML>"))
        Dim cmd = Path.Combine(ProdFolder, "SQL", "OdbcShopItemUpdate.SQL")
        ' The first statement looks up products_id by model, and the second updates that row. The
        ' file is deleted in Finally, so later uploads go back to the shipped command.
        IO.File.WriteAllText(cmd, "SELECT products_id FROM products WHERE products_model = '%productcode%';" & vbLf & "UPDATE products SET products_quantity = %qtyoh% , %dbnameprice% = %price% WHERE products_id = %productid%;" & vbLf)
        Try
            ProgramRun.OnUi(Sub() aaaBase.FormWebUpload.DoUpload(False, 0, -3, -3, ""))
        Finally
            IO.File.Delete(cmd)
        End Try
        ' Row 508 gets quantity 4 from QBPOS and keeps its 9.5.
        Assert.Equal({4D, 9.5D}, {CDec(Sql("SELECT products_quantity FROM products WHERE products_id = ?", 508)), CDec(Sql("SELECT final_price FROM products WHERE products_id = ?", 508))})
    End Sub

    ''' <summary>Download Items of an AceFlex{ODBC} interface, with the items SQL and map its user writes.</summary>
    <Fact>
    Public Sub DownloadItemsAddsTheCartsItemsToQBPOS()
        Sql("DROP TABLE IF EXISTS aceflex_items")
        Sql("CREATE TABLE aceflex_items (item_no VARCHAR(32), description VARCHAR(64), price DECIMAL(15,4), qty INT, upc VARCHAR(14))")
        ' Two rows in one insert, with their ten values bound in order.
        Sql("INSERT INTO aceflex_items VALUES (?, ?, ?, ?, ?), (?, ?, ?, ?, ?)", "ACE-101", "Ace Hammer", 9.5D, 3, "012345678905", "ACE-102", "Ace Saw", 19.75D, 4, "012345678912")
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "AceFlex.SQL"), "SELECT item_no FROM aceflex_items" & vbLf)
        IO.File.WriteAllText(Path.Combine(ProdFolder, "SQL", "AceFlexItems.SQL"), "SELECT item_no, description, price, qty, upc FROM aceflex_items" & vbLf)
        IO.File.WriteAllText(Path.Combine(ProdFolder, "MAPs", "AceFlex.Map"), "HdrRow=1" & vbLf & "InvItem" & vbTab & "item_no" & vbLf & "Desc" & vbTab & "description" & vbLf &
                             "LinePrice" & vbTab & "price" & vbLf & "LineQty" & vbTab & "qty" & vbLf & "UPC" & vbTab & "upc" & vbLf)
        SetUpInterface("AceFlex{ODBC}")
        ProgramRun.OnUi(Sub()
                            QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq><DepartmentAddRq><DepartmentAdd>" &
                                    "<DepartmentName>Tools</DepartmentName><DepartmentCode>TL</DepartmentCode></DepartmentAdd></DepartmentAddRq></QBPOSXMLMsgsRq></QBPOSXML>")
                            ' The department list is cleared and queried again, so the new Tools
                            ' department is known before it is picked for new items.
                            CommonM.CollectionClear(QBPOSCommon.DepartmentCollection)
                            QBPOSCommon.QBPOSDepartmentQuerySub(pCol:=QBPOSCommon.DepartmentCollection, pDoCol:=True)
                            ' Add Item is turned on here, unlike in SetUpInterface, so the
                            ' downloaded items become new QBPOS items.
                            aaaBase.FormMain.chkAddItem.Checked = True
                            aaaBase.FormMain.cboInvItemType.SelectedIndex = 0
                            aaaBase.FormMain.cboDeptNewItem.Text = "Tools"
                        End Sub)
        InDownloadDialog(Function() aaaBase.FormMain.cmdDownloadItems, Function(d)
                                                                          d.cmdGoAndImport.PerformClick()
                                                                          Return ""
                                                                      End Function)
        ' Filtered by the ACE- prefix so items from other tests don't count; the expected order is
        ' that of the table's rows.
        Dim items = QBPOSData().Elements("ItemInventoryRet").Where(Function(x) x.Element("ALU").Value.StartsWith("ACE-"))
        Assert.Equal({"ACE-101 Ace Hammer", "ACE-102 Ace Saw"}, items.Select(Function(x) x.Element("ALU").Value & " " & x.Element("Desc1").Value).ToArray())
    End Sub
End Class
