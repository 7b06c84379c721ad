Imports System.Xml.Linq
Imports VelmeLor

''' <summary>
''' Import File: an order file in the main window's file list, through cmdGo, into the QuickBooks
''' POS stand-in, with the interface set up as a user sets it: a CustomCart{File} cart with the shipped map,
''' customers added, order flagging with the done-control file.
''' </summary>
<Collection("Program")>
Public Class ImportTests
    Private Const Heading As String = "Order Number,Order Date,First Name,Last Name,Email,Phone,Address,City,State,Zip,Item,Description,Quantity,Price,Shipping,Ship Method,Tax,Discount,Order Total,Payment Method,Note"
    Private Shared ReadOnly DataFolder As String = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "Data")
    Private Shared SetUp As Boolean

    ''' <summary>Two lines of one order: the customer is added and both items, already in QBPOS, are found.</summary>
    <Fact>
    Public Sub CsvOrderBecomesSalesReceiptWithItsCustomerAndLines()
        Dim msg = Import("imp5001.csv", Heading & vbCrLf &
            "5001,12/03/2026,Tess,Tester,tess@example.com,555-0501,5 Test Rd,Albany,NY,12207,IMP-MUG,Mug,2,8.00,3.00,UPS,0.00,1.00,24.00,Visa,Ring bell" & vbCrLf &
            "5001,12/03/2026,Tess,Tester,tess@example.com,555-0501,5 Test Rd,Albany,NY,12207,IMP-CUP,Cup,1,6.00,3.00,UPS,0.00,1.00,24.00,Visa,Ring bell" & vbCrLf)
        Assert.Contains("Orders=1,", msg)
        Assert.Contains("Customers added=1,", msg)

        Dim data = QBPOSData()
        Dim customer = data.Elements("CustomerRet").Single(Function(c) c.Element("LastName")?.Value = "Tester")
        Assert.Equal("Tess", customer.Element("FirstName").Value)
        Assert.Equal("Albany", customer.Element("BillAddress").Element("City").Value)
        Dim receipt = data.Elements("SalesReceiptRet").Single(Function(r) r.Element("CustomerListID").Value = customer.Element("ListID").Value)
        Assert.Equal({"IMP-MUG 2 8.00", "IMP-CUP 1 6.00"}, receipt.Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value).ToArray())
        Assert.Equal("3.00", receipt.Element("ShippingInformation").Element("Shipping").Value)
        Assert.Equal("1", receipt.Element("Discount").Value)
        Assert.Equal("24", receipt.Element("TenderCreditCardRet").Element("TenderAmount").Value)
        Assert.Equal("Ring bell", receipt.Element("Memo").Value)
    End Sub

    ''' <summary>Every code of the interface's ignore list skips its orders, and every code of its pending list marks them pending, the last one too.</summary>
    <Fact>
    Public Sub OrderWithTheLastIgnoredStatusIsSkippedAndWithTheLastPendingStatusIsMarked()
        Ready()
        ProgramRun.OnUi(Sub()
                            aaaBase.FormMain.txtOrderStatusCodesIgnore(0).Text = "Cancelled,Refunded"
                            aaaBase.FormMain.txtOrderStatusCodesPending(0).Text = "Hold,Paid"
                        End Sub)
        Try
            Dim msg = WithMap("OrderStatus" & vbTab & "Status", Function() Import("imp5051.csv", Heading & ",Status" & vbCrLf &
                "5051,12/03/2026,Ira,Ignored,ira@example.com,555-0505,5 Skip Rd,Albany,NY,12207,IMP-MUG,Mug,1,8.00,0.00,,0.00,0.00,8.00,Visa,,Refunded" & vbCrLf &
                "5052,12/03/2026,Pat,Kept,pat@example.com,555-0506,6 Skip Rd,Albany,NY,12207,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa,,Paid" & vbCrLf))
            Assert.Contains("Orders=1,", msg)
            Assert.Empty(ReceiptsOf("Ignored"))
            Assert.True(aaaBase.mMarkPending)
        Finally
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.txtOrderStatusCodesIgnore(0).Text = ""
                                aaaBase.FormMain.txtOrderStatusCodesPending(0).Text = ""
                            End Sub)
        End Try
    End Sub

    ''' <summary>An order of an interface whose currency is not the home one is imported at the interface's exchange rate.</summary>
    <Fact>
    Public Sub ForeignCurrencyOrderIsImportedAtTheExchangeRate()
        Ready()
        ProgramRun.OnUi(Sub()
                            aaaBase.FormMain.cboCurrency(0).Text = "CAD"
                            aaaBase.FormMain.txtCurrencyXRate(0).Text = "0.5"
                        End Sub)
        Try
            Assert.Contains("Orders=1,", Import("imp5081.csv", Heading & vbCrLf & "5081,12/03/2026,Cy,Currency,cy@example.com,555-0507,7 Cur Rd,Albany,NY,12207,IMP-MUG,Mug,2,8.00,0.00,,0.00,0.00,16.00,Visa," & vbCrLf))
            Assert.Equal("IMP-MUG 2 4.00", ReceiptsOf("Currency").Single().Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value).Single())
        Finally
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.cboCurrency(0).Text = ""
                                aaaBase.FormMain.txtCurrencyXRate(0).Text = ""
                            End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' With Replace Options, an item name of more dashes whose size and attribute are both replaced loses them and finds the
    ''' item; so too when they are to be added to the name (option 2) with no separator ("--None--").
    ''' </summary>
    <Fact>
    Public Sub ItemNameOfMoreDashesLosesItsReplacedSizeAndAttribute()
        Ready()
        ProgramRun.AddItems("IMP-V-NECK")
        Dim rep = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "TestShopItemOption.rep")
        IO.File.WriteAllText(rep, "RED" & vbTab & "Red" & vbCrLf & "L" & vbTab & "Large" & vbCrLf)
        Dim separator = ProgramRun.OnUi(Function() aaaBase.FormMain.cboItemOptionAppend.Text)
        ProgramRun.OnUi(Sub()
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(aaaBase.lstOptsStoresAdvSAMustBeInRepEn, True)
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(aaaBase.lstOptsStoresAdvReverseSAInITEMEn, True)
                            aaaBase.FormMain.chkReplaceItemOptions.Checked = True
                        End Sub)
        Try
            Assert.Contains("Orders=1,", Import("imp5061.csv", Heading & vbCrLf & "5061,12/03/2026,Val,Vneck,val@example.com,555-0506,6 Opt Rd,Albany,NY,12207,IMP-V-NECK-RED-L,Tee,1,9.00,0.00,,0.00,0.00,9.00,Visa," & vbCrLf))
            Assert.Equal("IMP-V-NECK", ReceiptsOf("Vneck").Single().Element("SalesReceiptItemRet").Element("ALU").Value)
            ProgramRun.OnUi(Sub()
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(2, True)
                                aaaBase.FormMain.cboItemOptionAppend.Text = "--None--"
                            End Sub)
            Assert.Contains("Orders=1,", Import("imp5062.csv", Heading & vbCrLf & "5062,12/03/2026,Nan,Nosep,nan@example.com,555-0506,6 Opt Rd,Albany,NY,12207,IMP-V-NECK-RED-L,Tee,1,9.00,0.00,,0.00,0.00,9.00,Visa," & vbCrLf))
            Assert.Equal("IMP-V-NECK", ReceiptsOf("Nosep").Single().Element("SalesReceiptItemRet").Element("ALU").Value)
        Finally
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.cboItemOptionAppend.Text = separator
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(2, False)
                                aaaBase.FormMain.chkReplaceItemOptions.Checked = False
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(aaaBase.lstOptsStoresAdvSAMustBeInRepEn, False)
                                aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(aaaBase.lstOptsStoresAdvReverseSAInITEMEn, False)
                            End Sub)
            IO.File.Delete(rep)
        End Try
    End Sub

    ''' <summary>
    ''' With Replace Items, a cart item replaced through the item table takes the quantity multiplier of its row's third
    ''' column, also in a table of a fourth (condition) column.
    ''' </summary>
    <Fact>
    Public Sub ItemReplacedThroughTheTableTakesItsRowsQuantityMultiplier()
        Ready()
        Dim rep = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "TestShopItem.rep")
        IO.File.WriteAllText(rep, ";Store" & vbTab & "QB" & vbTab & "Qty" & vbCrLf & "MUG-SIX" & vbTab & "IMP-MUG" & vbTab & "6" & vbCrLf)
        ProgramRun.OnUi(Sub() aaaBase.FormMain.chkReplaceItems.Checked = True)
        Try
            Assert.Contains("Orders=1,", Import("imp5071.csv", Heading & vbCrLf & "5071,12/03/2026,Sue,Sixpack,sue@example.com,555-0507,7 Pack Rd,Albany,NY,12207,MUG-SIX,Mugs,2,48.00,0.00,,0.00,0.00,96.00,Visa," & vbCrLf))
            Assert.Equal("IMP-MUG 12", ReceiptsOf("Sixpack").Single().Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value).Single())
            IO.File.WriteAllText(rep, ";Store" & vbTab & "QB" & vbTab & "Qty" & vbTab & "Condition" & vbCrLf & "MUG-SIX" & vbTab & "IMP-MUG" & vbTab & "6" & vbTab & "Retail" & vbCrLf)
            Assert.Contains("Orders=1,", Import("imp5072.csv", Heading & vbCrLf & "5072,12/03/2026,Cy,Sixcond,cy@example.com,555-0508,8 Pack Rd,Albany,NY,12207,MUG-SIX,Mugs,2,48.00,0.00,,0.00,0.00,96.00,Visa," & vbCrLf))
            Assert.Equal("IMP-MUG 12", ReceiptsOf("Sixcond").Single().Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value).Single())
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormMain.chkReplaceItems.Checked = False)
            IO.File.Delete(rep)
        End Try
    End Sub

    ''' <summary>Items found by description: a name over the description's length (POS: ALU 20, description 30) is cut to that length and found.</summary>
    <Fact>
    Public Sub ItemNameOverTheLookupLengthIsCutToIt()
        Ready()
        ProgramRun.AddItems("IMP-LONG=0;IMP LONG DESCRIPTION OF THIRTY")
        ProgramRun.OnUi(Sub()
                            QBPOSCommon.ItemALUMaxLen = 20
                            QBPOSCommon.ItemDescMaxLen = 30
                            aaaBase.FormMain.optItemNameLookupItemDesc1.Checked = True
                            aaaBase.FormMain.chkItemTruncationIsErr.Checked = False
                        End Sub)
        Try
            Assert.Contains("Orders=1,", Import("imp5095.csv", Heading & vbCrLf & "5095,12/03/2026,Lon,Longname,lon@example.com,555-0509,9 Len Rd,Albany,NY,12207,IMP LONG DESCRIPTION OF THIRTY XL,Long,1,9.00,0.00,,0.00,0.00,9.00,Visa," & vbCrLf))
            Assert.Equal(QBPOSData().Elements("ItemInventoryRet").Single(Function(i) i.Element("ALU")?.Value = "IMP-LONG").Element("ListID").Value, ReceiptsOf("Longname").Single().Element("SalesReceiptItemRet").Element("ListID").Value)
        Finally
            ProgramRun.OnUi(Sub()
                                aaaBase.FormMain.chkItemTruncationIsErr.Checked = True
                                aaaBase.FormMain.optItemNameLookupALU.Checked = True
                                QBPOSCommon.ItemALUMaxLen = 0
                                QBPOSCommon.ItemDescMaxLen = 0
                            End Sub)
        End Try
    End Sub

    ''' <summary>The done-control file flags an imported order, so a second import of the same file skips it.</summary>
    <Fact>
    Public Sub OrderImportedOnceIsSkippedTheSecondTime()
        Dim file = Heading & vbCrLf & "5101,12/03/2026,Dan,Twice,dan@example.com,555-0511,1 Dup St,Troy,NY,12180,IMP-MUG,Mug,1,8.00,0.00,,0.00,0.00,8.00,Visa," & vbCrLf
        Assert.Contains("Orders=1,", Import("imp5101.csv", file))
        Assert.Contains("Orders=0,", Import("imp5101.csv", file))
        Assert.Single(ReceiptsOf("Twice"))
        Assert.Contains("5101", IO.File.ReadAllText(Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "CTL", "TestShopDone.ctl")))
    End Sub

    ''' <summary>With Add Item off, an order whose item QBPOS lacks is reported and not imported.</summary>
    <Fact>
    Public Sub MissingItemWithAddItemOffIsReported()
        Dim msg = Import("imp5201.csv", Heading & vbCrLf & "5201,12/03/2026,Nia,Noitem,nia@example.com,555-0521,2 Gap Rd,Utica,NY,13501,IMP-NONE,Ghost,1,5.00,0.00,,0.00,0.00,5.00,Visa," & vbCrLf)
        Assert.Contains("Orders=0,", msg)
        Assert.Empty(ReceiptsOf("Noitem"))
        Assert.Contains(ProgramRun.Messages, Function(m) m.Contains("IMP-NONE"))
    End Sub

    ''' <summary>A file whose headings the map doesn't know, an empty file and a file of junk: reported, nothing imported.</summary>
    <Theory>
    <InlineData("imp5301.csv", "Ref,When,Who,What,How Many" & vbCrLf & "5301,12/03/2026,Wes,IMP-MUG,1" & vbCrLf, "Column headings not found")>
    <InlineData("imp5302.csv", "", "No orders in file")>
    <InlineData("imp5303.csv", "%%%%%%%%%%%%" & vbCrLf & "!!!!!!!!" & vbCrLf, "Column headings not found")>
    Public Sub BadFileIsReportedAndNothingImported(pFile As String, pContent As String, pReport As String)
        Ready()
        Dim before = QBPOSData().Elements("SalesReceiptRet").Count()
        Import(pFile, pContent)
        Assert.Contains(ProgramRun.Messages, Function(m) m.Contains(pReport))
        Assert.Equal(before, QBPOSData().Elements("SalesReceiptRet").Count())
        Assert.True(ProgramRun.OnUi(Function() aaaBase.FormMain.cmdGo.Enabled))
    End Sub

    ''' <summary>A file named on the command line: the start-up hands its name to DoTheFile, which imports it.</summary>
    <Fact>
    Public Sub FileNamedOnTheCommandLineIsImported()
        Ready()
        IO.File.WriteAllText(Path.Combine(DataFolder, "imp5401.csv"), Heading & vbCrLf & "5401,12/03/2026,Cal,Byname,cal@example.com,555-0541,4 Arg St,Rome,NY,13440,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa," & vbCrLf)
        ProgramRun.OnUi(Sub()
                            aaaBase.FormMain.optSalesReceipt.Checked = True
                            aaaBase.FormMain.DoTheFile(aaaBase.FormMain.filXLS.Path & "\imp5401.csv", "")
                        End Sub)
        Assert.Single(ReceiptsOf("Byname"))
    End Sub

    ''' <summary>
    ''' Two .xml order files one after the other, the first of 15 fields and two orders, through the interface's own
    ''' map of their element paths (MAPs\TestShop.Map, found before the cart's map).
    ''' </summary>
    <Fact>
    Public Sub XmlOrderFilesOneAfterAnotherAreImported()
        Ready()
        Dim map = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "MAPs", "TestShop.Map")
        IO.File.WriteAllText(map, "HdrRow=1" & String.Concat(From f In {"DocNum No", "TrnsDate Date", "Fname First", "Lname Last", "EMAIL Email", "PHONE Phone", "BADDR1 Address", "BCITY City", "BSTATE State", "BPOSTALCODE Zip", "InvItem Item", "Desc Description", "LineQty Qty", "LinePrice Price", "Amt Total"} Select vbCrLf & f.Replace(" ", vbTab & "Orders:Order:")))
        Dim order = Function(no As Integer, last As String) "<Order><No>" & no & "</No><Date>12/03/2026</Date><First>Xi</First><Last>" & last & "</Last><Email>xi@example.com</Email><Phone>555-0551</Phone><Address>5 Xml Rd</Address><City>Ithaca</City><State>NY</State><Zip>14850</Zip><Item>IMP-MUG</Item><Description>Mug</Description><Qty>3</Qty><Price>8.00</Price><Total>24.00</Total></Order>"
        Try
            Assert.Contains("Orders=2,", Import("imp5501.xml", "<?xml version=""1.0""?><Orders>" & order(5501, "Xmlone") & order(5502, "Xmltwo") & "</Orders>"))
            Assert.Contains("Orders=1,", Import("imp5601.xml", "<Orders>" & order(5601, "Xmlthree") & "</Orders>"))
        Finally
            IO.File.Delete(map)
        End Try
        For Each name In {"Xmlone", "Xmltwo", "Xmlthree"}
            Assert.Equal("IMP-MUG 3 8.00", ReceiptsOf(name).Single().Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value).Single())
        Next
    End Sub

    ''' <summary>The interface's map gives the memo by column number (#21) after the headings it names: all are linked.</summary>
    <Fact>
    Public Sub MapWithAColumnNumberAmongHeadingsLinksThemAll()
        Assert.Contains("Orders=1,", WithOwnMap("HdrRow=1" & String.Concat(From f In {"DocNum|Order Number", "TrnsDate|Order Date", "Fname|First Name", "Lname|Last Name", "EMAIL|Email", "BCITY|City", "InvItem|Item", "Desc|Description", "LineQty|Quantity", "LinePrice|Price", "Amt|Order Total", "Memo|#21"} Select vbCrLf & f.Replace("|", vbTab)), Function() Import("imp5701.csv", Heading & vbCrLf & "5701,12/03/2026,Cole,Colnum,cole@example.com,555-0571,7 Num Rd,Elmira,NY,14901,IMP-CUP,Cup,2,6.00,0.00,,0.00,0.00,12.00,Visa,Leave at door" & vbCrLf)))
        Dim receipt = ReceiptsOf("Colnum").Single()
        Assert.Equal("IMP-CUP 2 6.00", receipt.Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value).Single())
        Assert.NotEmpty(If(receipt.Element("Memo")?.Value, ""))
    End Sub

    ''' <summary>A map without a HdrRow line, after a map with HdrRow=2, takes the first row for the headings, as on a first load.</summary>
    <Fact>
    Public Sub MapWithoutHdrRowAfterOneWithItReadsTheFirstRow()
        Dim map = IO.File.ReadAllText(Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "MAPs", "CustomCart.Map"))
        Dim row = "12/03/2026,Hal,Hdrrow,hal@example.com,555-0591,9 Row Rd,Ithaca,NY,14850,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa,"
        Assert.Contains("Orders=1,", WithOwnMap(map.Replace("HdrRow=1", "HdrRow=2"), Function() Import("imp5751.csv", "Export" & vbCrLf & Heading & vbCrLf & "5751," & row & vbCrLf)))
        Assert.Contains("Orders=1,", WithOwnMap(map.Replace("HdrRow=1", ""), Function() Import("imp5752.csv", Heading & vbCrLf & "5752," & row & vbCrLf)))
    End Sub

    ''' <summary>A line total in the file's first column is the line's amount, not price times quantity.</summary>
    <Fact>
    Public Sub LineTotalInFirstColumnIsTheLinesAmount()
        Dim msg = WithMap("LineAmt" & vbTab & "Line Total", Function() Import("imp5702.csv", "Line Total," & Heading & vbCrLf &
            "15.00,5702,12/03/2026,Lin,Total,lin@example.com,555-0571,7 Sum St,Hudson,NY,12534,IMP-MUG,Mug,2,8.00,0.00,,0.00,0.00,15.00,Visa," & vbCrLf))
        Assert.Contains("Orders=1,", msg)
        Assert.Equal("15.00", ReceiptsOf("Total").Single().Element("SalesReceiptItemRet").Element("ExtendedPrice")?.Value)
    End Sub

    ''' <summary>The terms of the order's customer, from the file's terms column, go with the customer added.</summary>
    <Fact>
    Public Sub CustomerAddedGetsTheTermsOfTheFile()
        Dim msg = WithMap("Terms" & vbTab & "Terms", Function() Import("imp5801.csv", Heading & ",Terms" & vbCrLf &
            "5801,12/03/2026,Tera,Termer,tera@example.com,555-0581,8 Due Rd,Olean,NY,14760,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa,,Net 30" & vbCrLf))
        Assert.Contains("Customers added=1,", msg)
        Assert.Equal("Net 30", QBPOSData().Elements("CustomerRet").Single(Function(c) c.Element("LastName")?.Value = "Termer").Element("TermsRef")?.Element("FullName")?.Value)
    End Sub

    ''' <summary>With Update Customer on, a later order with tax of a customer added untaxed makes the customer taxable.</summary>
    <Fact>
    Public Sub CustomerUpdatedByAnOrderWithTaxGetsTheTaxableCategory()
        Ready()
        ProgramRun.OnUi(Sub() aaaBase.FormMain.chkUpdateCust.Checked = True)
        Try
            Assert.Contains("Orders=2,", Import("imp5851.csv", Heading & vbCrLf &
                "5851,12/03/2026,Tad,Taxup,tad@example.com,555-0585,5 Levy Rd,Olean,NY,14760,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa," & vbCrLf &
                "5852,12/03/2026,Tad,Taxup,tad@example.com,555-0585,5 Levy Rd,Olean,NY,14760,IMP-CUP,Cup,1,6.00,0.00,,0.50,0.00,6.50,Visa," & vbCrLf))
        Finally
            ProgramRun.OnUi(Sub() aaaBase.FormMain.chkUpdateCust.Checked = False)
        End Try
        Assert.Equal(QBPOSCommon.DefaultTaxableSalesTaxCode, QBPOSData().Elements("CustomerRet").Single(Function(c) c.Element("LastName")?.Value = "Taxup").Element("TaxCategory")?.Value)
    End Sub

    ''' <summary>An .xml order file laid out with tab indents, as editors save it, is imported like one on a single line.</summary>
    <Fact>
    Public Sub XmlOrderFileIndentedWithTabsIsImported()
        Dim fields = {"<No>5901</No>", "<Date>12/03/2026</Date>", "<First>Tab</First>", "<Last>Xmltab</Last>", "<Email>tab@example.com</Email>", "<Address>7 Tab Rd</Address>", "<City>Ithaca</City>", "<State>NY</State>", "<Zip>14850</Zip>", "<Item>IMP-CUP</Item>", "<Qty>2</Qty>", "<Price>6.00</Price>", "<Total>12.00</Total>"}
        Assert.Contains("Orders=1,", WithOwnMap("HdrRow=1" & String.Concat(From f In {"DocNum No", "TrnsDate Date", "Fname First", "Lname Last", "EMAIL Email", "BADDR1 Address", "BCITY City", "BSTATE State", "BPOSTALCODE Zip", "InvItem Item", "LineQty Qty", "LinePrice Price", "Amt Total"} Select vbCrLf & f.Replace(" ", vbTab & "Orders:Order:")), Function() Import("imp5901.xml", "<Orders>" & vbCrLf & vbTab & "<Order>" & String.Concat(From f In fields Select vbCrLf & vbTab & vbTab & f) & vbCrLf & vbTab & "</Order>" & vbCrLf & "</Orders>" & vbCrLf)))
        Assert.Equal("IMP-CUP 2 6.00", ReceiptsOf("Xmltab").Single().Elements("SalesReceiptItemRet").Select(Function(l) l.Element("ALU").Value & " " & l.Element("Qty").Value & " " & l.Element("Price").Value).Single())
    End Sub

    ''' <summary>
    ''' An .xml file whose root holds a value of its own before its orders: each order gets that value, and only
    ''' its own fields (the second order has no phone, its last field, and gets none).
    ''' </summary>
    <Fact>
    Public Sub XmlRootValueGoesToEveryOrderOfTheFile()
        Dim order = Function(no As Integer, last As String, phone As String) "<Order><No>" & no & "</No><Date>12/03/2026</Date><First>Ro</First><Last>" & last & "</Last><Address>8 Root Rd</Address><City>Ithaca</City><State>NY</State><Zip>14850</Zip><Item>IMP-MUG</Item><Qty>1</Qty><Price>8.00</Price><Total>8.00</Total>" & phone & "</Order>"
        Assert.Contains("Orders=2,", WithOwnMap("HdrRow=1" & vbCrLf & "Memo" & vbTab & "Orders:Batch" & String.Concat(From f In {"DocNum No", "TrnsDate Date", "Fname First", "Lname Last", "BADDR1 Address", "BCITY City", "BSTATE State", "BPOSTALCODE Zip", "InvItem Item", "LineQty Qty", "LinePrice Price", "Amt Total", "PHONE Phone"} Select vbCrLf & f.Replace(" ", vbTab & "Orders:Order:")), Function() Import("imp5911.xml", "<Orders><Batch>Gift run</Batch>" & order(5911, "Rootone", "<Phone>555-0581</Phone>") & order(5912, "Roottwo", "") & "</Orders>")))
        Assert.Equal({"Gift run", "Gift run"}, {"Rootone", "Roottwo"}.Select(Function(n) ReceiptsOf(n).Single().Element("Memo")?.Value).ToArray())
        Assert.Equal("", If(QBPOSData().Elements("CustomerRet").Single(Function(c) c.Element("LastName")?.Value = "Roottwo").Element("Phone")?.Value, ""))
    End Sub

    ''' <summary>
    ''' A note sent as a serialized PHP array, read through the map's PARSEPHPARSIMPLE option: a boolean entry
    ''' is passed over and a value with a semicolon is taken whole, as its declared length says.
    ''' </summary>
    <Fact>
    Public Sub PhpArrayNoteIsReadThroughTheMapOption()
        Assert.Contains("Orders=1,", WithOwnMap("HdrRow=1" & vbTab & vbTab & "OPT" & String.Concat(From f In {"DocNum No", "TrnsDate Date", "Fname First", "Lname Last", "InvItem Item", "LineQty Qty", "LinePrice Price", "Amt Total", "Memo Note"} Select vbCrLf & f.Replace(" ", vbTab & "Orders:Order:")) & vbTab & "PARSEPHPARSIMPLE(note,1)", Function() Import("imp5921.xml", "<Orders><Order><No>5921</No><Date>12/03/2026</Date><First>Pia</First><Last>Phparray</Last><Item>IMP-CUP</Item><Qty>1</Qty><Price>6.00</Price><Total>6.00</Total>" &
            "<Note>a:2:{s:4:""wrap"";b:1;s:4:""note"";s:20:""Ring bell; back door"";}</Note></Order></Orders>")))
        Assert.Equal("Ring bell; back door", ReceiptsOf("Phparray").Single().Element("Memo").Value)
    End Sub

    ''' <summary>An order date given as seconds since 1970 (as some carts export it) dates the receipt on that day.</summary>
    <Fact>
    Public Sub OrderDateInSecondsSince1970DatesTheReceipt()
        Assert.Contains("Orders=1,", Import("imp5941.csv", Heading & vbCrLf & "5941,1600300800,Eppie,Epoch,eppie@example.com,555-0594,4 Unix Rd,Albany,NY,12207,IMP-CUP,Cup,1,6.00,0.00,,0.00,0.00,6.00,Visa," & vbCrLf))
        Assert.Equal("09/17/2020", ReceiptsOf("Epoch").Single().Element("TxnDate").Value)
    End Sub

    ''' <summary>
    ''' Help > See Results while See Import Details shows the results window, and again once the user has closed it:
    ''' shown each time, not modal, with the main window usable (the click is posted, so a modal window can't hang the test).
    ''' </summary>
    <Fact>
    Public Sub SeeResultsShowsTheResultsAndGivesTheMainWindowBack()
        Ready()
        Try
            For Each closeFirst In {False, True}
                ProgramRun.OnUi(Sub()
                                    aaaBase.FormMain.SSTab1.SelectedIndex = 0
                                    aaaBase.FormMain.cmdDetails.PerformClick()
                                    If closeFirst Then VelmeLor.My.MyProject.Forms.frmImportResults.Close()
                                End Sub)
                aaaBase.FormMain.BeginInvoke(Sub() aaaBase.FormMain.mnuSeeResults.PerformClick())
                Assert.True(ProgramRun.OnUi(Function() VelmeLor.My.MyProject.Forms.frmImportResults.Visible AndAlso Not VelmeLor.My.MyProject.Forms.frmImportResults.Modal AndAlso aaaBase.FormMain.Enabled))
            Next
        Finally
            ProgramRun.OnUi(Sub() VelmeLor.My.MyProject.Forms.frmImportResults.Hide())
        End Try
        Assert.DoesNotContain(ProgramRun.Messages, Function(m) m.StartsWith("Unhandled"))
    End Sub

    ''' <summary>Writes the file into the Data folder, lists its kind, selects it in filXLS, picks Sales Receipt and clicks Import File.</summary>
    Private Shared Function Import(pFile As String, pContent As String) As String
        Ready()
        IO.File.WriteAllText(Path.Combine(DataFolder, pFile), pContent)
        Return ProgramRun.OnUi(Function()
                                   Dim f = aaaBase.FormMain
                                   f.SSTab1.SelectedIndex = 0
                                   If Not f.filXLS.Visible Then f.cmdShowStatus.PerformClick()
                                   f.txtPattern.Text = "*" & Path.GetExtension(pFile)
                                   f.cmdRefresh.PerformClick()
                                   f.filXLS.ClearSelected()
                                   f.filXLS.SetSelected(f.filXLS.Items.IndexOf(pFile), True)
                                   f.optSalesReceipt.Checked = True
                                   f.cmdGo.PerformClick()
                                   Return f.lblMsg.Text
                               End Function)
    End Function

    ''' <summary>Runs f with the interface's own map (MAPs\TestShop.Map): the cart's map and the extra line.</summary>
    Private Shared Function WithMap(pExtra As String, f As Func(Of String)) As String
        Ready()
        Dim maps = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "MAPs")
        Return WithOwnMap(IO.File.ReadAllText(Path.Combine(maps, "CustomCart.Map")).TrimEnd() & vbCrLf & pExtra & vbCrLf, f)
    End Function

    ''' <summary>Runs f with the interface's own map (MAPs\TestShop.Map) holding the text pMap.</summary>
    Private Shared Function WithOwnMap(pMap As String, f As Func(Of String)) As String
        Ready()
        Dim map = Path.Combine(ProgramRun.DataDir, "Documents", "LorveTor", "VelmeLor", "MAPs", "TestShop.Map")
        IO.File.WriteAllText(map, pMap)
        Try
            Return f()
        Finally
            IO.File.Delete(map)
        End Try
    End Function

    ''' <summary>
    ''' The store's items in QBPOS, then the interface as a user sets it up: the cart (not restarting), its
    ''' name, the settings the import checks for, and order flagging.
    ''' </summary>
    Private Shared Sub Ready()
        ProgramRun.Start()
        If SetUp Then Return
        SetUp = True
        ProgramRun.Answers.Add(New KeyValuePair(Of String, String)("program must restart", "No"))
        ProgramRun.AddItems("IMP-MUG", "IMP-CUP")
        ProgramRun.OnUi(Sub()
                            Dim f = aaaBase.FormMain
                            f.cboCart(0).Text = "CustomCart{File}"
                            f.txtStoreName(0).Text = "TestShop"
                            f.FillStoreCurrent()
                            f.cboStoreCurrent.SelectedIndex = 0
                            f.chkAddCust.Checked = True
                            f.chkAddItem.Checked = False
                            aaaBase.FormSettings.cboTaxCategory.Text = "Tax"
                            aaaBase.FormSettings.cboNonTaxItem.Text = "Non"
                            aaaBase.FormStoresAdvanced.lstOptsStore(0).SetItemChecked(9, True)
                            aaaBase.FormWebDownload.chkSQLTransOK(0).Checked = True
                            aaaBase.FormWebDownload.txtTrnsOKSQLStringFFN(0).Text = "Dummy.cmd"
                        End Sub)
    End Sub

    Private Shared Function QBPOSData() As XElement
        Return XElement.Load(Directory.GetFiles(ProgramRun.DataDir, "QBPOS-*.xml").Single())
    End Function

    Private Shared Function ReceiptsOf(pLastName As String) As IEnumerable(Of XElement)
        Dim data = QBPOSData()
        Dim ids = data.Elements("CustomerRet").Where(Function(c) c.Element("LastName")?.Value = pLastName).Select(Function(c) c.Element("ListID").Value).ToList()
        Return data.Elements("SalesReceiptRet").Where(Function(r) ids.Contains(r.Element("CustomerListID")?.Value)).ToList()
    End Function
End Class
