' Stand-in for the SureDone API (v1, JSON) as awsSureDone.vb calls it: the order search and the
' stock edit of an item.
Imports System.Text.RegularExpressions

Namespace CartServer
    ''' <summary>
    ''' The program calls https://api.suredone.com/v1/...: the download at the base URL setting
    ''' (e.g. http://127.0.0.1:&lt;port&gt;/v1/orders) when one is set, the stock edit always at that
    ''' host, which a run maps to 127.0.0.1. orders.json "SureDone": orders with oid, order, date,
    ''' shipdate (0000-00-00 while awaiting) beside their other fields and their lines in the list
    ''' item (sku, guid, order_qty, order_price, ...). items.json "SureDone": items with guid and stock.
    ''' </summary>
    Module SureDoneCart
        Private Const Cart As String = "SureDone"
        ''' <summary>The API's page size.</summary>
        Private Const PageSize As Integer = 50

        Sub Register(pServer As Server)
            Dim Store As DataStore = pServer.Store
            ' SureDoneGetOrderPages
            pServer.AddRoute("GET", "/v1(/search)?/orders(?<clauses>[/ ].*)?$", Function(r) Orders(Store, r))
            ' SureDoneDoUpload1Item
            pServer.AddRoute("POST", "/v1/editor/items/edit/?$", Function(r) EditItemStock(Store, r, Cart, "", "stock"))
        End Sub

        ''' <summary>
        ''' The search clauses follow /orders in the path, split by "/", " " or "+": field:value,
        ''' field:&gt;value, field:&gt;=value, field:&lt;value, field:&lt;=value (e.g.
        ''' oid:&gt;=101+oid:&lt;=102, shipdate:=0000-00-00). sort (oid unless given), o=d for
        ''' newest first, page. The answer holds the page's orders as "1", "2", ... and "all", the
        ''' count found; a page past the last holds no oid, which ends the program's paging.
        ''' </summary>
        Private Function Orders(pStore As DataStore, pReq As CartRequest) As CartResponse
            Dim Found As IEnumerable(Of JObject) = pStore.Records("orders", Cart).OfType(Of JObject)
            For Each Clause As String In Regex.Split(pReq.Group("clauses"), "[/ +]")
                Dim M As Match = Regex.Match(Clause, "^(?<f>\w+):(?<op>>=|<=|>|<|=)?(?<v>.*)$")
                If Not M.Success Then Continue For
                Dim Field As String = M.Groups("f").Value, Op As String = M.Groups("op").Value, Value As String = M.Groups("v").Value
                Found = Found.Where(Function(o)
                                        Dim c As Integer = CompareValues(Text(o(Field)), Value)
                                        Return If(Op = ">", c > 0, If(Op = ">=", c >= 0, If(Op = "<", c < 0, If(Op = "<=", c <= 0, c = 0))))
                                    End Function).ToList
            Next
            Dim Sort As String = If(pReq.Arg("sort") = "", "oid", pReq.Arg("sort"))
            Dim ByField As IComparer(Of String) = Comparer(Of String).Create(AddressOf CompareValues)
            Dim Sorted As List(Of JObject) = If(pReq.Arg("o") = "d", Found.OrderByDescending(Function(o) Text(o(Sort)), ByField), Found.OrderBy(Function(o) Text(o(Sort)), ByField)).ToList
            Dim Answer As New JObject
            Dim n As Integer = 0
            For Each O As JObject In PageOf(Sorted, Num(pReq.Arg("page"), 1), PageSize)
                n += 1
                Answer(CStr(n)) = O
            Next
            Answer("type") = "orders"
            Answer("all") = Sorted.Count
            Return CartResponse.Json(Answer)
        End Function
    End Module
End Namespace
