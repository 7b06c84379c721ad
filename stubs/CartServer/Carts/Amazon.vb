' Stand-in for the Amazon MWS Reports API as the maker's AmazonClass (stubs/AmazonSupport)
' calls it for the Amazon{API}, AmazonFBA{API} and AmazonSettlement{API} downloads: RequestReport,
' GetReportRequestList, GetReportList and GetReport.
Imports System.Text

Namespace CartServer
    ''' <summary>
    ''' Each call posts its form (Action=..., Merchant, AWSAccessKeyId, the signature and the call's
    ''' parameters) to https://mws.amazonservices.com/, a host the run maps to this server.
    ''' orders.json "Amazon" (the orders report) and "AmazonFBA" (the fulfilled shipments report):
    ''' orders in the report's columns (order-id, purchase-date, buyer-name, ...) with their lines in
    ''' the list items (sku, quantity-purchased, item-price, ...); a report is tab-delimited, a
    ''' heading row and a row a line, of the orders whose purchase-date lies between the request's
    ''' StartDate and EndDate. orders.json "AmazonSettlement": settlement report rows, each with its
    ''' settlement-id and posted-date; each settlement is a report whose ID is its settlement-id.
    ''' A requested report is ready (_DONE_) at the first GetReportRequestList.
    ''' </summary>
    Module AmazonCart
        Private ReadOnly Ns As XNamespace = "http://mws.amazonaws.com/doc/2009-01-01/"
        ''' <summary>The requests made so far: the ID given back, its report type, start and end.</summary>
        Private ReadOnly Requests As New Dictionary(Of String, String())

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' AmazonClass.CallMws
            pServer.AddRoute("POST", "^/$", Function(r) Mws(Store, r))
        End Sub

        Private Function Answer(pAction As String, pResult As XElement) As CartResponse
            Return CartResponse.Xml(New XElement(Ns + (pAction & "Response"), New XElement(Ns + (pAction & "Result"), pResult), New XElement(Ns + "ResponseMetadata", New XElement(Ns + "RequestId", Guid.NewGuid))))
        End Function

        Private Function [Error](pCode As String, pMessage As String) As CartResponse
            Return CartResponse.Xml(New XElement(Ns + "ErrorResponse", New XElement(Ns + "Error", New XElement(Ns + "Type", "Sender"), New XElement(Ns + "Code", pCode), New XElement(Ns + "Message", pMessage))), 400)
        End Function

        Private Function Mws(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim F As Dictionary(Of String, String) = pReq.Form
            Dim V As Func(Of String, String) = Function(n) If(F.ContainsKey(n), F(n), "")
            If V("Merchant") = "" OrElse V("AWSAccessKeyId") = "" OrElse V("Signature") = "" Then Return [Error]("InvalidParameterValue", "Merchant, AWSAccessKeyId and Signature are required")
            Select Case V("Action")
                Case "RequestReport"
                    Dim Id As String = CStr(Requests.Count + 1001)
                    Requests(Id) = {V("ReportType"), V("StartDate"), V("EndDate")}
                    Return Answer("RequestReport", New XElement(Ns + "ReportRequestInfo", New XElement(Ns + "ReportRequestId", Id), New XElement(Ns + "ReportType", V("ReportType")),
                        New XElement(Ns + "ReportProcessingStatus", "_SUBMITTED_")))
                Case "GetReportRequestList"
                    Dim Id As String = V("ReportRequestIdList.Id.1")
                    If Not Requests.ContainsKey(Id) Then Return [Error]("InvalidParameterValue", "Unknown ReportRequestId " & Id)
                    Return Answer("GetReportRequestList", New XElement(Ns + "ReportRequestInfo", New XElement(Ns + "ReportRequestId", Id), New XElement(Ns + "ReportType", Requests(Id)(0)),
                        New XElement(Ns + "ReportProcessingStatus", "_DONE_"), New XElement(Ns + "GeneratedReportId", "R" & Id)))
                Case "GetReportList"
                    Dim Result As New XElement(Ns + "GetReportListResult", New XElement(Ns + "HasNext", "false"))
                    For Each S In Settlements(pStore)
                        Dim Last As String = S.Max(Function(r) Text(r("posted-date")))
                        If InRange(Last, V("AvailableFromDate"), V("AvailableToDate")) Then
                            Result.Add(New XElement(Ns + "ReportInfo", New XElement(Ns + "ReportId", S.Key), New XElement(Ns + "ReportType", V("ReportTypeList.Type.1")), New XElement(Ns + "AvailableDate", Last)))
                        End If
                    Next
                    Return CartResponse.Xml(New XElement(Ns + "GetReportListResponse", Result))
                Case "GetReport"
                    Dim Id As String = V("ReportId")
                    If Id.StartsWith("R") AndAlso Requests.ContainsKey(Id.Substring(1)) Then
                        Dim R As String() = Requests(Id.Substring(1))
                        Dim Cart As String = If(R(0) = "_GET_AMAZON_FULFILLED_SHIPMENTS_DATA_", "AmazonFBA", "Amazon")
                        Return CartResponse.Text(Report(pStore.Records("orders", Cart).OfType(Of JObject).Where(Function(o) InRange(Text(o("purchase-date")), R(1), R(2)))))
                    End If
                    Dim Settlement = Settlements(pStore).FirstOrDefault(Function(s) s.Key = Id)
                    If Settlement Is Nothing Then Return [Error]("InvalidParameterValue", "Unknown ReportId " & Id)
                    Return CartResponse.Text(Report(Settlement))
            End Select
            Return [Error]("InvalidAction", "Unknown action " & V("Action"))
        End Function

        Private Function Settlements(pStore As DataStore) As IEnumerable(Of IGrouping(Of String, JObject))
            Return pStore.Records("orders", "AmazonSettlement").OfType(Of JObject).GroupBy(Function(r) Text(r("settlement-id")))
        End Function

        ''' <summary>Tab-delimited: the heading row, then a row for each line (each record without a list items), the record's fields before the line's.</summary>
        Private Function Report(pRecords As IEnumerable(Of JObject)) As String
            Dim Rows As New List(Of Dictionary(Of String, String))
            For Each R As JObject In pRecords
                Dim Head As Dictionary(Of String, String) = R.Properties.Where(Function(p) p.Name <> "items").ToDictionary(Function(p) p.Name, Function(p) Text(p.Value))
                Dim Lines As List(Of JObject) = If(TryCast(R("items"), JArray)?.OfType(Of JObject).ToList, New List(Of JObject))
                If Lines.Count = 0 Then Rows.Add(Head)
                For Each L As JObject In Lines
                    Dim Row As New Dictionary(Of String, String)(Head)
                    For Each P As JProperty In L.Properties
                        Row(P.Name) = Text(P.Value)
                    Next
                    Rows.Add(Row)
                Next
            Next
            Dim Columns As List(Of String) = Rows.SelectMany(Function(r) r.Keys).Distinct.ToList
            Dim Out As New StringBuilder(String.Join(vbTab, Columns) & vbCrLf)
            For Each Row In Rows
                Out.Append(String.Join(vbTab, Columns.Select(Function(c) If(Row.ContainsKey(c), Row(c), "")))).Append(vbCrLf)
            Next
            Return Out.ToString
        End Function
    End Module
End Namespace
