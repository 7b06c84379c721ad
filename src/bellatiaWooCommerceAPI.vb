Imports Newtonsoft.Json.Linq

''' <summary>
''' The REST calls behind bellatiaWooCProductsSupport. Each sends one request to the store of
''' ThisStoreNdx through awsWooCommerceAPI.WooCommerceAPISend and hands back the reply text in
''' pOutJSON. A GET goes to the list route with search (name), sku and include (id) filters and
''' reports True only when at least one record came back; a PUT goes to the record itself, the
''' product made earlier (theWCProductID) when no id is given. With pReportErr a failed call is
''' shown; with pSaveResponse the reply is also written under ProdPath.
''' </summary>
Module bellatiaWooCommerceAPI
    Public Enum HttpMethod
        [Get]
        Post
        Put
    End Enum

    ''' <summary>
    ''' Product search or write. On success pOutJObject holds the records as {"ar":[...]}, a single
    ''' record as its only entry, and pOutCount how many a GET returned.
    ''' </summary>
    Public Function WCGetPutProducts(ByRef pOutJSON As String, Optional ByVal pInJSON As String = "", Optional ByVal pSearchName As String = "",
                                     Optional ByVal pSKU As String = "", Optional ByVal pProductID As String = "",
                                     Optional ByVal pUseAuthHeader As Boolean = True, Optional ByVal pReportErr As Boolean = True,
                                     Optional ByVal pRoute As String = "products", Optional ByVal pMethod As HttpMethod = HttpMethod.Get,
                                     Optional ByVal pSaveResponse As Boolean = False, Optional ByRef pOutJObject As JObject = Nothing,
                                     Optional ByRef pOutCount As Integer = 0, Optional ByRef pOutReason As String = "") As Boolean
        pOutJObject = Nothing
        WCGetPutProducts = WCSend(pOutJSON, pInJSON, pSearchName, pSKU, pProductID, pUseAuthHeader, pReportErr, pRoute, pMethod, pSaveResponse, pOutCount, pOutReason)
        If WCGetPutProducts Then
            pOutJObject = JObject.Parse("{""ar"":" & If(pOutJSON.StartsWith("["), pOutJSON, "[" & pOutJSON & "]") & "}")
        End If
    End Function

    ''' <summary>Product write (attributes and fields) or search, without the parsed reply.</summary>
    Public Function WCGetPutProductsAttribs(ByRef pOutJSON As String, Optional ByVal pInJSON As String = "", Optional ByVal pSearchName As String = "",
                                            Optional ByVal pSKU As String = "", Optional ByVal pProductID As String = "",
                                            Optional ByVal pUseAuthHeader As Boolean = True, Optional ByVal pReportErr As Boolean = True,
                                            Optional ByVal pRoute As String = "products", Optional ByVal pMethod As HttpMethod = HttpMethod.Post,
                                            Optional ByVal pSaveResponse As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Return WCSend(pOutJSON, pInJSON, pSearchName, pSKU, pProductID, pUseAuthHeader, pReportErr, pRoute, pMethod, pSaveResponse, 0, pOutReason)
    End Function

    ''' <summary>Categories matching pSearchName (GET), or a new category from pInJSON (POST).</summary>
    Public Function WCGetCategories(ByRef pOutJSON As String, Optional ByVal pInJSON As String = "", Optional ByVal pSearchName As String = "",
                                    Optional ByVal pUseAuthHeader As Boolean = True, Optional ByVal pReportErr As Boolean = True,
                                    Optional ByVal pRoute As String = "products/categories", Optional ByRef pOutCount As Integer = 0,
                                    Optional ByRef pOutReason As String = "") As Boolean
        Return WCSend(pOutJSON, pInJSON, pSearchName, "", "", pUseAuthHeader, pReportErr, pRoute, If(pInJSON = "", HttpMethod.Get, HttpMethod.Post), False, pOutCount, pOutReason)
    End Function

    ''' <summary>The global attributes (GET), or a new attribute from pInJSON (POST).</summary>
    Public Function WCGetAttributes(ByRef pOutJSON As String, Optional ByVal pInJSON As String = "", Optional ByVal pSearchName As String = "",
                                    Optional ByVal pUseAuthHeader As Boolean = True, Optional ByVal pReportErr As Boolean = True,
                                    Optional ByVal pRoute As String = "products/attributes", Optional ByRef pOutCount As Integer = 0,
                                    Optional ByRef pOutReason As String = "") As Boolean
        Return WCSend(pOutJSON, pInJSON, pSearchName, "", "", pUseAuthHeader, pReportErr, pRoute, If(pInJSON = "", HttpMethod.Get, HttpMethod.Post), False, pOutCount, pOutReason)
    End Function

    ''' <summary>Posts a batch body ({"create":[...]}) to pRoute, %productid% filled from pProductID.</summary>
    Public Function WCCreateProductVariationBatch(ByVal pProductID As String, ByVal pInJSON As String, ByRef pOutJSON As String,
                                                  Optional ByVal pRoute As String = "products/%productid%/variations/batch",
                                                  Optional ByRef pOutReason As String = "") As Boolean
        Return WCSend(pOutJSON, pInJSON, "", "", "", True, True, pRoute.Replace("%productid%", pProductID), HttpMethod.Post, False, 0, pOutReason)
    End Function

    ''' <summary>
    ''' Sets the stock and price of one product, or of one of its variations when pVariationID is
    ''' given (PUT products/{id}[/variations/{id}]). With no pInJSON the body is built from pQty and
    ''' pPrice.
    ''' </summary>
    Public Function WooCommerceUpdate1Product(ByVal pQty As String, Optional ByVal pSKU As String = "", Optional ByVal pProductID As String = "",
                                              Optional ByVal pVariationID As String = "", Optional ByVal pInJSON As String = "",
                                              Optional ByRef pOutJSON As String = "", Optional ByVal pPrice As String = "",
                                              Optional ByVal pUseAuthHeader As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim Route As String = "products/" & pProductID
        If pVariationID <> "" Then Route &= "/variations/" & pVariationID
        If pInJSON = "" Then
            pInJSON = "{""manage_stock"":true,""stock_quantity"":" & CLng(Val(pQty))
            If pPrice <> "" Then pInJSON &= ",""regular_price"":""" & pPrice & """"
            pInJSON &= "}"
        End If
        WhereAT = "WooCommerce Update 1 Product sku=" & pSKU & " " & Route
        WooCommerceUpdate1Product = WooCommerceAPISend(Route, "PUT", pInJSON, pOutJSON, pUseAuthHeader, pOutReason)
        fnDebug("WooCommerce Update 1 Product Exit " & WooCommerceUpdate1Product & " sku=" & pSKU & " qty=" & pQty & " price=" & pPrice & " Reason=" & pOutReason, 5, False, True, True)
    End Function

    ''' <summary>
    ''' Reads a product's variations (GET products/{id}/variations) and returns them as variation id
    ''' to SKU. The variation pVariationID, or the first one when it is blank or absent, gives the
    ''' name (its name, else its SKU), price and stock quantity. Nothing comes back on failure.
    ''' </summary>
    Public Function WCGetProductVariations(ByVal pProductID As String, Optional ByVal pVariationID As String = "",
                                           Optional ByRef pOutJArray As JArray = Nothing, Optional ByRef pOutName As String = "",
                                           Optional ByRef pOutPrice As String = "", Optional ByRef pOutQty As String = "",
                                           Optional ByRef pOutReason As String = "") As Dictionary(Of String, String)
        Dim Json As String = ""
        pOutJArray = Nothing
        If Not WooCommerceAPISend("products/" & pProductID & "/variations?per_page=100", "GET", "", Json, True, pOutReason) Then
            Return Nothing
        End If
        pOutJArray = JArray.Parse(Json)
        Dim VariationRows As New Dictionary(Of String, String)
        Dim Chosen As JToken = Nothing
        For Each V As JToken In pOutJArray
            VariationRows(V("id").ToString) = V("sku")?.ToString
            If Chosen Is Nothing OrElse V("id").ToString = pVariationID Then Chosen = V
        Next
        If Chosen IsNot Nothing Then
            pOutName = If(Chosen("name")?.ToString, Chosen("sku")?.ToString)
            pOutPrice = Chosen("price")?.ToString
            pOutQty = Chosen("stock_quantity")?.ToString
        End If
        Return VariationRows
    End Function

    ''' <summary>
    ''' Builds the route (query filters for a GET, the record id for a PUT) and sends the call. An
    ''' empty GET reply gives False with "Not found" and no error shown.
    ''' </summary>
    Private Function WCSend(ByRef pOutJSON As String, ByVal pInJSON As String, ByVal pSearchName As String, ByVal pSKU As String,
                            ByVal pProductID As String, ByVal pUseAuthHeader As Boolean, ByVal pReportErr As Boolean,
                            ByVal pRoute As String, ByVal pMethod As HttpMethod, ByVal pSaveResponse As Boolean,
                            ByRef pOutCount As Integer, ByRef pOutReason As String) As Boolean
        Dim Route As String = pRoute
        Dim Parms As String = ""
        pOutCount = 0
        If pMethod = HttpMethod.Get Then
            If pSearchName <> "" Then Parms &= "&search=" & Uri.EscapeDataString(pSearchName)
            If pSKU <> "" Then Parms &= "&sku=" & Uri.EscapeDataString(pSKU)
            If pProductID <> "" Then Parms &= "&include=" & Uri.EscapeDataString(pProductID)
            If Parms <> "" Then Route &= "?" & Mid(Parms, 2)
        ElseIf pMethod = HttpMethod.Put Then
            If pProductID = "" Then pProductID = theWCProductID
            Route &= "/" & pProductID
        End If
        WCSend = WooCommerceAPISend(Route, pMethod.ToString.ToUpper, If(pMethod = HttpMethod.Get, "", pInJSON), pOutJSON, pUseAuthHeader, pOutReason)
        If Not WCSend Then
            If pReportErr Then
                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & Route & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
            Exit Function
        End If
        If pSaveResponse Then
            My.Computer.FileSystem.WriteAllText(ProdPath & "~" & CartProfile & "_" & pMethod.ToString & "_" & Format(Now, "yyyyMMdd_HHmmss") & ".json", pOutJSON, False)
        End If
        If pOutJSON.StartsWith("[") Then
            pOutCount = JArray.Parse(pOutJSON).Count
            If pOutCount = 0 Then
                pOutReason = "Not found " & Route
                WCSend = False
            End If
        End If
    End Function
End Module
