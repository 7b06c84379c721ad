Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

''' <summary>
''' Creates a shop product from the first two entries of QBPOSCommon.ItemCollection and then sets
''' their stock and price. WCpAddProductFromQBPOS runs a fixed, numbered chain of
''' bellatiaWooCommerceAPI calls. Ids move between steps only through module fields such as
''' theWCProductID, theWCVariationID and TheWCNameId, and WhereAT records the current step.
''' Responses are reshaped into JObjects and cached here. WCGetCatIDfromJSON later reads the cached
''' category object. WCProductReplaces and WCpAttributeRepDisc fill %token% placeholders from the
''' same shared fields, so those fields must be set before templates are filled. Each routine
''' catches its own exceptions, writes the message to pOutReason and reports it through
''' DoErrorsNoReturn.
''' </summary>
Module bellatiaWooCProductsSupport

    ''' <summary>
    ''' Token-to-value map rebuilt by WCpAttributeRepDisc. Its values are copies taken when it is
    ''' built, so later changes to theWCProductID, TheCatName and the other fields are not seen
    ''' until it is rebuilt.
    ''' </summary>
    Dim WCpAttrRepDic As Dictionary(Of String, String)

    Public TheAttribName As String = ""

    ''' <summary>
    ''' Set at step 5 from the POST response. Used as the target product for every later call and as
    ''' the %productid% token.
    ''' </summary>
    Public theWCProductID As String = ""
    ''' <summary>
    ''' Overwritten several times: at step 7 from the batch "create" array, then at steps 12 and 13
    ''' from SKU lookups. Each value is used by the update that follows it.
    ''' </summary>
    Public theWCVariationID As String = ""

    Public TheWCItemNoSKU As String = ""
    Public TheWCSKUId As String = ""
    Public TheWCNameId As String = ""

    ''' <summary>
    ''' Filled by the name searches at steps 3 and 9. Its "ar" array holds the matching products.
    ''' </summary>
    Public WCProductJObject As JObject = Nothing
    Public WCProductAttribJObject As JObject = Nothing
    ''' <summary>
    ''' Holds the category response wrapped as {"AR":[...]}, because JObject cannot hold a top-level
    ''' array. WCGetCatIDfromJSON removes that wrapper again.
    ''' </summary>
    Public WCProductCategoryJObject As JObject = Nothing

    Public WCProductCategoryJArray As JArray = Nothing

    ''' <summary>
    ''' Returns True only if every step through the second stock update runs without an early exit
    ''' or exception. Steps 1 to 7 use the passed item. After that the local pItemRet is replaced
    ''' with ItemCollection(1) or (2). Because it is ByVal, the caller's reference never changes.
    ''' </summary>
    Public Function WCpAddProductFromQBPOS(ByVal pItemRet As Interop.qbposfc4.IItemInventoryRet, Optional ByRef pOutReason As String = "") As Boolean

        Dim Quit As Boolean = True

        Dim Value As String = ""
        Dim ProductID As String
        Dim ProductInsertResponse As String
        Dim aobjectsku As JObject

        Dim Json As String = ""
        Dim JOBj As JObject

        Dim VarId As String
        Dim arVar As JArray

        Dim ItmCount As Integer = 1
        Dim aCat As JArray

        Dim AllCats As String

        Dim amtJson As String

        Dim WCR As Boolean

        Dim aNames As JArray
        Dim Cnt As Integer

        Dim WCJson As String
        Dim WCJObject As JObject

        Try
            ' WCItemRet is kept in step with pItemRet, here and after every later switch, because
            ' other routines read the current item from it. Desc1 goes into QBPOSCommon.Item,
            ' which is the name searched at steps 3 and 9.
            WCItemRet = pItemRet
            QBPOSGetVal(pItemRet.Desc1, QBPOSCommon.Item)

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue
            WhereAT = "1. WC Add Products 1 Does itemNo exists. GET Route: /wc/v2/products SKU=" & TheWCItemNoSKU

            ' GET by SKU. On success the matches are in WCJObject("ar"), and a single match's id
            ' is kept in TheWCSKUId.
            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, "", "", TheWCItemNoSKU, , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, WCJObject, , pOutReason)
            If WCR Then
                If Quit Then Exit Try

                aNames = WCJObject("ar")

                If aNames.Count = 1 Then
                    Cnt = Cnt
                    TheWCSKUId = aNames(0)("id")

                ElseIf aNames.Count = 2 Then
                    Cnt = Cnt
                Else

                End If

            End If

            WhereAT = "2. WC Add Products 2 Get all Attributes  search"

            WCR = bellatiaWooCommerceAPI.WCGetAttributes(Json, , , True, True, "products/attributes", , pOutReason)

            If Not WCR Then
                If Quit Then Exit Try
            End If

            ' JObject.Parse rejects a top-level array, so a response such as [{...}] is wrapped as
            ' {"Attribs":[{...}]} before parsing.
            If Json.StartsWith("[") Then
                Json = $"{{{Chr(34)}Attribs{Chr(34)}:{Json}}}"
            End If
            WCProductAttribJObject = JObject.Parse(Json)

            WhereAT = "3. WC Add Products 3 Does Name exists name=" & QBPOSCommon.Item
            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, , QBPOSCommon.Item, , , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, WCProductJObject, , pOutReason)
            If WCR Then

                If Json.StartsWith("[") Then
                    Json = $"{{{Chr(34)}Attribs{Chr(34)}:{Json}}}"
                End If

                aNames = WCProductJObject("ar")
                ' Uses the parsed WCProductJObject, not Json. An empty "ar" array throws here, and
                ' control goes to the Catch block.
                TheWCNameId = aNames(0)("id")
                Cnt = aNames.Count

                If aNames.Count = 1 Then
                    Cnt = Cnt
                Else
                    Cnt = Cnt
                End If

                If Quit Then Exit Try

            End If

            WhereAT = "4. WC Add Products 4 Does Category/Dept exists Dept=" & CommonM.TheCatName
            ' The department code becomes CommonM.TheCatName. It is the category search term and
            ' the value of the %catname% and %catnamelc% tokens.
            QBPOSGetVal(pItemRet.DepartmentCode, CommonM.TheCatName)

            WCR = bellatiaWooCommerceAPI.WCGetCategories(Json, , CommonM.TheCatName, True, True, "products/categories", , pOutReason)

            If Not WCR Then
                If Quit Then Exit Try
            End If

            ' JArray.Parse needs the raw response to be a top-level array, so a single-object
            ' response throws here before the wrapping below.
            WCProductCategoryJArray = JArray.Parse(Json)

            If Json.StartsWith("[") Then
                Json = $"{{{Chr(34)}AR{Chr(34)}:{Json}}}"
            End If
            WCProductCategoryJObject = JObject.Parse(Json)

            aCat = WCProductCategoryJObject("AR")

            Cnt = aCat.Count

            If aCat.Count = 1 Then

            Else
                Cnt = Cnt
            End If

            ' The first matching category's id is taken even when several categories match.
            Value = aCat(0)("id")


            WhereAT = "5. WC Add Products 5. Post Attributes to name "

            AllCats = ""
            amtJson = ""

            '---------------------------------------------

            amtJson = WCpGetProductAttribs_5(pItemRet, AllCats, pOutReason)
            ' An empty result means the attribute builder produced no body.
            If amtJson = "" Then
                If Quit Then Exit Try
            End If

            AllCats = "[" & AllCats & "]"

            'Post array to Products Attributes

            ProductInsertResponse = ""
            ' POSTs the filled attribute body to "products" to create the product. The response
            ' comes back in Json.
            WCR = bellatiaWooCommerceAPI.WCGetPutProductsAttribs(Json, amtJson, , , , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Post, False, pOutReason)

            If Not WCR Then
                If Quit Then Exit Try
            End If

            ' Wraps the response as {"ar":[response]}, so a single returned object becomes element
            ' 0. That element's id becomes theWCProductID.
            aobjectsku = JObject.Parse($"{{{Chr(34)}ar{Chr(34)}:[" & Json & "]}")

            JOBj = JObject.Parse(Json)

            aCat = aobjectsku("ar")

            Cnt = aCat.Count

            If Cnt = 1 Then
            Else
                Cnt = Cnt
            End If

            theWCProductID = aCat(0)("id")

            TheWCNameId = aCat(0)("id")

            WhereAT = "6. WC Add Products 6." & vbTab & "Update Attribs for variation? Need ProductID from above PUT /wc/v2/products/1022773 id=" & theWCProductID
            ' Removes the "slug":"%slug%", pair so the PUT does not resend a slug. For example,
            ' {"name":"X","slug":"%slug%","type":"v"} becomes {"name":"X","type":"v"}. Only that
            ' exact text with its trailing comma is removed.
            WCR = bellatiaWooCommerceAPI.WCGetPutProductsAttribs(Json, amtJson.Replace($"{Chr(34)}slug{Chr(34)}:{Chr(34)}%slug%{Chr(34)},", ""), , , , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Put, False, pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                ' Strips the first and last characters to unwrap a one-element array. For example,
                ' [{"id":5}] (10 characters) becomes Mid(…,2,8) = {"id":5}. A response with
                ' several elements would not parse afterwards.
                Json = Mid(Json, 2, Json.Length - 2)
            End If
            aobjectsku = JObject.Parse(Json)
            ' ProductID is kept for the "id" field of the step 15 update body.
            ProductID = aobjectsku("id").ToString

            WhereAT = "7. WC Add Products  7 Create variations with SKU / Item#   POST/wc/V2/products/1022773/variations/batch VarID=" & ProductID
            VarId = ""

            amtJson = WCpPostVariationsBatch(pItemRet, pOutReason)
            If amtJson = "" Then
                If Quit Then Exit Try
            End If

            ' The route template's %productid% is filled from theWCProductID, which was set at
            ' step 5.
            WCR = bellatiaWooCommerceAPI.WCCreateProductVariationBatch(theWCProductID, amtJson, Json, "products/%productid%/variations/batch", pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                Json = Mid(Json, 2, Json.Length - 2)
            End If

            aobjectsku = JObject.Parse(Json)

            ' The batch response lists created variations under "create". The first one's id
            ' becomes theWCVariationID.
            arVar = aobjectsku("create")

            If arVar.Count = 1 Then
            Else
                Cnt = Cnt
            End If

            theWCVariationID = arVar(0)("id").ToString

            ItmCount = 2
            ' From here on, work moves to the second entry of ItemCollection, the item's second
            ' style.
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue

            WhereAT = "8." & vbTab & "Test to see if style is there  Get /wc/v2/products ItemNo=" & TheWCItemNoSKU

            ' If the second style's SKU is already in the shop, the routine leaves the Try here.
            ' The result stays False, and steps 9 to 15 are skipped.
            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, , , TheWCItemNoSKU, , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, , , pOutReason)
            If WCR Then
                fnDebug("WCp Add Products from QBPOS 8 Found SKU=" & TheWCItemNoSKU, 5, False, True, True)
                Exit Try
            Else
            End If

            WhereAT = "9. Test if item name is there again GET /wc/v2/products search=" & QBPOSCommon.Item

            ItmCount = 2
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            ' Searches by name again to refresh WCProductJObject and TheWCNameId for the second
            ' style.
            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, , QBPOSCommon.Item, , , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, WCProductJObject, , pOutReason)
            If WCR Then
                If Json.StartsWith("[") Then
                    Json = $"{{{Chr(34)}Attribs{Chr(34)}:{Json}}}"
                End If
                Dim aNm As JArray = WCProductJObject("ar")
                TheWCNameId = aNm(0)("id")
                Cnt = aNm.Count

                If aNm.Count = 1 Then

                Else
                    Cnt = Cnt
                End If


            Else
                If Quit Then Exit Try
            End If

            WhereAT = "10." & vbTab & "Update Attributes PUT /wc/v2/products/1022773 "

            ' Builds the PUT body from the second item for the product created at step 5.
            amtJson = WCpPutAttributes_10(pItemRet, theWCProductID, pOutReason)
            If amtJson = "" Then
                If Quit Then Exit Try
            End If

            WCR = bellatiaWooCommerceAPI.WCGetPutProductsAttribs(Json, amtJson, , , theWCProductID, True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Put, False, pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                Json = Mid(Json, 2, Json.Length - 2)
            End If
            aobjectsku = JObject.Parse(Json)
            Value = aobjectsku("id").ToString

            WhereAT = "11." & vbTab & "Update/Create attribs for 1 style "
            ItmCount = 2
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            amtJson = WCpPostVariationsBatch(pItemRet, pOutReason)
            If amtJson = "" Then
                If Quit Then Exit Try
            End If

            ' Creates the second style's variations under the same product id.
            WCR = bellatiaWooCommerceAPI.WCCreateProductVariationBatch(theWCProductID, amtJson, Json, "products/%productid%/variations/batch", pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                Json = Mid(Json, 2, Json.Length - 2)
            End If

            aobjectsku = JObject.Parse(Json)

            Cnt = Cnt
            arVar = aobjectsku.Item("create")

            If arVar.Count = 1 Then

            Else
                Cnt = Cnt
            End If

            Value = arVar(0)("id").ToString


            WhereAT = "12. Search again for main SKU / Item# GET /wc/v2/products   sku 50000"

            ' Returns to the first item. Whatever record carries its SKU supplies the id that the
            ' next stock update targets.
            ItmCount = 1
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue

            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, , , TheWCItemNoSKU, , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, , , pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                Json = Mid(Json, 2, Json.Length - 2)
            End If
            aobjectsku = JObject.Parse(Json)
            theWCVariationID = aobjectsku("id").ToString

            ItmCount = 1
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue
            WhereAT = "14. POST /wc/v2/products/1022773/variations/1022776 & SKU=" & TheWCItemNoSKU
            QBPOSGetVal(pItemRet.QuantityOnHand, aaaBase.QtyStr)

            QBPOSGetVal(pItemRet.Price1, QBPOSCommon.PriceStr)
            ' Val reads the leading number. "12.0" gives 12, so in_stock is true. An empty string,
            ' "0" or a negative quantity gives false.
            If Val(aaaBase.QtyStr) > 0 Then
                Value = "true"
            Else
                Value = "false"
            End If

            ' The JSON is built as text. The quantity is written unquoted, so QtyStr must be
            ' numeric text, and the price is quoted. For example, qty 3, id 77 and price 9.99 give
            ' {"in_stock":true,"stock_quantity":3,"id":77,"regular_price":"9.99"}.
            WCJson = $"{{{Chr(34)}in_stock{Chr(34)}:" _
                & $"{Value}" _
                & $",{Chr(34)}stock_quantity{Chr(34)}:{aaaBase.QtyStr},{Chr(34)}id{Chr(34)}:{theWCVariationID}" _
                & $",{Chr(34)}regular_price{Chr(34)}:{Chr(34)}{QBPOSCommon.PriceStr}{Chr(34)}}}"

            ' Sends the stock and price for theWCProductID / theWCVariationID. QtyStr and PriceStr
            ' are also passed separately.
            WCR = bellatiaWooCommerceAPI.WooCommerceUpdate1Product(aaaBase.QtyStr, , theWCProductID, theWCVariationID, WCJson, , QBPOSCommon.PriceStr, , pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            WhereAT = "13. Search again for main SKU / Item# GET /wc/v2/products   sku 50000"

            ' Repeats the SKU lookup and stock update for the second item.
            ItmCount = 2
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue

            WCR = bellatiaWooCommerceAPI.WCGetPutProducts(Json, , , TheWCItemNoSKU, , True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, , , pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            If Json.StartsWith("[") Then
                Json = Mid(Json, 2, Json.Length - 2)
            End If
            aobjectsku = JObject.Parse(Json)
            theWCVariationID = aobjectsku("id").ToString

            ItmCount = 2
            pItemRet = QBPOSCommon.ItemCollection(ItmCount)
            WCItemRet = pItemRet

            TheWCItemNoSKU = pItemRet.ItemNumber.GetValue
            WhereAT = "15. POST /wc/v2/products/1022773/variations/1022776 SKU=" & TheWCItemNoSKU
            QBPOSGetVal(pItemRet.QuantityOnHand, aaaBase.QtyStr)

            QBPOSGetVal(pItemRet.Price1, QBPOSCommon.PriceStr)
            If Val(aaaBase.QtyStr) > 0 Then
                Value = "true"
            Else
                Value = "false"
            End If

            ' Unlike step 14, this body's "id" is ProductID from step 6, while the call still
            ' targets theWCVariationID from step 13.
            WCJson = $"{{{Chr(34)}in_stock{Chr(34)}:" _
                & $"{Value}" _
                & $",{Chr(34)}stock_quantity{Chr(34)}:{aaaBase.QtyStr},{Chr(34)}id{Chr(34)}:{ProductID}" _
                & $",{Chr(34)}regular_price{Chr(34)}:{Chr(34)}{QBPOSCommon.PriceStr}{Chr(34)}}}"

            WCR = bellatiaWooCommerceAPI.WooCommerceUpdate1Product(aaaBase.QtyStr, , theWCProductID, theWCVariationID, WCJson, , QBPOSCommon.PriceStr, , pOutReason)
            If Not WCR Then
                If Quit Then Exit Try
            End If

            ' Reached only when no step left the Try early.
            WCpAddProductFromQBPOS = True

        Catch ex As Exception
            ' The message includes the inner exception's text, when there is one, so failures
            ' inside the API calls stay visible.
            pOutReason = $"WCp Add Product From QBPOS Err={Err.Number} {ex.Message}"
            If Not ex.InnerException Is Nothing Then
                pOutReason &= $" {ex.InnerException.Message}"
            End If
            If MyTesting Then
                Debugger.Break()
            End If

            DoErrorsNoReturn(pOutReason, CStr(
                $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}" _
                & $"{TheName}{vbTab}{pOutReason}"), $"Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Finally

        End Try

        ' Runs after both success and failure, logging the result and the reason.
        fnDebug($"WCP Add Product From QBPOS Exit {WCpAddProductFromQBPOS} Reason={pOutReason} Item={QBPOSCommon.Item}", 5, False, True, True)

        Return WCpAddProductFromQBPOS

    End Function

    ''' <summary>
    ''' Looks up one product by id, search name or SKU and returns its first name word and its first
    ''' category. It returns True only when the response parsed. All output parameters are cleared
    ''' first, so a failure leaves them empty.
    ''' </summary>
    Public Function WCGetProductNameDept(ByRef pOutItemName As String, ByRef pOutDept As String, ByRef pOutDeptID As String,
                                         Optional pProductID As String = "",
                                         Optional pSearchName As String = "", Optional pSKU As String = "",
                                         Optional ByRef pOutJSON As String = "", Optional ByRef pOutJObject As JObject = Nothing, Optional ByRef pOutReason As String = "") As Boolean

        Dim cats As JToken = Nothing
        Dim Nms As JArray = Nothing

        pOutReason = ""
        retB = 0
        pOutItemName = ""
        pOutDept = ""
        pOutDeptID = ""
        pOutJObject = Nothing

        Try
            fnDebug($"WC Get pProductID Name Dept enter {pProductID}", 5, False, True, True)
            If bellatiaWooCommerceAPI.WCGetPutProducts(pOutJSON, , pSearchName, pSKU, pProductID, True, True, "products", bellatiaWooCommerceAPI.HttpMethod.Get, False, , , pOutReason) Then


            Else
                ' A failed call that returned "[]" is reported as Not Found. Any other body is
                ' reported with the API's own reason.
                If pOutJSON = "[]" Then
                    pOutReason = $"Not Found {pProductID}"
                    Exit Try
                Else
                    pOutReason = $"Error: {pOutReason}"

                    Exit Try

                End If
            End If

            ' A list response yields its first product. A single object is parsed as it is.
            If pOutJSON.StartsWith("[") Then
                pOutJObject = CType(JArray.Parse(pOutJSON)(0), JObject)
            Else
                pOutJObject = JObject.Parse(pOutJSON)
            End If
            ' Keeps only the text before the first space. For example, "Tee Shirt Red" gives
            ' "Tee".
            pOutItemName = pOutJObject("name").ToString.Split(Chr(32))(0)
            cats = pOutJObject("categories")
            Nms = pOutJObject("categories")

            ' With no categories, pOutDept and pOutDeptID stay empty. Otherwise only the first
            ' category is used.
            If (Not Nms Is Nothing) AndAlso Nms.Count > 0 Then
                pOutDept = Nms(0)("name").ToString
                pOutDeptID = Nms(0)("id").ToString
            End If

            WCGetProductNameDept = True

        Catch ex As Exception
            pOutReason = $"WC Get Product Name Dept Err={Err.Number} {ex.Message}"
            If Not ex.InnerException Is Nothing Then
                pOutReason &= $" {ex.InnerException.Message}"
            End If
            If MyTesting Then
                Debugger.Break()
            End If

            DoErrorsNoReturn(pOutReason, CStr(
                $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}" _
                & $"{TheName}{vbTab}{pOutReason}"), $"Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Finally

        End Try

        fnDebug($"WC Get pProductID Name Dept exit {pOutItemName}|{pOutDept} Reason={pOutReason}", 5, False, True, True)


    End Function

    ''' <summary>
    ''' Trims and lowercases the text and turns spaces into hyphens. Then it replaces each special
    ''' sequence with pSingleRepChar, or with the matching rep word when pSingleRepChar is empty.
    ''' </summary>
    Public Function SlugSanitize(pS As String, Optional pSingleRepChar As String = "-") As String

        SlugSanitize = pS

        Dim itmCount As Integer

        Dim sc = {"+", "#", ".net", "&", "/"}
        Dim rep = {" Plus", " Sharp", " Dotnet", " and ", " "}
        SlugSanitize = Trim(SlugSanitize).ToLower

        If SlugSanitize <> "" Then


            ' Runs of two or three spaces collapse to one before hyphenation. For example, "a   b"
            ' and "a  b" both become "a-b".
            SlugSanitize = SlugSanitize.Replace("   ", " ").Replace("  ", " ").Replace(" ", "-")

            ' Hyphenation has already happened, so rep words are lowercased and their spaces
            ' hyphenated. With pSingleRepChar "", "C# Guide" becomes "c-sharp-guide". With the
            ' default, "C++ Tips" becomes "c---tips".
            For itmCount = 0 To CInt(sc.Length - 1)
                If pSingleRepChar <> "" Then
                    SlugSanitize = SlugSanitize.Replace(sc(itmCount), pSingleRepChar)
                Else
                    SlugSanitize = SlugSanitize.Replace(sc(itmCount), rep(itmCount).ToLower.Replace(" ", "-"))
                End If
            Next

        End If

    End Function

    ''' <summary>
    ''' Applies the innermost Replace first, so %opts% is done first and %catnamelc% last. %catname%
    ''' does not match inside %catnamelc%, because the text after "catname" differs. %item% and
    ''' %managestocktf% are not handled here.
    ''' </summary>
    Public Function WCProductReplaces(pS As String) As String

        WCProductReplaces = pS

        WCProductReplaces = Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (Replace _
                (WCProductReplaces _
                , "%opts%", TheOPTs _
                ) _
                , "%productid%", theWCProductID _
                ) _
                , "%itemname%", QBPOSCommon.Item _
                ) _
                , "%color%", TheAttribName _
                ) _
                , "%attrb%", TheAttribName _
                ) _
                , "%opts%", TheOPTs _
                ) _
                , "%price%", QBPOSCommon.PriceStr _
                ) _
                , "%slug%", TheSlug _
                ) _
                , "%catid%", TheCatID _
                ) _
                , "%catname%", TheCatName _
                ) _
                , "%catnamelc%", SlugSanitize(TheCatName.ToLower(), "-") _
                )

    End Function

    ''' <summary>
    ''' Builds a fresh dictionary on every call. The keys are all different, so Add does not throw.
    ''' Each value is read from the shared fields at this moment.
    ''' </summary>
    Public Sub WCpAttributeRepDisc()

        WCpAttrRepDic = New Dictionary(Of String, String)

        WCpAttrRepDic.Add("%managestocktf%", "True")
        WCpAttrRepDic.Add("%item%", QBPOSCommon.Item)
        WCpAttrRepDic.Add("%productid%", theWCProductID)
        WCpAttrRepDic.Add("%itemname%", QBPOSCommon.Item)
        WCpAttrRepDic.Add("%color%", TheAttribName)
        WCpAttrRepDic.Add("%attrb%", TheAttribName)
        WCpAttrRepDic.Add("%opts%", TheOPTs)
        WCpAttrRepDic.Add("%price%", QBPOSCommon.PriceStr)
        WCpAttrRepDic.Add("%slug%", TheSlug)
        WCpAttrRepDic.Add("%catid%", TheCatID)
        WCpAttrRepDic.Add("%catname%", TheCatName)
        WCpAttrRepDic.Add("%catnamelc%", SlugSanitize(TheCatName.ToLower, "-"))

    End Sub

    ''' <summary>
    ''' Finds the first category in the cached category object whose name matches pCat, ignoring
    ''' case, and returns its id. It returns "" when nothing is cached or nothing matches.
    ''' </summary>
    Public Function WCGetCatIDfromJSON(pCat As String, Optional ByRef pOutReason As String = "") As String

        Dim AllCats As String = ""
        Dim CatID As String = ""
        Dim idx As Integer

        Dim cat As String = pCat.ToLower

        Try
            If Not WCProductCategoryJObject Is Nothing Then
                AllCats = WCProductCategoryJObject.ToString
                If AllCats.StartsWith("[") Then
                Else
                    ' JObject.ToString gives indented text such as {"AR":[...]}. The code cuts
                    ' from the first "[" and drops the final "}". For example,
                    ' {"AR":[{"id":5,"name":"Hats"}]} becomes [{"id":5,"name":"Hats"}].
                    AllCats = AllCats.Replace(vbCrLf, "")
                    idx = AllCats.IndexOf("[")
                    If idx > 0 Then
                        AllCats = Trim(Mid(AllCats, idx + 1))
                        If AllCats.EndsWith("}") Then
                            AllCats = Left(AllCats, AllCats.Length - 1)
                        End If

                    End If

                End If


                Dim ar As JArray = JArray.Parse(AllCats)
                For Each obj In ar
                    Dim jobj As JObject = obj

                    ' Only an exact name match counts, and the first match wins when names repeat.
                    If jobj("name").ToString.ToLower = cat Then
                        CatID = jobj("id").ToString
                        Exit For
                    End If

                Next

            End If

        Catch ex As Exception
            pOutReason = $"WC Get ID from JSON Err={Err.Number} {ex.Message}"
            If Not ex.InnerException Is Nothing Then
                pOutReason &= $" {ex.InnerException.Message}"
            End If
            If MyTesting Then
                Debugger.Break()
            End If

            DoErrorsNoReturn(pOutReason, CStr(
                $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}" _
                & $"{TheName}{vbTab}{pOutReason}"), $"Click YES to continue, NO to terminate",
                MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Finally

        End Try

        Return CatID

    End Function

End Module
