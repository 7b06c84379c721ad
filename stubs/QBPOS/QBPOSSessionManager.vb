' Plain stand-in of the QuickBooks Point of Sale host and its SDK (Interop.qbposfc4): the session, the message
' sets and the host. The host answers each request kind the program sends and keeps every record in one
' readable XML file in the run's data folder (QBPOS_DATA_DIR, else the current directory), named
' QBPOS-<company>.xml after "Company Data=" in the connection string. It follows no rule of QuickBooks beyond
' what the program reads back: new ListIDs, TxnIDs and numbers, times, totals and the quantity on hand.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

Namespace Interop.qbposfc4

    Public Class QBPOSSessionManager
        ' Error numbers the program's handlers look for: no server/company to connect to, and no session open.
        Private Const CannotConnect As Integer = -2147199480, NotOpen As Integer = -2147220457
        ' The host's version, which its server list gives with each company (the program's own default is 11).
        Private Const HostVersion As String = "11"
        Private mFile As String
        Private mData As XElement
        Private ReadOnly mIterators As New Dictionary(Of String, List(Of XElement))

        Private Shared Function DataDir() As String
            Return If(Environment.GetEnvironmentVariable("QBPOS_DATA_DIR"), Directory.GetCurrentDirectory())
        End Function

        ' The company the host has when its data folder holds none yet: QBPOS_COMPANY, else "My Store".
        Private Shared Function DefaultCompany() As String
            Return If(Environment.GetEnvironmentVariable("QBPOS_COMPANY"), "My Store")
        End Function

        ''' <summary>
        ''' OpenConnection ignores both arguments and connects to nothing in this stub, unlike the
        ''' SDK, where it connects the application to the Point of Sale host; here the company file
        ''' is opened only by BeginSession.
        ''' </summary>
        Public Sub OpenConnection(pAppID As String, pAppName As String)
        End Sub

        ''' <summary>
        ''' CloseConnection has an empty body in this stub, whereas the SDK ends the connection that
        ''' OpenConnection made.
        ''' </summary>
        Public Sub CloseConnection()
        End Sub

        ''' <summary>
        ''' "Computer Name=..;Company Data=..;Version=.." opens that company's file, starting it with the
        ''' company and one store when it is new; an empty string opens the only company file there is, or
        ''' starts the host's own company (DefaultCompany) when there is none yet.
        ''' </summary>
        Public Sub BeginSession(pConnection As String)
            Dim parts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each p In pConnection.Split(";"c).Select(Function(s) s.Split({"="c}, 2)).Where(Function(s) s.Length = 2)
                parts(p(0).Trim()) = p(1).Split(","c)(0).Trim()
            Next
            Dim company = If(parts.ContainsKey("Company Data"), parts("Company Data"), "")
            If company = "" Then
                Dim files = Directory.GetFiles(DataDir(), "QBPOS-*.xml")
                If files.Length = 0 Then company = DefaultCompany() : files = {Path.Combine(DataDir(), "QBPOS-" & company & ".xml")}
                If files.Length <> 1 Then Throw New COMException("No QuickBooks Point of Sale company to open in " & DataDir(), CannotConnect)
                mFile = files(0)
            Else
                mFile = Path.Combine(DataDir(), "QBPOS-" & String.Join("_", company.Split(Path.GetInvalidFileNameChars())) & ".xml")
            End If
            If File.Exists(mFile) Then
                mData = XElement.Load(mFile)
            Else
                mData = New XElement("QBPOSData", New XAttribute("Company", company), New XAttribute("LastID", 0),
                    New XAttribute("Server", If(parts.ContainsKey("Computer Name"), parts("Computer Name"), Environment.MachineName)),
                    New XAttribute("Version", If(parts.ContainsKey("Version"), parts("Version"), HostVersion)),
                    New XElement("CompanyRet", New XElement("CompanyName", company), Field("IsSampleCompany", False),
                        Field("StoreNumber", 1), New XElement("StoreCode", "1"),
                        New XElement("Store", Field("StoreNumber", 1), New XElement("StoreCode", "1"), New XElement("StoreName", company))))
                Save()
            End If
        End Sub

        Public Sub EndSession()
            mData = Nothing
            mIterators.Clear()
        End Sub

        ''' <summary>The companies whose files are in the data folder, as the XML the program parses.</summary>
        Public Function POSServers(pPractice As Boolean) As String
            Dim servers As New XElement("POSServers")
            If Directory.GetFiles(DataDir(), "QBPOS-*.xml").Length = 0 Then
                servers.Add(New XElement("POSServer", New XElement("ServerName", Environment.MachineName),
                    New XElement("CompanyName", DefaultCompany()), New XElement("Version", HostVersion)))
            End If
            For Each f In Directory.GetFiles(DataDir(), "QBPOS-*.xml")
                Dim d = XElement.Load(f)
                servers.Add(New XElement("POSServer", New XElement("ServerName", CStr(d.Attribute("Server"))),
                    New XElement("CompanyName", CStr(d.Attribute("Company"))), New XElement("Version", CStr(d.Attribute("Version")))))
            Next
            Return servers.ToString()
        End Function

        ''' <summary>
        ''' This stub always gives the same three qbposXML versions, unlike the SDK, which reports
        ''' the versions the host of the open session supports.
        ''' </summary>
        Public ReadOnly Property QBPOSXMLVersionsForSession As String()
            Get
                Return {"1.0", "2.0", "3.0"}
            End Get
        End Property

        ''' <summary>
        ''' This stub ignores pMajor and pMinor: ToXMLString always writes qbposxml version 3.0,
        ''' whereas the SDK builds the request set for the version it is asked for.
        ''' </summary>
        Public Function CreateMsgSetRequest(pMajor As Integer, pMinor As Integer) As IMsgSetRequest
            Return New QBPOSMsgSetRequest(New XElement("QBPOSXML", New XElement("QBPOSXMLMsgsRq")))
        End Function

        Public Function ToMsgSetRequest(pXML As String) As IMsgSetRequest
            Dim r As New QBPOSMsgSetRequest(XDocument.Parse(pXML).Root)
            r.Attributes.OnError = If(CStr(r.Msgs.Attribute("onError")) = "continueOnError", ENRqOnError.roeContinue, ENRqOnError.roeStop)
            Return r
        End Function

        Public Function DoRequestsFromXMLString(pXML As String) As IMsgSetResponse
            Return DoRequests(ToMsgSetRequest(pXML))
        End Function

        ''' <summary>Answers each request in turn; with roeStop the first error ends the set.</summary>
        Public Function DoRequests(pRequest As IMsgSetRequest) As IMsgSetResponse
            If mData Is Nothing Then Throw New COMException("No QuickBooks Point of Sale session is open", NotOpen)
            Dim rq = CType(pRequest, QBPOSMsgSetRequest)
            Dim rs As New XElement("QBPOSXMLMsgsRs")
            Dim changed = False
            For Each r In rq.Msgs.Elements().ToList()
                Dim q = r.Elements().First()
                changed = changed OrElse Not q.Name.LocalName.EndsWith("Query")
                Dim answer = Do1(q)
                rs.Add(answer)
                If CStr(answer.Attribute("statusSeverity")) = "Error" AndAlso rq.Attributes.OnError = ENRqOnError.roeStop Then Exit For
            Next
            If changed Then Save()
            Return New QBPOSMsgSetResponse(New XElement("QBPOSXML", rs))
        End Function

        Private Sub Save()
            Dim doc As New XDocument(New XComment(" Plain stand-in of the QuickBooks Point of Sale host (VelmeLor): every record the program " &
                "put into this company, as qbposXML records. A person may read and edit it. "), mData)
            Directory.CreateDirectory(Path.GetDirectoryName(mFile))
            doc.Save(mFile)
        End Sub

        ' One request, e.g. <CustomerAdd>, answered as <CustomerAddRs statusCode=...>.
        Private Function Do1(q As XElement) As XElement
            Dim name = q.Name.LocalName
            Dim m = Regex.Match(name, "^(.*?)(Query|Add|Mod|Del)$")
            Dim kind = m.Groups(1).Value, op = m.Groups(2).Value
            If kind = "DataExt" Then Return DataExt(q, op)
            If kind = "List" Then
                Dim rec = Find(Text(q.Element("ListID")))
                If rec Is Nothing Then Return NotFound(name)
                rec.Remove()
                Return Answer(name)
            End If
            If op = "Query" Then Return Query(q, kind)
            Dim idName = If({"Customer", "ItemInventory", "Department", "Vendor"}.Contains(kind), "ListID", "TxnID")
            If op = "Add" Then
                Dim rec As New XElement(q)
                rec.Name = kind & "Ret"
                For Each e In rec.Descendants().Where(Function(x) x.Name.LocalName.EndsWith("Add"))
                    e.Name = e.Name.LocalName.Substring(0, e.Name.LocalName.Length - 3) & "Ret"
                Next
                mData.SetAttributeValue("LastID", CInt(mData.Attribute("LastID")) + 1)
                rec.AddFirst(New XElement(idName, CStr(mData.Attribute("LastID"))), Field("TimeCreated", Now), Field("TimeModified", Now))
                Fill(rec, kind)
                If kind = "SalesReceipt" Then TakeOffHand(rec)
                mData.Add(rec)
                Return Answer(name, rec)
            End If
            Dim found = Find(Text(q.Element(idName)))
            If found Is Nothing Then Return NotFound(name)
            Dim fields = q.Elements().Where(Function(x) x.Name <> idName AndAlso Not x.Name.LocalName.EndsWith("Mod")).ToList()
            found.Elements().Where(Function(x) fields.Any(Function(f) f.Name = x.Name)).Remove()
            found.Add(fields)
            For Each line In q.Elements().Where(Function(x) x.Name.LocalName.EndsWith("Mod"))
                Dim retName = line.Name.LocalName.Substring(0, line.Name.LocalName.Length - 3) & "Ret"
                Dim old = found.Elements(retName).FirstOrDefault(Function(x) Text(x.Element("TxnLineID")) = Text(line.Element("TxnLineID")) AndAlso Text(line.Element("TxnLineID")) <> "")
                If old Is Nothing Then
                    found.Add(New XElement(retName, line.Elements()))
                Else
                    old.Elements().Where(Function(x) line.Elements(x.Name).Any()).Remove()
                    old.Add(line.Elements())
                End If
            Next
            found.SetElementValue("TimeModified", Nothing)
            found.Add(Field("TimeModified", Now))
            Fill(found, kind)
            Return Answer(name, found)
        End Function

        ' What the host itself gives a new or changed record, as far as the program reads it back.
        Private Sub Fill(rec As XElement, kind As String)
            Dim lines = rec.Elements().Where(Function(x) x.Name.LocalName.EndsWith("ItemRet")).ToList()
            For Each line In lines.Where(Function(x) x.Element("TxnLineID") Is Nothing)
                line.AddFirst(New XElement("TxnLineID", lines.Max(Function(x) Val(Text(x.Element("TxnLineID")))) + 1))
            Next
            Select Case kind
                Case "Customer"
                    If rec.Element("FullName") Is Nothing Then
                        Dim full = Trim(Text(rec.Element("FirstName")) & " " & Text(rec.Element("LastName")))
                        rec.Add(New XElement("FullName", If(full = "", Text(rec.Element("CompanyName")), full)))
                    End If
                Case "ItemInventory"
                    If rec.Element("ItemNumber") Is Nothing Then rec.Add(Field("ItemNumber", NextNumber(kind, "ItemNumber")))
                    ' The numbers the host keeps for every item, 0 until they are set.
                    For Each num In {"QuantityOnHand", "QuantityOnOrder", "QuantityOnPendingOrder", "QuantityOnCustomerOrder", "Price1", "OrderCost"}
                        If rec.Element(num) Is Nothing Then rec.Add(Field(num, 0.0))
                    Next
                Case "SalesReceipt", "SalesOrder", "PurchaseOrder"
                    If rec.Element(kind & "Number") Is Nothing Then rec.Add(Field(kind & "Number", NextNumber(kind, kind & "Number")))
                    If rec.Element("TxnDate") Is Nothing Then rec.Add(Field("TxnDate", Today))
                    If kind = "SalesReceipt" AndAlso rec.Element("SalesReceiptType") Is Nothing Then rec.Add(Field("SalesReceiptType", ENSalesReceiptType.srtSales))
                    Dim ship = rec.Element("ShippingInformation")
                    If ship Is Nothing Then
                        ship = New XElement("ShippingInformation")
                        rec.Add(ship)
                    End If
                    If ship.Element("Shipping") Is Nothing Then ship.Add(Field("Shipping", 0.0))
                    ' A line's amount: its extended price or cost, else price or cost times quantity.
                    Dim subtotal = lines.Sum(Function(x) If(x.Element("ExtendedPrice") IsNot Nothing OrElse x.Element("ExtendedCost") IsNot Nothing,
                        Val(Text(If(x.Element("ExtendedPrice"), x.Element("ExtendedCost")))),
                        Val(Text(If(x.Element("Price"), x.Element("Cost")))) * Val(If(Text(x.Element("Qty")), "1"))))
                    rec.Elements("Subtotal").Remove() : rec.Elements("Total").Remove()
                    rec.Add(Field("Subtotal", subtotal), Field("Total", subtotal - Val(Text(rec.Element("Discount"))) + Val(Text(ship.Element("Shipping")))))
            End Select
        End Sub

        ' A sale takes its lines' quantities off the items' quantity on hand, a return puts them back.
        Private Sub TakeOffHand(rec As XElement)
            Dim receiptType = QBPOSObject.ValueOf(rec.Element("SalesReceiptType"))
            Dim sign = If(IsNumeric(receiptType) AndAlso CInt(receiptType) = ENSalesReceiptType.srtReturn, 1, -1)
            For Each line In rec.Elements("SalesReceiptItemRet")
                Dim item = mData.Elements("ItemInventoryRet").FirstOrDefault(Function(x) Text(x.Element("ListID")) = Text(line.Element("ListID")))
                If item Is Nothing Then Continue For
                Dim onHand = Val(Text(item.Element("QuantityOnHand"))) + sign * Val(If(Text(line.Element("Qty")), "1"))
                item.Elements("QuantityOnHand").Remove() : item.Elements("TimeModified").Remove()
                item.Add(Field("QuantityOnHand", onHand), Field("TimeModified", Now))
            Next
        End Sub

        Private Function NextNumber(kind As String, field As String) As Integer
            Return CInt(mData.Elements(kind & "Ret").Select(Function(x) Val(Text(x.Element(field)))).DefaultIfEmpty(0).Max()) + 1
        End Function

        ' The records of a kind that match every filter the query sets, a MaxReturned at a time with an iterator.
        Private Function Query(q As XElement, kind As String) As XElement
            Dim found As List(Of XElement) = Nothing
            Dim iterator = q.Element("iterator")
            If iterator IsNot Nothing AndAlso Equals(QBPOSObject.ValueOf(iterator), ENiterator.itContinue) Then
                mIterators.TryGetValue(Text(q.Element("iteratorID")), found)
            Else
                found = mData.Elements(kind & "Ret").Where(Function(r) Matches(r, q)).ToList()
            End If
            If found Is Nothing OrElse found.Count = 0 Then
                Return New XElement(q.Name.LocalName & "Rs", New XAttribute("statusCode", 1), New XAttribute("statusSeverity", "Info"),
                    New XAttribute("statusMessage", "A query request did not find a matching object in QuickBooks Point of Sale"))
            End If
            Dim max = q.Descendants("MaxReturned").FirstOrDefault()
            Dim take = If(max Is Nothing, found.Count, Math.Min(found.Count, CInt(Val(max.Value))))
            Dim rs = Answer(q.Name.LocalName, found.Take(take).Select(Function(r) New XElement(r)).ToArray())
            If iterator IsNot Nothing Then
                Dim id = Guid.NewGuid().ToString()
                mIterators(id) = found.Skip(take).ToList()
                rs.Add(New XAttribute("iteratorRemainingCount", found.Count - take), New XAttribute("iteratorID", id))
            End If
            Return rs
        End Function

        ' Each leaf the query sets is a filter on the record's field of that name: From.../To... bound a
        ' range, a MatchStringCriterion or MatchNumericCriterion beside it says how to compare, else equal.
        Private Shared Function Matches(rec As XElement, q As XElement) As Boolean
            Dim notFilters = {"iterator", "iteratorID", "MaxReturned", "OwnerID", "IncludeRetElement", "MatchStringCriterion", "MatchNumericCriterion"}
            For Each f In q.Descendants().Where(Function(x) Not x.HasElements AndAlso Not notFilters.Contains(x.Name.LocalName))
                Dim name = f.Name.LocalName
                Dim want = QBPOSObject.ValueOf(f)
                Dim how = QBPOSObject.ValueOf(If(f.Parent.Element("MatchStringCriterion"), f.Parent.Element("MatchNumericCriterion")))
                Dim range = Regex.Match(name, "^(From|To)([A-Z].*)$")
                If range.Success Then
                    name = range.Groups(2).Value
                    how = If(range.Groups(1).Value = "From", ENMatchNumericCriterion.mncGreaterThanEqual, ENMatchNumericCriterion.mncLessThanEqual)
                End If
                Dim has = If(QBPOSObject.ValueOf(rec.Element(name)), If(TypeOf want Is String, "", Activator.CreateInstance(want.GetType())))
                If Not Test(has, want, how) Then Return False
            Next
            Return True
        End Function

        Private Shared Function Test(has As Object, want As Object, how As Object) As Boolean
            If TypeOf how Is ENMatchStringCriterion Then
                Dim s = CStr(has).ToUpper(), w = CStr(want).ToUpper()
                Select Case CType(how, ENMatchStringCriterion)
                    Case ENMatchStringCriterion.mscStartsWith : Return s.StartsWith(w)
                    Case ENMatchStringCriterion.msContains : Return s.Contains(w)
                    Case ENMatchStringCriterion.msWildCardSearch : Return s Like w
                End Select
                Return s = w
            End If
            Dim c = Compare(has, want)
            If Equals(how, ENMatchNumericCriterion.mncGreaterThanEqual) Then Return c >= 0
            If Equals(how, ENMatchNumericCriterion.mncLessThanEqual) Then Return c <= 0
            Return c = 0
        End Function

        ' As numbers when both are numbers, as times when both are times, else as text ignoring case.
        Private Shared Function Compare(a As Object, b As Object) As Integer
            If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDbl(a).CompareTo(CDbl(b))
            Dim x, y As Date
            If IsTime(a, x) AndAlso IsTime(b, y) Then Return x.CompareTo(y)
            Return String.Compare(CStr(a), CStr(b), True)
        End Function

        ' A time's zone as the program writes it after the seconds: "+2:00", "-5:00", and "0:00" (no sign) at UTC.
        Private Shared Function IsTime(v As Object, ByRef d As Date) As Boolean
            If TypeOf v Is Date Then d = CDate(v) : Return True
            Return TypeOf v Is String AndAlso Date.TryParse(Regex.Replace(CStr(v), "(:\d\d)(\d{1,2}:\d\d)$", "$1+$2"), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d)
        End Function

        ' Custom fields: a DataExtRet kept inside the record (or the line) whose ListID/TxnID (and TxnLineID) is given.
        Private Function DataExt(q As XElement, op As String) As XElement
            Dim rsName = q.Name.LocalName
            Dim owner = Find(Text(q.Descendants().FirstOrDefault(Function(x) x.Name = "ListID" OrElse x.Name = "TxnID")))
            Dim lineID = Text(q.Descendants("TxnLineID").FirstOrDefault())
            If owner IsNot Nothing AndAlso lineID <> "" Then owner = owner.Elements().FirstOrDefault(Function(x) Text(x.Element("TxnLineID")) = lineID)
            If owner Is Nothing Then Return NotFound(rsName)
            Dim ext = owner.Elements("DataExtRet").FirstOrDefault(Function(x) Text(x.Element("OwnerID")) = Text(q.Element("OwnerID")) AndAlso
                Text(x.Element("DataExtName")) = Text(q.Element("DataExtName")))
            If op <> "Add" AndAlso ext Is Nothing Then Return NotFound(rsName)
            If op = "Del" Then
                ext.Remove()
                Return Answer(rsName)
            End If
            If ext Is Nothing Then
                ext = New XElement("DataExtRet", New XElement("OwnerID", Text(q.Element("OwnerID"))),
                    New XElement("DataExtName", Text(q.Element("DataExtName"))))
                owner.Add(ext)
            End If
            ext.SetElementValue("DataExtValue", Text(q.Element("DataExtValue")))
            Return Answer(rsName, ext)
        End Function

        ' The list record or transaction with this ListID or TxnID.
        Private Function Find(id As String) As XElement
            If id = "" Then Return Nothing
            Return mData.Elements().FirstOrDefault(Function(r) Text(r.Element("ListID")) = id OrElse Text(r.Element("TxnID")) = id)
        End Function

        Private Shared Function Text(e As XElement) As String
            Return e?.Value
        End Function

        Private Shared Function Field(pName As String, pValue As Object) As XElement
            Dim e As New XElement(pName)
            Dim f As New QBPOSObject(e, False)
            f.SetValue(pValue)
            Return e
        End Function

        Private Shared Function Answer(pName As String, ParamArray pRets() As XElement) As XElement
            Return New XElement(pName & "Rs", New XAttribute("statusCode", 0), New XAttribute("statusSeverity", "Info"),
                New XAttribute("statusMessage", "Status OK"), pRets.Select(Function(r) New XElement(r)))
        End Function

        Private Shared Function NotFound(pName As String) As XElement
            Return New XElement(pName & "Rs", New XAttribute("statusCode", 3120), New XAttribute("statusSeverity", "Error"),
                New XAttribute("statusMessage", "The object specified in the request cannot be found in QuickBooks Point of Sale"))
        End Function
    End Class

    ''' <summary>OnError of a request set, set by the program late-bound.</summary>
    Public Class QBPOSAttributes
        Public Property OnError As ENRqOnError = ENRqOnError.roeStop
    End Class

    ''' <summary>A request set: qbposXML with one XxxRq element (holding the Xxx request) per Append.</summary>
    Public Class QBPOSMsgSetRequest
        Implements IMsgSetRequest
        Private ReadOnly mDoc As XElement

        Friend Sub New(pDoc As XElement)
            mDoc = pDoc
        End Sub

        Friend ReadOnly Property Msgs As XElement
            Get
                Return mDoc.Element("QBPOSXMLMsgsRq")
            End Get
        End Property

        Public ReadOnly Property Attributes As Object = New QBPOSAttributes Implements IMsgSetRequest.Attributes

        Public ReadOnly Property RequestList As IResponseList Implements IMsgSetRequest.RequestList
            Get
                Return New QBPOSResponseList(Msgs.Elements().Select(Function(r) New QBPOSResponse(r, New QBPOSRecord(r.Elements().First(), False))))
            End Get
        End Property

        Public Sub ClearRequests() Implements IMsgSetRequest.ClearRequests
            Msgs.RemoveNodes()
        End Sub

        Public Function ToXMLString() As String Implements IMsgSetRequest.ToXMLString
            Msgs.SetAttributeValue("onError", If(Attributes.OnError = ENRqOnError.roeContinue, "continueOnError", "stopOnError"))
            Return "<?xml version=""1.0""?>" & vbCrLf & "<?qbposxml version=""3.0""?>" & vbCrLf & mDoc.ToString()
        End Function

        Private Function Append(pName As String) As Object
            Dim e As New XElement(pName)
            Msgs.Add(New XElement(pName & "Rq", New XAttribute("requestID", Msgs.Elements().Count() + 1), e))
            Return New QBPOSRecord(e, False)
        End Function

        Public Function AppendCompanyQueryRq() As Object Implements IMsgSetRequest.AppendCompanyQueryRq
            Return Append("CompanyQuery")
        End Function
        Public Function AppendCustomerAddRq() As Object Implements IMsgSetRequest.AppendCustomerAddRq
            Return Append("CustomerAdd")
        End Function
        Public Function AppendCustomerModRq() As Object Implements IMsgSetRequest.AppendCustomerModRq
            Return Append("CustomerMod")
        End Function
        Public Function AppendCustomerQueryRq() As Object Implements IMsgSetRequest.AppendCustomerQueryRq
            Return Append("CustomerQuery")
        End Function
        Public Function AppendDataExtAddRq() As Object Implements IMsgSetRequest.AppendDataExtAddRq
            Return Append("DataExtAdd")
        End Function
        Public Function AppendDataExtModRq() As Object Implements IMsgSetRequest.AppendDataExtModRq
            Return Append("DataExtMod")
        End Function
        Public Function AppendDataExtDelRq() As Object Implements IMsgSetRequest.AppendDataExtDelRq
            Return Append("DataExtDel")
        End Function
        Public Function AppendDataExtDefQueryRq() As Object Implements IMsgSetRequest.AppendDataExtDefQueryRq
            Return Append("DataExtDefQuery")
        End Function
        Public Function AppendDepartmentQueryRq() As Object Implements IMsgSetRequest.AppendDepartmentQueryRq
            Return Append("DepartmentQuery")
        End Function
        Public Function AppendInventoryQtyAdjustmentQueryRq() As Object Implements IMsgSetRequest.AppendInventoryQtyAdjustmentQueryRq
            Return Append("InventoryQtyAdjustmentQuery")
        End Function
        Public Function AppendItemInventoryAddRq() As Object Implements IMsgSetRequest.AppendItemInventoryAddRq
            Return Append("ItemInventoryAdd")
        End Function
        Public Function AppendItemInventoryModRq() As Object Implements IMsgSetRequest.AppendItemInventoryModRq
            Return Append("ItemInventoryMod")
        End Function
        Public Function AppendItemInventoryQueryRq() As Object Implements IMsgSetRequest.AppendItemInventoryQueryRq
            Return Append("ItemInventoryQuery")
        End Function
        Public Function AppendListDelRq() As Object Implements IMsgSetRequest.AppendListDelRq
            Return Append("ListDel")
        End Function
        Public Function AppendPurchaseOrderAddRq() As Object Implements IMsgSetRequest.AppendPurchaseOrderAddRq
            Return Append("PurchaseOrderAdd")
        End Function
        Public Function AppendPurchaseOrderModRq() As Object Implements IMsgSetRequest.AppendPurchaseOrderModRq
            Return Append("PurchaseOrderMod")
        End Function
        Public Function AppendPurchaseOrderQueryRq() As Object Implements IMsgSetRequest.AppendPurchaseOrderQueryRq
            Return Append("PurchaseOrderQuery")
        End Function
        Public Function AppendSalesOrderAddRq() As Object Implements IMsgSetRequest.AppendSalesOrderAddRq
            Return Append("SalesOrderAdd")
        End Function
        Public Function AppendSalesOrderQueryRq() As Object Implements IMsgSetRequest.AppendSalesOrderQueryRq
            Return Append("SalesOrderQuery")
        End Function
        Public Function AppendSalesReceiptAddRq() As Object Implements IMsgSetRequest.AppendSalesReceiptAddRq
            Return Append("SalesReceiptAdd")
        End Function
        Public Function AppendSalesReceiptQueryRq() As Object Implements IMsgSetRequest.AppendSalesReceiptQueryRq
            Return Append("SalesReceiptQuery")
        End Function
        Public Function AppendVendorQueryRq() As Object Implements IMsgSetRequest.AppendVendorQueryRq
            Return Append("VendorQuery")
        End Function
        Public Function AppendVoucherQueryRq() As Object Implements IMsgSetRequest.AppendVoucherQueryRq
            Return Append("VoucherQuery")
        End Function
    End Class

    Public Class QBPOSMsgSetResponse
        Implements IMsgSetResponse
        Private ReadOnly mDoc As XElement

        Friend Sub New(pDoc As XElement)
            mDoc = pDoc
        End Sub

        Public ReadOnly Property ResponseList As IResponseList Implements IMsgSetResponse.ResponseList
            Get
                Return New QBPOSResponseList(mDoc.Element("QBPOSXMLMsgsRs").Elements().Select(Function(r) New QBPOSResponse(r)))
            End Get
        End Property

        Public Function ToXMLString() As String Implements IMsgSetResponse.ToXMLString
            Return "<?xml version=""1.0""?>" & vbCrLf & mDoc.ToString()
        End Function
    End Class

    Public Class QBPOSResponseList
        Implements IResponseList
        Private ReadOnly mItems As List(Of IResponse)

        Friend Sub New(pItems As IEnumerable(Of IResponse))
            mItems = pItems.ToList()
        End Sub

        Public ReadOnly Property Count As Integer Implements IResponseList.Count
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function GetAt(pIndex As Integer) As IResponse Implements IResponseList.GetAt
            Return mItems(pIndex)
        End Function
    End Class

    ''' <summary>
    ''' One answer: its status and the record(s) in Detail, a list for a query (but the company query), the
    ''' record itself otherwise. The request set's RequestList hands back its requests in this form too.
    ''' </summary>
    Public Class QBPOSResponse
        Implements IResponse
        Private ReadOnly mRs As XElement

        Friend Sub New(pRs As XElement, Optional pDetail As Object = Nothing)
            mRs = pRs
            Dim retName = Regex.Replace(pRs.Name.LocalName, "(Query|Add|Mod|Del)Rs$", "Ret")
            If pDetail IsNot Nothing OrElse Not pRs.HasElements Then
                Detail = pDetail
            ElseIf pRs.Name.LocalName.EndsWith("QueryRs") AndAlso retName <> "CompanyRet" Then
                Detail = New QBPOSObject(pRs, True, retName)
            Else
                Detail = New QBPOSRecord(pRs.Elements().First(), True)
            End If
        End Sub

        Public ReadOnly Property Detail As Object Implements IResponse.Detail

        Public ReadOnly Property StatusCode As Integer Implements IResponse.StatusCode
            Get
                Return CInt(If(CStr(mRs.Attribute("statusCode")), "0"))
            End Get
        End Property

        Public ReadOnly Property StatusMessage As String Implements IResponse.StatusMessage
            Get
                Return If(CStr(mRs.Attribute("statusMessage")), "")
            End Get
        End Property

        Public ReadOnly Property StatusSeverity As String Implements IResponse.StatusSeverity
            Get
                Return If(CStr(mRs.Attribute("statusSeverity")), "")
            End Get
        End Property

        Public ReadOnly Property iteratorID As String Implements IResponse.iteratorID
            Get
                Return If(CStr(mRs.Attribute("iteratorID")), "")
            End Get
        End Property

        Public ReadOnly Property iteratorRemainingCount As Integer Implements IResponse.iteratorRemainingCount
            Get
                Return CInt(If(CStr(mRs.Attribute("iteratorRemainingCount")), "0"))
            End Get
        End Property

        Public ReadOnly Property [Type] As Object Implements IResponse.Type
            Get
                Return New QBPOSObject(mRs.Name.LocalName)
            End Get
        End Property
    End Class

End Namespace
