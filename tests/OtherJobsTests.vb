' These xUnit tests drive the running program through its own menu items, buttons and forms. Each
' test starts the shared program run and sets up interface rows, map and data files, POS records
' through XML requests, or a cart server process under mono. It then raises a control's Click
' event on the UI thread and checks the files written, the server's request log, control and
' global state, or the messages shown. The program's globals and forms outlive each test in the
' "Program" collection. For that reason, tests that change settings, servers, handlers or files
' put them back in Finally blocks.
Imports System.Threading
Imports System.Windows.Forms
Imports Newtonsoft.Json.Linq
Imports VelmeLor

''' <summary>
''' The main window's other jobs, each driven from its menu item or button in the running
''' program: Download All Channels, polling, Merge Downloaded Files, Write Pick Tickets File, the upload
''' form, ListID lookups, POS Stores to Sites, Clear Authorizations, the logs, Open QuickBooks POS and
''' change server, and the generic interfaces' script download.
''' </summary>
<Collection("Program")>
Public Class OtherJobsTests
    ''' <summary>A cart server of these tests' own, beside the run's (CartServerRun.Port).</summary>
    Private Shared ReadOnly CartPort As Integer = CartServerRun.Port + 1000

    ''' <summary>A click as the control gets it from the user (also for buttons on a tab not shown).</summary>
    Private Shared Sub Click(c As Object)
        ' OnClick is protected, so it is found by reflection on the base type that declares it.
        ' Anything that is not a ToolStripItem is taken as a Control, so an object that is neither
        ' makes the Invoke throw. Calling OnClick directly raises Click even where
        ' Button.PerformClick would do nothing because the button cannot be selected.
        Dim t = If(TypeOf c Is ToolStripItem, GetType(ToolStripItem), GetType(Control))
        ' Handlers see EventArgs.Empty rather than mouse data. An exception thrown by a handler
        ' comes back wrapped in a TargetInvocationException.
        t.GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' The interfaces a user sets on the Interface tabs: each "name|cart|base URL" fills one row (with an
    ''' empty map of the interface's name), the other rows are emptied, and the list is rebuilt.
    ''' </summary>
    Private Shared Sub Interfaces(ParamArray rows As String())
        ' All reads and writes of the controls happen inside ProgramRun.OnUi, on the UI thread.
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            ' The default cart is the first row's middle field, so at least one
                            ' row is required; with none, rows(0) throws. For example, "Yahoo
                            ' Shop|Yahoo|" splits into {"Yahoo Shop", "Yahoo", ""}, which makes
                            ' DefaultCart "Yahoo".
                            aaaBase.DefaultCart = rows(0).Split("|"c)(1)
                            aaaBase.FormSettings.chkTaxNone.Checked = True
                            ' The loop covers every row the form has, not only the rows given, so
                            ' rows from an earlier test are blanked.
                            For i = 0 To f.txtBaseURL.Count - 1
                                ' A missing row becomes "||", which splits into three empty
                                ' fields: no name, no cart and no URL.
                                Dim r = If(i < rows.Length, rows(i), "||").Split("|"c)
                                ' IndexOf gives -1 for a cart name not in the list, and Math.Max
                                ' turns that into 0. An empty or unknown cart therefore selects
                                ' the first entry instead of throwing.
                                f.cboCart(i).SelectedIndex = Math.Max(0, f.cboCart(i).Items.IndexOf(r(1)))
                                f.txtStoreName(i).Text = r(0)
                                f.txtBaseURL(i).Text = r(2)
                                ' Only named rows get a map file, and each one is empty. The map
                                ' folder's backslashes are turned to forward slashes, as every
                                ' path built by these tests is.
                                If r(0) <> "" Then IO.File.WriteAllText(CommonM.MapPath.Replace("\", "/") & r(0) & ".Map", "")
                            Next
                            ' The interface list is rebuilt from the rows just set, and only then
                            ' is its first entry selected. Selecting before the rebuild would pick
                            ' from the old list.
                            f.FillStoreCurrent()
                            f.cboStoreCurrent.SelectedIndex = 0
                        End Sub)
    End Sub

    ''' <summary>The cart web API stand-in, answering from its own data folder until it is killed.</summary>
    Private Shared Function StartCarts(data As String) As Process
        ' The folder exists before the server starts, because the server writes requests.log into
        ' it and the upload tests seed items.json there.
        Directory.CreateDirectory(data)
        ' The server executable is found four folders up from the test binaries, under
        ' stubs/CartServer.
        Dim exe = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "CartServer", "bin", "Debug", "net48", "CartServer.exe"))
        ' Both the port and the data folder go on the command line, with the paths quoted for
        ' spaces. Standard output is redirected so that the next line can read from it.
        Dim p = Process.Start(New ProcessStartInfo("mono", """" & exe & """ --port " & CartPort & " --data """ & data & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' This blocks until the server prints its first line, so no request is sent before then.
        ' The caller owns the returned process and kills it in a Finally.
        p.StandardOutput.ReadLine()
        Return p
    End Function

    ''' <summary>
    ''' The result is an empty string until the server has written its log. That way Contains and
    ''' DoesNotContain checks fail or pass instead of throwing on a missing file.
    ''' </summary>
    Private Shared Function Requests(data As String) As String
        Dim f = Path.Combine(data, "requests.log")
        Return If(IO.File.Exists(f), IO.File.ReadAllText(f), "")
    End Function

    ''' <summary>
    ''' The condition is checked every 200 ms until it holds or the deadline passes. The last call
    ''' decides the result, so a condition that turns true just at the deadline still counts. A
    ''' 60-second wait makes about 300 checks.
    ''' </summary>
    Private Shared Function Wait(done As Func(Of Boolean), seconds As Integer) As Boolean
        Dim limit = Date.Now.AddSeconds(seconds)
        While Not done() AndAlso Date.Now < limit
            Thread.Sleep(200)
        End While
        Return done()
    End Function

    ''' <summary>
    ''' The fragment is wrapped in the QBPOSXML envelope with stopOnError and run through the
    ''' program's own session manager on the UI thread. For example,
    ''' "&lt;CustomerAddRq&gt;…&lt;/CustomerAddRq&gt;" returns the response XML, from which callers
    ''' take the new ListID.
    ''' </summary>
    Private Shared Function QBPOSRequest(xml As String) As String
        Return ProgramRun.OnUi(Function() QBPOSCommon.QBPOSSessionManager.DoRequestsFromXMLString("<QBPOSXML><QBPOSXMLMsgsRq onError=""stopOnError"">" & xml & "</QBPOSXMLMsgsRq></QBPOSXML>").ToXMLString())
    End Function

    ''' <summary>Import File on a file of the Data folder, picked in the main window's file list.</summary>
    Private Shared Sub ImportFile(name As String)
        ' The order matters: path and pattern are set, then the list is refreshed, and only then
        ' is the first entry selected. If no file matches the pattern, SetSelected(0) throws.
        ProgramRun.OnUi(Sub()
                            With aaaBase.FormMain
                                .filXLS.Path = CommonM.Pth
                                .filXLS.Pattern = name
                                .filXLS.Refresh()
                                .filXLS.SetSelected(0, True)
                                Click(.cmdGo)
                            End With
                        End Sub)
    End Sub

    ''' <summary>
    ''' Three interfaces share one cart server and differ only by path prefix, so the request log
    ''' shows which ones were downloaded. The third is marked inactive and is also the current one.
    ''' The test then checks that the run skips it, comes back to it, and re-enables the button.
    ''' </summary>
    <Fact>
    Public Sub DownloadAllChannelsDownloadsEachActiveInterface()
        ProgramRun.Start()
        Dim data = Path.Combine(ProgramRun.DataDir, "carts-all")
        Dim carts = StartCarts(data)
        Try
            Interfaces("All A|ProductCart{API}|http://127.0.0.1:" & CartPort & "/a/gateway.asp",
                       "All B|ProductCart{API}|http://127.0.0.1:" & CartPort & "/b/gateway.asp",
                       "All C|ProductCart{API}|http://127.0.0.1:" & CartPort & "/c/gateway.asp")
            ProgramRun.OnUi(Sub()
                                ' chkStoreInActive(2) is the third interface's box on the download
                                ' form; ticking it marks that interface inactive.
                                VelmeLor.My.MyProject.Forms.frmWebDownLoad.chkStoreInActive(2).Checked = True
                                ' Making the inactive interface current checks that the current
                                ' selection is restored even though the loop never downloads it.
                                aaaBase.FormMain.cboStoreCurrent.SelectedIndex = 2
                                Click(aaaBase.FormMain.cmdAllDownloads)
                            End Sub)
            ' The log is read as soon as the click returns, so these checks rely on the click
            ' doing all its downloads before it returns.
            Dim log = Requests(data)
            Assert.Contains("/a/gateway.asp", log)
            Assert.Contains("/b/gateway.asp", log)
            Assert.DoesNotContain("/c/gateway.asp", log)
            ' Both the combo box index and ThisStoreNdx must be back at 2, so the UI and the
            ' global agree after the loop.
            Assert.Equal({2, 2}, ProgramRun.OnUi(Function() {aaaBase.FormMain.cboStoreCurrent.SelectedIndex, aaaBase.ThisStoreNdx}))
            Assert.True(ProgramRun.OnUi(Function() aaaBase.FormMain.cmdAllDownloads.Enabled))
        Finally
            ' The inactive mark is cleared even when the test fails, so later tests see the third
            ' interface as active.
            ProgramRun.OnUi(Sub() VelmeLor.My.MyProject.Forms.frmWebDownLoad.chkStoreInActive(2).Checked = False)
            carts.Kill()
        End Try
    End Sub

    ''' <summary>Edit > Polling Controls' Enabled box starts polling as File > Start Polling does, and un-ticked stops it as File > Stop Polling does.</summary>
    <Fact>
    Public Sub StartPollingDownloadsOnTimer1UntilStopped()
        ProgramRun.Start()
        Dim data = Path.Combine(ProgramRun.DataDir, "carts-poll")
        Dim carts = StartCarts(data)
        Try
            Interfaces("Poll Shop|ProductCart{API}|http://127.0.0.1:" & CartPort & "/poll/gateway.asp")
            ProgramRun.OnUi(Sub()
                                ' The remote form's load must succeed before its check box is
                                ' used.
                                Assert.True(VelmeLor.My.MyProject.Forms.frmWebRemote.Logical_Form_Load())
                                ' The click toggles the box from unticked to ticked, which starts
                                ' polling.
                                Click(VelmeLor.My.MyProject.Forms.frmWebRemote.chkPollEnabled)
                            End Sub)
            ' This allows up to 60 seconds for the first timed poll to reach the cart server.
            Assert.True(Wait(Function() Requests(data).Contains("/poll/gateway.asp"), 60))
            ' Waiting until no poll is running lets the state below be read between polls rather
            ' than during one.
            Assert.True(Wait(Function() Not aaaBase.DoingPollNowBol, 30))
            ' After a finished poll, polling is on, the timer runs and the next poll time lies
            ' after the last one.
            Assert.True(ProgramRun.OnUi(Function() aaaBase.PollingIsOn AndAlso aaaBase.FormMain.Timer1.Enabled AndAlso aaaBase.NextPollTime > aaaBase.LastPollTime))
        Finally
            ' A second click unticks the box and stops polling. It sits in the Finally so the
            ' timer does not go on polling a killed server in later tests.
            ProgramRun.OnUi(Sub() Click(VelmeLor.My.MyProject.Forms.frmWebRemote.chkPollEnabled))
            carts.Kill()
        End Try
        ' Once stopped, polling and Timer1 are off, Start Polling is enabled again and Stop
        ' Polling is disabled.
        Assert.Equal({False, False, True, False}, ProgramRun.OnUi(Function() {aaaBase.PollingIsOn, aaaBase.FormMain.Timer1.Enabled, aaaBase.FormMain.mnuPollingStart.Enabled, aaaBase.FormMain.mnuPollingStop.Enabled}))
    End Sub

    ''' <summary>
    ''' The Merge Downloaded Files button joins the Yahoo export's five files on the order ID (orders,
    ''' custom fields), on the order and line IDs (options) and on the product ID (products), one line for
    ''' each item row, and imports the merged file through the shipped Yahoo map; merged again in the same
    ''' session, the files join as the first time.
    ''' </summary>
    <Fact>
    Public Sub MergeDownloadedFilesJoinsTheYahooFilesPerItem()
        ProgramRun.Start()
        ' POS items SKU-A and SKU-B exist, so the merged order's lines can match them on import.
        ProgramRun.AddItems("SKU-A", "SKU-B")
        Interfaces("Yahoo Shop|Yahoo|")
        Dim dir = ProgramRun.OnUi(Function() CommonM.Pth).Replace("\", "/")
        ' The empty map written by Interfaces is deleted, so the import reads the shipped Yahoo
        ' map instead.
        IO.File.Delete(ProgramRun.OnUi(Function() CommonM.MapPath).Replace("\", "/") & "Yahoo Shop.Map")
        IO.File.WriteAllText(dir & "orders.txt", "Order ID,Date,Bill First Name,Bill Last Name,Ship State" & vbCrLf & "Y-1001,12/01/2026,Jane,Doe,OR" & vbCrLf)
        IO.File.WriteAllText(dir & "items.txt", "Order ID,Line ID,Product ID,Quantity,Unit Price" & vbCrLf & "Y-1001,1,SKU-A,2,5.00" & vbCrLf & "Y-1001,2,SKU-B,1,7.00" & vbCrLf)
        IO.File.WriteAllText(dir & "options.txt", "Order ID,Line ID,Option Name,Option Value" & vbCrLf & "Y-1001,2,Color,Red" & vbCrLf)
        IO.File.WriteAllText(dir & "CustomFields.txt", "Order ID,Gift Message" & vbCrLf & "Y-1001,Hello" & vbCrLf)
        IO.File.WriteAllText(dir & "Products.txt", "Product ID,Name" & vbCrLf & "SKU-A,Widget" & vbCrLf & "SKU-B,Gadget" & vbCrLf)
        ProgramRun.OnUi(Sub()
                            ' The pattern names the orders file, and the merge button is checked
                            ' to be enabled before it is clicked.
                            aaaBase.FormMain.txtPattern.Text = "orders.txt"
                            Assert.True(aaaBase.FormMain.cmdMergeDownloadedFiles.Enabled)
                            Click(aaaBase.FormMain.cmdMergeDownloadedFiles)
                        End Sub)
        ' Earlier merges may have left several combined files, so the last one in name order is
        ' read.
        Dim lines = IO.File.ReadAllLines(Directory.GetFiles(dir, "YahooCombined_*.txt").OrderBy(Function(f) f).Last())
        Assert.StartsWith(String.Join(vbTab, {"Y-1001", "1", "SKU-A", "2", "5.00", "", "", "SKU-A", "Widget", "12/01/2026", "Jane", "Doe", "OR", "Hello", ""}), lines(1))
        Assert.StartsWith(String.Join(vbTab, {"Y-1001", "2", "SKU-B", "1", "7.00", "Color", "Red", "SKU-B", "Gadget", "12/01/2026", "Jane", "Doe", "OR", "Hello", ""}), lines(2))
        ' The POS data file of the company My Store must hold a sales order whose lines read
        ' "SKU-A 2 SKU-B 1", in item order.
        Dim pos = XElement.Load(Path.Combine(ProgramRun.DataDir, "QBPOS-My Store.xml"))
        Assert.Contains(pos.Elements("SalesOrderRet"), Function(o) String.Join(" ", o.Elements("SalesOrderItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value)) = "SKU-A 2 SKU-B 1")
        ' Two merges more in the same session, on a products file of 16,400 products more, join as the first did.
        IO.File.WriteAllText(dir & "Products.txt", "Product ID,Name" & vbCrLf & String.Concat(Enumerable.Range(1, 16400).Select(Function(n) "P-" & n & ",Product " & n & vbCrLf)) & "SKU-A,Widget" & vbCrLf & "SKU-B,Gadget" & vbCrLf)
        ' The combined files are deleted before each of the two runs. Single then proves that the
        ' second run wrote exactly one file.
        For Each run In {1, 2}
            For Each f In Directory.GetFiles(dir, "YahooCombined_*.txt")
                IO.File.Delete(f)
            Next
            ProgramRun.OnUi(Sub() Click(aaaBase.FormMain.cmdMergeDownloadedFiles))
        Next
        lines = IO.File.ReadAllLines(Directory.GetFiles(dir, "YahooCombined_*.txt").Single())
        Assert.StartsWith(String.Join(vbTab, {"Y-1001", "2", "SKU-B", "1", "7.00", "Color", "Red", "SKU-B", "Gadget", "12/01/2026", "Jane", "Doe", "OR", "Hello", ""}), lines(2))
    End Sub

    ''' <summary>CustomCart{File2Merge}: Import File on the order file joins each item row of its "B" file with its order.</summary>
    <Fact>
    Public Sub ImportFileMergesTheFile2MergeOrderAndItemFiles()
        ProgramRun.Start()
        ' A CustomCart{File2Merge} interface makes Import File join the order file with its "B"
        ' item file.
        Interfaces("Merge Shop|CustomCart{File2Merge}|")
        Dim T = vbTab
        Dim dir = ProgramRun.OnUi(Function() CommonM.Pth).Replace("\", "/")
        ' Each map line is a program field, a tab, and a file column header. Both files' columns
        ' are mapped, so the merged rows can be imported.
        IO.File.WriteAllText(ProgramRun.OnUi(Function() CommonM.MapPath).Replace("\", "/") & "Merge Shop.Map", String.Join(vbCrLf, {"DocNum" & T & "Order No", "InvItem" & T & "SKU", "LineQty" & T & "Qty", "LinePrice" & T & "Price", "Desc" & T & "Desc", "Name" & T & "Name", "Amt" & T & "Total", "EMAIL" & T & "Email", "TrnsDate" & T & "Date"}))
        ' Records are separated by "|" and fields by tabs; the file holds a header and orders 2001
        ' and 2002.
        IO.File.WriteAllText(dir & "M2ORD.txt", String.Join("|", {"Order No" & T & "Name" & T & "Total" & T & "Email" & T & "Date", "2001" & T & "Ann" & T & "10.00" & T & "a@x.example" & T & "12/01/2026", "2002" & T & "Bob" & T & "4.00" & T & "b@x.example" & T & "12/02/2026"}))
        ' The item file is named like the order file with "B" before the extension, and order 2001
        ' has two items.
        IO.File.WriteAllText(dir & "M2ORDB.txt", String.Join("|", {"Order No" & T & "SKU" & T & "Qty" & T & "Price" & T & "Desc", "2001" & T & "A1" & T & "1" & T & "6.00" & T & "a", "2001" & T & "A2" & T & "2" & T & "2.00" & T & "b", "2002" & T & "A1" & T & "1" & T & "4.00" & T & "c"}))
        ImportFile("M2ORD.txt")
        ' In the merged .tdt file, each item row is followed by its order's row. Order 2001 has
        ' two items, so Ann's order fields appear twice, and the header joins the item header with
        ' the order header in the same way.
        Assert.Equal({"Order No" & T & "SKU" & T & "Qty" & T & "Price" & T & "Desc" & T & "Order No" & T & "Name" & T & "Total" & T & "Email" & T & "Date",
                      "2001" & T & "A1" & T & "1" & T & "6.00" & T & "a" & T & "2001" & T & "Ann" & T & "10.00" & T & "a@x.example" & T & "12/01/2026",
                      "2001" & T & "A2" & T & "2" & T & "2.00" & T & "b" & T & "2001" & T & "Ann" & T & "10.00" & T & "a@x.example" & T & "12/01/2026",
                      "2002" & T & "A1" & T & "1" & T & "4.00" & T & "c" & T & "2002" & T & "Bob" & T & "4.00" & T & "b@x.example" & T & "12/02/2026"},
                     IO.File.ReadAllLines(OSCommon.ProdPath.Replace("\", "/") & "M2ORD.tdt"))
    End Sub

    ''' <summary>CustomCart{File2Merge}: an item row whose order is not in the order file is left out, and the item rows after it still join their orders.</summary>
    <Fact>
    Public Sub ImportFileMergesTheItemsAfterAnItemWithoutItsOrder()
        ProgramRun.Start()
        Interfaces("Merge Shop|CustomCart{File2Merge}|")
        Dim T = vbTab
        Dim dir = ProgramRun.OnUi(Function() CommonM.Pth).Replace("\", "/")
        IO.File.WriteAllText(ProgramRun.OnUi(Function() CommonM.MapPath).Replace("\", "/") & "Merge Shop.Map", String.Join(vbCrLf, {"DocNum" & T & "Order No", "InvItem" & T & "SKU", "LineQty" & T & "Qty", "LinePrice" & T & "Price", "Desc" & T & "Desc", "Name" & T & "Name", "Amt" & T & "Total", "EMAIL" & T & "Email", "TrnsDate" & T & "Date"}))
        IO.File.WriteAllText(dir & "M3ORD.txt", String.Join("|", {"Order No" & T & "Name" & T & "Total" & T & "Email" & T & "Date", "2001" & T & "Ann" & T & "6.00" & T & "a@x.example" & T & "12/01/2026", "2003" & T & "Cy" & T & "4.00" & T & "c@x.example" & T & "12/03/2026"}))
        ' The item row for 2002 has no order in M3ORD.txt and sits between two items that do.
        IO.File.WriteAllText(dir & "M3ORDB.txt", String.Join("|", {"Order No" & T & "SKU" & T & "Qty" & T & "Price" & T & "Desc", "2001" & T & "A1" & T & "1" & T & "6.00" & T & "a", "2002" & T & "A2" & T & "1" & T & "5.00" & T & "b", "2003" & T & "A1" & T & "1" & T & "4.00" & T & "c"}))
        ImportFile("M3ORD.txt")
        ' Only 2001 and 2003 are written. The 2002 row is dropped without stopping the join of the
        ' 2003 row after it.
        Assert.Equal({"Order No" & T & "SKU" & T & "Qty" & T & "Price" & T & "Desc" & T & "Order No" & T & "Name" & T & "Total" & T & "Email" & T & "Date",
                      "2001" & T & "A1" & T & "1" & T & "6.00" & T & "a" & T & "2001" & T & "Ann" & T & "6.00" & T & "a@x.example" & T & "12/01/2026",
                      "2003" & T & "A1" & T & "1" & T & "4.00" & T & "c" & T & "2003" & T & "Cy" & T & "4.00" & T & "c@x.example" & T & "12/03/2026"},
                     IO.File.ReadAllLines(OSCommon.ProdPath.Replace("\", "/") & "M3ORD.tdt"))
    End Sub

    ''' <summary>Import File of two orders for one item, then File > Write Pick Tickets File: one line of their total.</summary>
    <Fact>
    Public Sub WritePickTicketsFileWritesTheImportedPicks()
        ProgramRun.Start()
        ' POS item PL-1 exists, so the imported lines match it.
        ProgramRun.AddItems("PL-1")
        Interfaces("Pick Shop|CustomCart{File}|")
        Dim folder = Path.Combine(ProgramRun.DataDir, "picks") & "/"
        Directory.CreateDirectory(folder)
        ' The map ties the program's order, name, item, quantity and price fields to the CSV's
        ' column headers.
        IO.File.WriteAllText(ProgramRun.OnUi(Function() CommonM.MapPath).Replace("\", "/") & "Pick Shop.Map", "DocNum" & vbTab & "Order" & vbCrLf & "Fname" & vbTab & "First" & vbCrLf & "Lname" & vbTab & "Last" & vbCrLf & "InvItem" & vbTab & "Item" & vbCrLf & "LineQty" & vbTab & "Qty" & vbCrLf & "LinePrice" & vbTab & "Price")
        ' There are two orders for PL-1, of 2 and of 3, which together give the total of 5 checked
        ' below.
        IO.File.WriteAllText(ProgramRun.OnUi(Function() CommonM.Pth).Replace("\", "/") & "picks.csv", "Order,First,Last,Item,Qty,Price" & vbCrLf & "3001,Al,Pick,PL-1,2,4.00" & vbCrLf & "3002,Bo,Pick,PL-1,3,4.00" & vbCrLf)
        ProgramRun.OnUi(Sub()
                            With aaaBase.FormSettings
                                ' The pick file is switched on as a tab-separated type, written
                                ' into the test folder as Picks.tsv with no date in its name. The
                                ' field order boxes fill the first, second and fourth positions
                                ' and leave the third blank.
                                .optPickNever.Checked = False
                                .optPickFtype(2).Checked = True
                                .tagPickAddDateTOFn.Checked = False
                                .txtPickFolder.Text = folder
                                .txtPickFn.Text = "Picks.tsv"
                                .txtPickFldOrder(0).Text = "1" : .txtPickFldOrder(1).Text = "2" : .txtPickFldOrder(2).Text = "" : .txtPickFldOrder(3).Text = "3"
                            End With
                        End Sub)
        ImportFile("picks.csv")
        ProgramRun.OnUi(Sub() Click(aaaBase.FormMain.mnuPickTicketsWrite))
        Dim lines = IO.File.ReadAllLines(folder & "Picks.tsv")
        Assert.StartsWith("Qty" & vbTab & "Desc" & vbTab & "ItemFullName" & vbTab, lines(1))
        ' One line for PL-1 with quantity 2 + 3 = 5; the description is quoted and the full name
        ' is not.
        Assert.Equal("5" & vbTab & """PL-1""" & vbTab & "PL-1" & vbTab, lines(2))
    End Sub

    ''' <summary>Edit > Map File takes the interface's number, 1 to the number of interfaces; an entry that names none (or none at all) leaves the current one.</summary>
    <Fact>
    Public Sub MapFileTakesTheInterfaceNumber()
        ProgramRun.Start()
        Interfaces("Map A|ProductCart{API}|", "Map B|BigCommerce{API}|")
        ' The queued answer to the prompt "Enter the Interface Name or number" chooses interface 2
        ' of the two, which is index 1.
        ProgramRun.Answers.Add(New KeyValuePair(Of String, String)("Enter the Interface Name or number", "=2"))
        ProgramRun.OnUi(Sub() Click(aaaBase.FormMain.MapFileToolStripMenuItem))
        Assert.Equal(1, ProgramRun.OnUi(Function() aaaBase.FormMain.cboStoreCurrent.SelectedIndex))
        ' 3 is past the two interfaces, 0 is below 1, and an empty entry names none. Each is
        ' inserted first so it answers the next prompt, and each must leave index 1.
        For Each entry In {"3", "0", ""}
            ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Enter the Interface Name or number", "=" & entry))
            ProgramRun.OnUi(Sub() Click(aaaBase.FormMain.MapFileToolStripMenuItem))
            ' ThisStoreNdx is a Short, hence 1S.
            Assert.Equal(1S, aaaBase.ThisStoreNdx)
        Next
    End Sub

    ''' <summary>The interface's "U" button on the upload form sends each POS item's quantity to its cart.</summary>
    <Fact>
    Public Sub UploadFormUpdateSendsTheQuantitiesToTheCart()
        ProgramRun.Start()
        Dim data = Path.Combine(ProgramRun.DataDir, "carts-up")
        Directory.CreateDirectory(data)
        ' The cart server starts with both items at zero on hand, so any non-zero count must come
        ' from the upload.
        IO.File.WriteAllText(Path.Combine(data, "items.json"), "{""ProductCart"": [{""ItemCode"": ""UPL-1"", ""QtyOH"": 0}, {""ItemCode"": ""UPL-2"", ""QtyOH"": 0}]}")
        Dim carts = StartCarts(data)
        Try
            ' The POS items are created with 7 and 3 on hand.
            For Each it In {"UPL-1|7", "UPL-2|3"}
                Dim p = it.Split("|"c)
                QBPOSRequest("<ItemInventoryAddRq><ItemInventoryAdd><ItemType t=""ENItemType"">itInventory</ItemType><Desc1>" & p(0) & "</Desc1><ALU>" & p(0) & "</ALU><QuantityOnHand t=""Double"">" & p(1) & "</QuantityOnHand></ItemInventoryAdd></ItemInventoryAddRq>")
            Next
            Interfaces("Up Shop|ProductCart{API}|http://127.0.0.1:" & CartPort & "/up/gateway.asp")
            ProgramRun.OnUi(Sub()
                                Dim u = VelmeLor.My.MyProject.Forms.frmWebUpload
                                Assert.True(u.Logical_Form_Load())
                                ' Adding new items is off, the upload covers all items, and
                                ' auto-active is on for the first interface before its "U" button
                                ' is clicked.
                                u.chkUploadAddItemsActive.Checked = False
                                u.optUpLoadAllItems.Checked = True
                                u.chkUpdateAutoActiveItems(0).Checked = True
                                Click(u.cmdDoUpdateThisStoreItems(0))
                            End Sub)
            Dim items = JObject.Parse(IO.File.ReadAllText(Path.Combine(data, "items.json")))("ProductCart")
            ' The server's items.json is read back after the click, in file order.
            Assert.Equal({7, 3}, items.Select(Function(i) CInt(i("QtyOH"))).ToArray())
        Finally
            carts.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' The interface's criterion on the upload: with Qty GT 12 and department GEN excluded, the item of 13
    ''' on hand is sent with its quantity, and neither the items of 5 and 7 nor the item of GEN; with ALU
    ''' EQ UPQ-3, that item is sent and not the others; with Custom Field(Color) NE RED, the item that
    ''' has no such value is sent.
    ''' </summary>
    <Fact>
    Public Sub UploadWithACriterionSendsTheItemsThatQualify()
        ProgramRun.Start()
        Dim data = Path.Combine(ProgramRun.DataDir, "carts-crit")
        Directory.CreateDirectory(data)
        IO.File.WriteAllText(Path.Combine(data, "items.json"), "{""ProductCart"": [{""ItemCode"": ""UPQ-1"", ""QtyOH"": 5}, {""ItemCode"": ""UPQ-2"", ""QtyOH"": 5}, {""ItemCode"": ""UPQ-3"", ""QtyOH"": 0}, {""ItemCode"": ""UPN-1"", ""QtyOH"": 5}]}")
        Dim carts = StartCarts(data)
        ' Each Upload call reloads the form and sets criterion row 0 afresh, so every call starts
        ' from the same options.
        Dim u = VelmeLor.My.MyProject.Forms.frmWebUpload
        Dim Upload = Sub(pFld As String, pOp As String, pVal As String, pExcludeDepts As String)
                         ProgramRun.OnUi(Sub()
                                             Assert.True(u.Logical_Form_Load())
                                             u.chkUploadAddItemsActive.Checked = False
                                             u.optUpLoadAllItems.Checked = True
                                             u.chkUpdateAutoActiveItems(0).Checked = True
                                             u.txtExcludeItemDepts.Text = pExcludeDepts
                                             u.cboInventoryCriteriaFld(0).Text = pFld
                                             u.cboInventoryCriteriaOp(0).Text = pOp
                                             u.txtInventoryCriteriaVal(0).Text = pVal
                                             Click(u.cmdDoUpdateThisStoreItems(0))
                                         End Sub)
                     End Sub
        Try
            ' Each entry splits into a name, an on-hand count and optional department XML: UPQ-1
            ' has 13, UPQ-2 has 13 in GEN, UPQ-3 has 5, and UPN-1 has 7.
            For Each item In {"UPQ-1|13|", "UPQ-2|13|<DepartmentCode>GEN</DepartmentCode>", "UPQ-3|5|", "UPN-1|7|"}
                Dim f = item.Split("|"c)
                QBPOSRequest("<ItemInventoryAddRq><ItemInventoryAdd><ItemType t=""ENItemType"">itInventory</ItemType><Desc1>" & f(0) & "</Desc1><ALU>" & f(0) & "</ALU>" & f(2) & "<QuantityOnHand t=""Double"">" & f(1) & "</QuantityOnHand></ItemInventoryAdd></ItemInventoryAddRq>")
            Next
            Interfaces("Crit Shop|ProductCart{API}|http://127.0.0.1:" & CartPort & "/crit/gateway.asp")
            ' Qty GT 12 keeps both items of 13, and excluding GEN then drops UPQ-2, which leaves
            ' UPQ-1 alone.
            Upload("Qty", "GT", "12", "GEN")
            Assert.Contains("<ItemCode>UPQ-1</ItemCode><QtyOH>13</QtyOH>", Requests(data))
            For Each NotSent In {"UPQ-2", "UPQ-3", "UPN-1"}
                Assert.DoesNotContain("<ItemCode>" & NotSent & "</ItemCode>", Requests(data))
            Next
            ' The request log builds up over the uploads, so UPQ-1, sent by the first upload,
            ' cannot be checked as absent here. Only UPQ-2 and UPN-1 are.
            Upload("ALU", "EQ", "UPQ-3", "")
            Assert.Contains("<ItemCode>UPQ-3</ItemCode>", Requests(data))
            For Each NotSent In {"UPQ-2", "UPN-1"}
                Assert.DoesNotContain("<ItemCode>" & NotSent & "</ItemCode>", Requests(data))
            Next
            ' None of the items has a Color value, so NE RED holds for UPN-1, and UPN-1 has not
            ' been sent by any earlier upload.
            Upload("Custom Field(Color)", "NE", "RED", "")
            Assert.Contains("<ItemCode>UPN-1</ItemCode>", Requests(data))
        Finally
            ' The criterion and the excluded departments are cleared, so later uploads are not
            ' filtered.
            ProgramRun.OnUi(Sub()
                                u.txtExcludeItemDepts.Text = ""
                                u.cboInventoryCriteriaFld(0).Text = ""
                                u.txtInventoryCriteriaVal(0).Text = ""
                            End Sub)
            carts.Kill()
        End Try
    End Sub

    ''' <summary>The upload form's resume number past the Integer range is refused with a message, and the form's buttons come back.</summary>
    <Fact>
    Public Sub UploadResumeNumberPastTheIntegersIsRefused()
        ProgramRun.Start()
        ' 3000000000 is past Integer.MaxValue, 2147483647.
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Resume number", "=3000000000"))
        ProgramRun.OnUi(Sub()
                            Dim u = VelmeLor.My.MyProject.Forms.frmWebUpload
                            Assert.True(u.Logical_Form_Load())
                            Click(u.cmdUploadCont)
                            ' Once the number is refused, the upload button is enabled again.
                            Assert.True(u.cmdUpload.Enabled)
                        End Sub)
        Assert.Contains("Out of range 3000000000", ProgramRun.Messages)
    End Sub

    ''' <summary>An upload by dates whose scan fails (an iteration limit past the Short range) reports the failure and keeps its From date.</summary>
    <Fact>
    Public Sub UploadWhoseScanFailsKeepsItsFromDate()
        ProgramRun.Start()
        ' The queued "Yes" answers the "Do Upload Err" prompt that the failure raises.
        ProgramRun.Answers.Insert(0, New KeyValuePair(Of String, String)("Do Upload Err", "Yes"))
        Dim from = Today.AddDays(-1)
        ProgramRun.OnUi(Sub()
                            Dim u = VelmeLor.My.MyProject.Forms.frmWebUpload
                            Assert.True(u.Logical_Form_Load())
                            u.chkUploadAddItemsActive.Checked = False
                            u.optUpLoadByDates.Checked = True
                            u.dtpFromUpdateItems.Value = from
                            u.chkScanSRs.Checked = True
                            ' 40000 is past Short.MaxValue, 32767, which makes the scan fail. It
                            ' is cleared again in the Finally.
                            aaaBase.FormSettingsBase.txtIterationMax.Text = "40000"
                            Try
                                Assert.False(u.DoUpload(False, 0, -3, -3, ""))
                            Finally
                                aaaBase.FormSettingsBase.txtIterationMax.Text = ""
                            End Try
                            ' The From date keeps its value after the failed run.
                            Assert.Equal(from, u.dtpFromUpdateItems.Value)
                        End Sub)
        Assert.Contains(ProgramRun.Messages, Function(m) m.Contains("Do Upload Err"))
    End Sub

    ''' <summary>
    ''' A customer, an item and a vendor are each looked up by ListID to get their names and by name
    ''' to get their ListIDs. Misses must show nothing from an earlier lookup.
    ''' </summary>
    <Fact>
    Public Sub ListIdLookupsFindEachEntityByListIdAndByName()
        ProgramRun.Start()
        ' The first ListID element in the add response is taken as the new record's ListID.
        Dim id = Function(xml As String) XElement.Parse(xml).Descendants("ListID").First().Value
        Dim cust = id(QBPOSRequest("<CustomerAddRq><CustomerAdd><FirstName>Lu</FirstName><LastName>Lookup</LastName></CustomerAdd></CustomerAddRq>"))
        ' A second customer is added after the first, so a last-name lookup that returned the most
        ' recent customer would fail.
        QBPOSRequest("<CustomerAddRq><CustomerAdd><FirstName>Al</FirstName><LastName>Other</LastName></CustomerAdd></CustomerAddRq>")
        Dim item = id(QBPOSRequest("<ItemInventoryAddRq><ItemInventoryAdd><ItemType t=""ENItemType"">itInventory</ItemType><Desc1>Lookup Lamp</Desc1><ALU>LK-1</ALU></ItemInventoryAdd></ItemInventoryAddRq>"))
        Dim vend = id(QBPOSRequest("<VendorAddRq><VendorAdd><CompanyName>Lookup Supply</CompanyName><Name>Lookup Supply</Name></VendorAdd></VendorAddRq>"))
        ProgramRun.OnUi(Sub()
                            Click(aaaBase.FormMain.ListIdLookupsToolStripMenuItem1)
                            Dim f = VelmeLor.My.MyProject.Forms.frmListIDDisplay
                            Dim byId = Function(type As String, listId As String)
                                           ' Each lookup clears the output box first, so a blank
                                           ' result cannot be left over from the last call.
                                           f.cboType.Text = type : f.txtListID.Text = listId : f.txtEntityName.Text = ""
                                           Click(f.cmdDisplayFromListID)
                                           Return f.txtEntityName.Text
                                       End Function
                            Dim byName = Function(type As String, name As String, alu As String)
                                             f.cboType.Text = type : f.txtEntityName.Text = name : f.txtALU.Text = alu : f.txtListID.Text = ""
                                             Click(f.cmdDisplayFromName)
                                             Return f.txtListID.Text
                                         End Function
                            ' A customer's name shows as first and last name; an item shows its
                            ' Desc1, and a vendor its name.
                            Assert.Equal({"Lu Lookup", "Lookup Lamp", "Lookup Supply"}, {byId("Customer", cust), byId("Item", item), byId("Vendor", vend)})
                            ' A customer by last name, not the last customer; a name not found shows no earlier ListID.
                            Assert.Equal({cust, item, vend, ""}, {byName("Customer", "Lookup", ""), byName("Item", "", "LK-1"), byName("Vendor", "Lookup Supply", ""), byName("Customer", "Nobody", "")})
                            ' A name that is not found is reported in the form's message label.
                            Assert.Equal("Not Found Nobody", f.lblMsg.Text)
                            ' An unknown ListID leaves the name blank.
                            Assert.Equal("", byId("Item", "NO-SUCH"))
                            ' The form is hidden so it does not stay open for later tests.
                            f.Hide()
                        End Sub)
    End Sub

    ''' <summary>
    ''' Tools > Get IP# shows this machine's IPv4 address. File > Minimize to SysTray hides the main window and
    ''' the program goes on: the tray menu's Open shows the window again.
    ''' </summary>
    <Fact>
    Public Sub GetIPShowsTheAddressAndTheTrayHidesAndOpensTheWindow()
        ProgramRun.Start()
        Dim f = aaaBase.FormMain
        ProgramRun.OnUi(Sub()
                            Click(f.GetIPToolStripMenuItem)
                            ' The message must start with a dotted IPv4 address that does not
                            ' begin with 127, followed by CRLF.
                            Assert.Matches("^Your IP# is (?!127\.)\d+\.\d+\.\d+\.\d+\r\n", f.lblMsg.Text)
                            Click(f.MinimizeToSysTrayToolStripMenuItem)
                            Assert.False(f.Visible)
                        End Sub)
        ' The window stays hidden a while, as in the tray, before the tray menu's Open.
        Thread.Sleep(3000)
        ' BeginInvoke queues the click on the UI thread without blocking, and the wait allows up
        ' to 30 seconds for it to run. The tray menu's first item is Open.
        Assert.True(f.BeginInvoke(Sub() Click(f.NotifyIcon1.ContextMenuStrip.Items(0))).AsyncWaitHandle.WaitOne(30000))
        ProgramRun.OnUi(Sub()
                            Assert.True(f.Visible)
                            ' The system tray box is unticked so later tests start with the window
                            ' shown normally.
                            f.chkSysTray.Checked = False
                        End Sub)
    End Sub

    ''' <summary>Each row of POS Stores to Sites is captioned from the company's store list; rows with no store are hidden.</summary>
    <Fact>
    Public Sub PosStoresToSitesCaptionsTheCompanysStores()
        ProgramRun.Start()
        ProgramRun.OnUi(Sub()
                            Dim f = VelmeLor.My.MyProject.Forms.frmQBPOSStoresToSites
                            Assert.True(f.Logical_Form_Load())
                            ' The first row's caption holds its row number and the company's first
                            ' store.
                            Assert.Equal("(1) 1 - My Store", f.grpPOSSStore(0).Text)
                            Assert.False(f.grpPOSSStore(1).Visible)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A .dat file named with the company name in the products folder must be deleted. The first
    ''' authorization code must be blanked, and MainComplete must be true afterwards.
    ''' </summary>
    <Fact>
    Public Sub ClearAuthorizationsDeletesTheSavedLoginsAndBlanksTheCodes()
        ProgramRun.Start()
        ProgramRun.OnUi(Sub()
                            ' The file is created inside OnUi so that ProdPath and QBCompanyName
                            ' are read on the UI thread.
                            Dim extra = OSCommon.ProdPath & QBPOSCommon.QBCompanyName & "extra.dat"
                            IO.File.WriteAllText(extra, "saved")
                            aaaBase.FormMain.txtAuthCode(0).Text = "CODE-0"
                            Click(aaaBase.FormMain.ClearAuthorizationsToolStripMenuItem)
                            Assert.False(IO.File.Exists(extra))
                            Assert.Equal("", aaaBase.FormMain.txtAuthCode(0).Text)
                            Assert.True(CommonM.MainComplete)
                        End Sub)
    End Sub

    ''' <summary>See Log copies the log for the viewer; Close Err Logs and Close Err/Trans Logs close open logs; New Debug Log starts a new file.</summary>
    <Fact>
    Public Sub LogMenusCopyCloseAndRenewTheLogs()
        ProgramRun.Start()
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            ' An error log is opened for appending, so there is a log for See Log
                            ' to copy and for the close menus to close.
                            ErrorLogHandling.OpenErrLog("APPEND", True, True)
                            Click(f.mnuHelpSeeLog)
                            ' The viewer's copy is expected in the same folder under the log's
                            ' name with "~" in front.
                            Dim parts = CommonM.TheErrFFN.Split("\"c)
                            parts(parts.Length - 1) = "~" & parts(parts.Length - 1)
                            Assert.True(IO.File.Exists(String.Join("\", parts)))
                            Assert.DoesNotContain(ProgramRun.Messages, Function(m) m.Contains("See Log Err"))
                            Assert.True(CommonM.ErrLogOpened)
                            Click(f.CloseErrLogsToolStripMenuItem)
                            Assert.False(CommonM.ErrLogOpened)
                            ' Closing the error logs writes "Err logs closed" as the last text of
                            ' the all-errors log.
                            Assert.EndsWith("Err logs closed", IO.File.ReadAllText(CommonM.TheErrAllFFn).TrimEnd())
                            ' The log is reopened so that Close Err/Trans Logs has an open log to
                            ' close.
                            ErrorLogHandling.OpenErrLog("APPEND", True, True)
                            Click(f.CloseErrTransLogsToolStripMenuItem)
                            Assert.False(CommonM.ErrLogOpened)
                            Dim before = CommonM.TheDebugFFN
                            Click(f.mnuNewDebugLog)
                            ' A new debug log gets a new file name, and the file exists at once.
                            Assert.NotEqual(before, CommonM.TheDebugFFN)
                            Assert.True(IO.File.Exists(CommonM.TheDebugFFN))
                        End Sub)
    End Sub

    ''' <summary>Open QuickBooks opens the company again after it was closed, leaving the current interface's cart as it is; picking another server in the list opens that company.</summary>
    <Fact>
    Public Sub OpenQuickBooksAndChangeServer()
        ProgramRun.Start()
        Interfaces("QB A|ProductCart{API}|", "QB B|BigCommerce{API}|")
        ' A second session is begun and ended for another computer and company, which puts the
        ' Branch PC server into the server list.
        Dim other As New Interop.qbposfc4.QBPOSSessionManager
        other.BeginSession("Computer Name=Branch PC;Company Data=Branch Shop;Version=18")
        other.EndSession()
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            ' The second interface's tab is current, so the check below shows that
                            ' reopening leaves that interface's BigCommerce cart as set.
                            f.SSTab1.SelectedTab = f.TabStore2
                            QBPOSCommon.QBPOSClose("")
                            Click(f.mnuOpenQB)
                            Assert.True(QBPOSCommon.QBPOSOpened)
                            Assert.Equal("BigCommerce{API}", f.cboCart(1).Text)
                            ' The server list is refreshed so the Branch PC entry, written as
                            ' "computer - company - version", can be picked.
                            QBPOSCommon.GetNewServers("")
                            Try
                                f.cboServers.SelectedItem = "Branch PC - Branch Shop - 18"
                                Assert.Equal("Branch Shop", QBPOSCommon.QBCompanyName)
                            Finally
                                ' The My Store entry is picked again and the Branch Shop data file
                                ' deleted, so later tests run against My Store.
                                f.cboServers.SelectedItem = f.cboServers.Items.Cast(Of String).First(Function(s) s.Contains(" - My Store - "))
                                IO.File.Delete(Path.Combine(ProgramRun.DataDir, "QBPOS-Branch Shop.xml"))
                            End Try
                            Assert.Equal("My Store", QBPOSCommon.QBCompanyName)
                        End Sub)
    End Sub

    ''' <summary>Opening QuickBooks again reloads the item pick lists without doubling them.</summary>
    <Fact>
    Public Sub OpenQuickBooksAgainKeepsEachItemListOnce()
        ProgramRun.Start()
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            ' The three lists are counted before closing and after reopening, and
                            ' the counts must match.
                            Dim n = {f.cboItemHandling.Items.Count, f.cboItemsParent.Items.Count, f.cboItemNameIf(0).Items.Count}
                            QBPOSCommon.QBPOSClose("")
                            Click(f.mnuOpenQB)
                            Assert.Equal(n, {f.cboItemHandling.Items.Count, f.cboItemsParent.Items.Count, f.cboItemNameIf(0).Items.Count})
                        End Sub)
    End Sub

    ''' <summary>With the interface's map read, the items cache's custom fields go each to the slot of its own label.</summary>
    <Fact>
    Public Sub ItemsCacheKeepsEachCustomFieldInItsSlot()
        ProgramRun.Start()
        Interfaces("Cache Shop|CustomCart{File}|")
        Dim T = vbTab
        ProgramRun.OnUi(Sub()
                            ' The custom field names are saved here and restored in the Finally.
                            Dim names = QBPOSCommon.CustFld4ItemsAR
                            Dim cache = (OSCommon.ProdPath & "Cache\").Replace("\", "/")
                            Directory.CreateDirectory(cache)
                            ' In the cache, the dictionary rows give Color index 0 and Size index
                            ' 1. Item CF-1 has CUSTFLD1 Red and CUSTFLD2 Large.
                            IO.File.WriteAllText(cache & QBPOSCommon.QBCompFile & QBCache.ItemsCacheFN, String.Join(vbCrLf, {"!CUSTITEMDICT" & T & "INDEX" & T & "LABEL" & T & "INUSE", "CUSTITEMDICT" & T & "0" & T & "Color" & T & "Y", "CUSTITEMDICT" & T & "1" & T & "Size" & T & "Y",
                                "!INVITEM" & T & "NAME" & T & "LISTID" & T & "PRICE" & T & "CUSTFLD1" & T & "CUSTFLD2", "INVITEM" & T & "CF-1" & T & "9001" & T & "1.00" & T & "Red" & T & "Large"}) & vbCrLf)
                            Try
                                ' The interface's map is read first, before the lists are built
                                ' from the cache.
                                Assert.True(aaaBase.FormMain.DoMapHouse())
                                QBPOSCommon.CustFld4ItemsAR = {"Color", "Size", ""}
                                Assert.True(QBCache.BuildListARsFromCache())
                                ' The array is indexed by slot and then by item, so slot 0 of item
                                ' 0 holds Red and slot 1 holds Large.
                                Assert.Equal({"Red", "Large"}, {QBPOSCommon.ItemXCustomFldValuesAR(0, 0), QBPOSCommon.ItemXCustomFldValuesAR(1, 0)})
                            Finally
                                QBPOSCommon.CustFld4ItemsAR = names
                                IO.File.Delete(cache & QBPOSCommon.QBCompFile & QBCache.ItemsCacheFN)
                                ' After the cache file is deleted, the items and the map are
                                ' reloaded so later tests see the POS items again.
                                aaaBase.FormMain.GetItems()
                                aaaBase.FormMain.DoMapHouse()
                            End Try
                        End Sub)
    End Sub

    ''' <summary>The upload's scan of inventory quantity adjustments, stopped between two pages, ends as stopped and not as read.</summary>
    <Fact>
    Public Sub InventoryAdjustmentScanStoppedBetweenPagesIsNotDone()
        ProgramRun.Start()
        For Each qty In {"4", "5"}
            ' Two adjustments with an iteration limit of 1 give two pages, with a break between
            ' them.
            QBPOSRequest("<InventoryQtyAdjustmentAddRq><InventoryQtyAdjustmentAdd><InventoryQtyAdjustmentItemAdd><ListID>1</ListID><NewQuantity>" & qty & "</NewQuantity></InventoryQtyAdjustmentItemAdd></InventoryQtyAdjustmentAdd></InventoryQtyAdjustmentAddRq>")
        Next
        ' bStop is set once the message for a finished page appears. The OrElse keeps it set after
        ' that message is replaced.
        Dim stopper As EventHandler = Sub(s, e) CommonM.bStop = CommonM.bStop OrElse aaaBase.FormMain.lblMsg.Text.StartsWith("Doing InventoryQtyAdjustments Iteration Done")
        ProgramRun.OnUi(Sub()
                            AddHandler aaaBase.FormMain.lblMsg.TextChanged, stopper
                            Try
                                ' The query must return False, and the stopped outcome is checked
                                ' through retB.
                                Assert.False(QBPOSCommon.InventoryQtyAdjustmentQuerySub(pColItems:=QBPOSCommon.InventoryQtyAdjustmentLineCollection, pIterationMax:=1))
                                Assert.Equal(2, CommonM.retB)
                            Finally
                                ' The handler is removed so later messages cannot set bStop.
                                RemoveHandler aaaBase.FormMain.lblMsg.TextChanged, stopper
                            End Try
                        End Sub)
    End Sub

    ''' <summary>A sales receipt found by its comments gives its customer's ListID, and a walk-in sale's (no customer) none.</summary>
    <Fact>
    Public Sub SalesReceiptFoundByCommentsGivesItsCustomer()
        ProgramRun.Start()
        Dim cust = XElement.Parse(QBPOSRequest("<CustomerAddRq><CustomerAdd><FirstName>Cy</FirstName><LastName>Comment</LastName></CustomerAdd></CustomerAddRq>")).Descendants("ListID").First().Value
        ' The first receipt has the customer and the comments "Order 7001"; the second is a
        ' walk-in sale with only "Order 7002".
        For Each receipt In {"<CustomerListID>" & cust & "</CustomerListID><Comments>Order 7001</Comments>", "<Comments>Order 7002</Comments>"}
            QBPOSRequest("<SalesReceiptAddRq><SalesReceiptAdd>" & receipt & "<SalesReceiptItemAdd><ListID>1</ListID><ItemNumber>1</ItemNumber><Qty>1</Qty></SalesReceiptItemAdd></SalesReceiptAdd></SalesReceiptAddRq>")
        Next
        ProgramRun.OnUi(Sub()
                            Dim listId = ""
                            Assert.True(QBPOSCommon.SalesReceiptFindByComments("Order 7001", listId))
                            Assert.Equal(cust, listId)
                            Assert.True(QBPOSCommon.SalesReceiptFindByComments("Order 7002", listId))
                            ' The listId set by the first search is cleared to "" for the walk-in
                            ' sale.
                            Assert.Equal("", listId)
                        End Sub)
    End Sub

    ''' <summary>
    ''' A generic interface downloads through the cart-side script in the embedded web browser, which has
    ''' no engine under Mono: the download times out after the time-out setting and says so.
    ''' </summary>
    <Fact>
    Public Sub ScriptDownloadTimesOutAndReportsIt()
        ProgramRun.Start()
        Interfaces("Script Shop|CS-Cart{Download}|http://127.0.0.1:" & CartPort & "/cart/")
        Dim started = Date.Now
        ProgramRun.OnUi(Sub()
                            ' With the time-out setting at 3 seconds, the download should fail
                            ' within a few seconds.
                            aaaBase.FormSettings.txtTimeOut.Text = "3"
                            Click(aaaBase.FormMain.cmdAllDownloads)
                        End Sub)
        Dim url = ProgramRun.OnUi(Function()
                                      ' GetWeb shows the download window with its browser; the user closes it.
                                      VelmeLor.My.MyProject.Forms.frmWebDownLoad.Hide()
                                      Return VelmeLor.My.MyProject.Forms.frmWebDownLoad.lblURL.Text
                                  End Function)
        Assert.Contains(ProgramRun.Messages, Function(m) m.Contains("Time out attempting to download"))
        ' The browser's URL is the interface's base URL followed by a query string.
        Assert.StartsWith("http://127.0.0.1:" & CartPort & "/cart/?", url)
        ' At least the 3-second time-out must pass, and the whole run must end within 60 seconds.
        Assert.InRange((Date.Now - started).TotalSeconds, 3, 60)
    End Sub
End Class
