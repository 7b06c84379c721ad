' Stand-in for the carts' web APIs: the data the server answers from (the JSON files of the data
' folder that a run writes), and the helpers the carts share to filter, page and write it out.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Newtonsoft.Json

Namespace CartServer
    ''' <summary>
    ''' A collection is the file &lt;collection&gt;.json in the data folder (orders.json, items.json,
    ''' ...): one JSON object whose members are named by cart, each an array of that cart's records
    ''' in the cart's own fields, e.g. {"WooCommerce": [ {...}, {...} ]}. The file is read again
    ''' whenever it changed on disk, and Save writes it back, so a run reads what the calls changed.
    ''' </summary>
    Public Class DataStore
        Public ReadOnly Folder As String
        Private ReadOnly Files As New Dictionary(Of String, JObject)
        Private ReadOnly Stamps As New Dictionary(Of String, Date)

        Public Sub New(pFolder As String)
            Folder = pFolder
            Directory.CreateDirectory(Folder)
        End Sub

        Private Function FileOf(pCollection As String) As String
            Return Path.Combine(Folder, pCollection & ".json")
        End Function

        ''' <summary>The cart's records of a collection; an empty array when there are none yet.</summary>
        Public Function Records(pCollection As String, pCart As String) As JArray
            Dim FFN As String = FileOf(pCollection)
            Dim Stamp As Date = If(File.Exists(FFN), File.GetLastWriteTimeUtc(FFN), Date.MinValue)
            If Not Files.ContainsKey(pCollection) OrElse Stamps(pCollection) <> Stamp Then
                Files(pCollection) = If(Stamp = Date.MinValue, New JObject, CType(CartData.ParseJson(File.ReadAllText(FFN)), JObject))
                Stamps(pCollection) = Stamp
            End If
            Dim Root As JObject = Files(pCollection)
            If Root(pCart) Is Nothing Then Root(pCart) = New JArray
            Return CType(Root(pCart), JArray)
        End Function

        Public Sub Save(pCollection As String)
            Dim FFN As String = FileOf(pCollection)
            File.WriteAllText(FFN, Files(pCollection).ToString(Formatting.Indented))
            Stamps(pCollection) = File.GetLastWriteTimeUtc(FFN)
        End Sub

        ''' <summary>One more than the highest pField among the records (1 when none).</summary>
        Public Shared Function NextId(pRecords As JArray, Optional pField As String = "id") As Long
            Dim Max As Long = 0
            For Each R As JToken In pRecords
                Max = Math.Max(Max, CLng(Val(CartData.Text(R(pField)))))
            Next
            Return Max + 1
        End Function
    End Class

    ''' <summary>Writing records as XML: the carts differ in how a list and its entries are named.</summary>
    Public Class XmlStyle
        ''' <summary>Field names with "_" written with "-" (created_at as created-at).</summary>
        Public Dashes As Boolean
        ''' <summary>type="integer", "decimal", "boolean", "array" and nil="true" on the elements.</summary>
        Public Types As Boolean
        ''' <summary>A list written as its element repeated, rather than one element holding an entry each.</summary>
        Public RepeatLists As Boolean
    End Class

    Public Module CartData
        ''' <summary>JSON read as written: dates stay text and decimals keep their digits.</summary>
        Public Function ParseJson(pText As String) As JToken
            Using Reader As New JsonTextReader(New StringReader(pText)) With {.DateParseHandling = DateParseHandling.None, .FloatParseHandling = FloatParseHandling.Decimal}
                Return JToken.ReadFrom(Reader)
            End Using
        End Function

        ''' <summary>A field's text; "" when absent or null.</summary>
        Public Function Text(pTok As JToken) As String
            If pTok Is Nothing OrElse pTok.Type = JTokenType.Null Then Return ""
            If pTok.Type = JTokenType.Boolean Then Return If(CBool(CType(pTok, JValue).Value), "true", "false")
            If TypeOf pTok Is JValue Then Return Convert.ToString(CType(pTok, JValue).Value, CultureInfo.InvariantCulture)
            Return pTok.ToString(Formatting.None)
        End Function

        ''' <summary>A quantity as sent ("7", "8.75") as a JSON number: whole when it is whole.</summary>
        Public Function Quantity(pText As String) As JToken
            Dim D As Decimal = CDec(Val(pText))
            Return If(D = Decimal.Truncate(D), New JValue(CLng(D)), New JValue(D))
        End Function

        ''' <summary>The first record whose pField is pValue (case ignored), or Nothing.</summary>
        Public Function Find(pRecords As JArray, pField As String, pValue As String) As JObject
            Return pRecords.OfType(Of JObject).FirstOrDefault(Function(R) String.Equals(Text(R(pField)), pValue, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>
        ''' A date with or without its offset. An offset written "+0200" after the time is read as
        ''' "+02:00", and so is " 0200", the form it takes when its "+" came in a query unescaped.
        ''' </summary>
        Public Function ParseDate(pText As String, ByRef pOut As DateTimeOffset) As Boolean
            Dim s As String = Trim(pText)
            Dim M As Match = Regex.Match(s, "^(?<t>.*\d:\d\d)\s*(?<sign>[+-]?)\s*(?<h>\d\d)(?<m>\d\d)$")
            If M.Success Then s = M.Groups("t").Value & " " & If(M.Groups("sign").Value = "", "+", M.Groups("sign").Value) & M.Groups("h").Value & ":" & M.Groups("m").Value
            Return s <> "" AndAlso DateTimeOffset.TryParse(s, CultureInfo.InvariantCulture, DateTimeStyles.AssumeLocal, pOut)
        End Function

        ''' <summary>
        ''' Compares two values as numbers when both are numbers, as dates when both are dates,
        ''' otherwise as text with case ignored.
        ''' </summary>
        Public Function CompareValues(pA As String, pB As String) As Integer
            Dim A, B As Decimal
            If Decimal.TryParse(pA, NumberStyles.Float, CultureInfo.InvariantCulture, A) AndAlso Decimal.TryParse(pB, NumberStyles.Float, CultureInfo.InvariantCulture, B) Then Return A.CompareTo(B)
            Dim DA, DB As DateTimeOffset
            If ParseDate(pA, DA) AndAlso ParseDate(pB, DB) Then Return DA.CompareTo(DB)
            Return String.Compare(pA, pB, StringComparison.OrdinalIgnoreCase)
        End Function

        ''' <summary>True when pValue lies between pMin and pMax, each bound left out when "".</summary>
        Public Function InRange(pValue As String, pMin As String, pMax As String, Optional pStrict As Boolean = False) As Boolean
            If pMin <> "" Then
                Dim c As Integer = CompareValues(pValue, pMin)
                If c < 0 OrElse (pStrict AndAlso c = 0) Then Return False
            End If
            If pMax <> "" Then
                Dim c As Integer = CompareValues(pValue, pMax)
                If c > 0 OrElse (pStrict AndAlso c = 0) Then Return False
            End If
            Return True
        End Function

        ''' <summary>Page pPage (from 1) of pSize records.</summary>
        Public Function PageOf(pRecords As IEnumerable(Of JObject), pPage As Integer, pSize As Integer) As List(Of JObject)
            Return pRecords.Skip(Math.Max(pPage - 1, 0) * pSize).Take(pSize).ToList
        End Function

        ''' <summary>A whole number from a query value, pDefault when blank or not a number.</summary>
        Public Function Num(pText As String, pDefault As Integer) As Integer
            Dim n As Integer
            Return If(Integer.TryParse(pText, n), n, pDefault)
        End Function

        ''' <summary>The name of one entry of a list: products gives product, addresses address.</summary>
        Public Function Singular(pName As String) As String
            If pName.EndsWith("sses") Then Return pName.Substring(0, pName.Length - 2)
            If pName.EndsWith("s") Then Return pName.Substring(0, pName.Length - 1)
            Return pName & "-item"
        End Function

        ''' <summary>A record (or list) as the element pName, in the cart's pStyle.</summary>
        Public Function ToXml(pName As String, pTok As JToken, pStyle As XmlStyle) As XElement
            Dim Holder As New XElement("x")
            AddXml(Holder, pName, pTok, pStyle)
            Return Holder.Elements.First
        End Function

        Public Sub AddXml(pParent As XElement, pName As String, pTok As JToken, pStyle As XmlStyle)
            Dim Name As String = If(pStyle.Dashes, pName.Replace("_", "-"), pName)
            Select Case pTok.Type
                Case JTokenType.Object
                    Dim E As New XElement(Name)
                    For Each P As JProperty In CType(pTok, JObject).Properties
                        AddXml(E, P.Name, P.Value, pStyle)
                    Next
                    pParent.Add(E)
                Case JTokenType.Array
                    If pStyle.RepeatLists Then
                        For Each T As JToken In pTok
                            AddXml(pParent, pName, T, pStyle)
                        Next
                    Else
                        Dim E As New XElement(Name)
                        If pStyle.Types Then E.SetAttributeValue("type", "array")
                        For Each T As JToken In pTok
                            AddXml(E, Singular(pName), T, pStyle)
                        Next
                        pParent.Add(E)
                    End If
                Case Else
                    Dim E As New XElement(Name, If(pTok.Type = JTokenType.Null, Nothing, Text(pTok)))
                    If pStyle.Types Then
                        Select Case pTok.Type
                            Case JTokenType.Integer : E.SetAttributeValue("type", "integer")
                            Case JTokenType.Float : E.SetAttributeValue("type", "decimal")
                            Case JTokenType.Boolean : E.SetAttributeValue("type", "boolean")
                            Case JTokenType.Null : E.SetAttributeValue("nil", "true")
                        End Select
                    End If
                    pParent.Add(E)
            End Select
        End Sub

        ''' <summary>
        ''' The items/edit call (form identifier=guid&amp;guid=ABC&amp;stock=5): sets pStockField of
        ''' the cart's item whose pKeyField (the field identifier names when "") is the value named
        ''' by identifier, writes items.json back, and answers {"result":"success"}, or {"result":"failure"} when no item has it.
        ''' </summary>
        Public Function EditItemStock(pStore As DataStore, pReq As CartRequest, pCart As String, pKeyField As String, pStockField As String) As CartResponse
            Dim Form As Dictionary(Of String, String) = pReq.Form
            Dim Identifier As String = Nothing
            If Not Form.TryGetValue("identifier", Identifier) Then Identifier = "guid"
            Dim Key As String = Nothing
            Form.TryGetValue(Identifier, Key)
            Dim Item As JObject = Find(pStore.Records("items", pCart), If(pKeyField = "", Identifier, pKeyField), Key)
            If Item Is Nothing Then
                Return CartResponse.Json(New JObject From {{"result", "failure"}, {"message", "Item " & Key & " does not exist"}})
            End If
            If Form.ContainsKey("stock") Then Item(pStockField) = Quantity(Form("stock"))
            pStore.Save("items")
            Return CartResponse.Json(New JObject From {{"result", "success"}, {"message", "Item " & Key & " updated"}, {pStockField, Item(pStockField)}})
        End Function
    End Module
End Namespace
