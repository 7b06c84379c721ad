Imports Newtonsoft.Json
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports WooCommerceNET.WooCommerce.v3
Imports System.Math
Imports Interop.qbposfc4

''' <summary>
''' Builds product and variation JSON by filling placeholder templates with the shared item,
''' category and attribute values. Options 1 and 2 stand for Color and Size throughout, and the
''' helper calls set shared module values that later steps read.
''' </summary>
Module awsWooCommerceProductAdd

    ''' <summary>
    ''' This is AddAttributes1Con with every placeholder already filled, so it shows the final
    ''' product shape: a Color attribute and a Size attribute, each with one option, followed by the
    ''' product fields.
    ''' </summary>
    Private AddAttributes1 As String = "{""attributes"":[{""id"":1,""name"":""Color"",""slug"":""color"",""visible"":true,""variation"":true,""options"":[""#20 Green""]},{""id"":2,""name"":""Size"",""slug"":""size"",""visible"":true,""variation"":true,""options"":[""101""]}],""manage_stock"":false,""parent_id"":0,""name"":""000DemoTestDisk20"",""price"":40.00,""description"":""000DemoTestDisk3 Direct"",""categories"":[{""id"":""226"",""name"":""Stock Discs"",""slug"":""stock-discs""}],""stock_quantity"":11.0,""tags"":[],""type"":""variable"",""tax_status"":""taxable""}"
    ''' <summary>
    ''' The %name% tokens are replaced as plain text, so values such as description or category name
    ''' go into the JSON exactly as given.
    ''' </summary>
    Private Const AddAttributes1Con As String = "{""attributes"":[{""id"":1,""name"":""Color"",""slug"":""color"",""visible"":true,""variation"":true,""options"":[""%color%""]},{""id"":2,""name"":""Size"",""slug"":""size"",""visible"":true,""variation"":true,""options"":[""%opts%""]}],""manage_stock"":false,""parent_id"":0,""name"":""%itemname%"",""price"":%price%,""description"":""%desc%"",""categories"":[{""id"":""%catid%"",""name"":""%catname%"",""slug"":""%catnamelc%""}],""stock_quantity"":%qtyoh%,""tags"":[],""type"":""variable"",""tax_status"":""taxable""}"
    ''' <summary>
    ''' This must match the slug field text exactly, including the quotes and the trailing comma,
    ''' because the attributes-only build removes it with a plain string Replace.
    ''' </summary>
    Public Const WCSlugCon As String = """slug"":""%slug%"","
    Public Const WCProductAttributes1_5Con As String = "{""id"":%itemrelo%,""name"":""%attrb%"",""slug"":""%slug%"",""visible"":true,""variation"":true,""options"":[""%opts%""]}"
    Public Const WCProductAttributesSKUFor1_7Con As String = "{""id"":%itemrelo%,""name"":""%attrb%"",""slug"":""%slug%"",""visible"":true,""variation"":true,""options"":[""%opts%""]}"
    ''' <summary>
    ''' Unlike the other attribute templates, this one has no slug field, and %opts% sits inside
    ''' quotes rather than an array. WCpGetProductAttribFieldsFor1_10 replaces the quoted token,
    ''' quotes included, with a JSON array.
    ''' </summary>
    Public Const WCProductAttributesSKUFor1_10Con As String = "{""id"":%itemrelo%,""name"":""%attrb%"",""visible"":true,""variation"":true,""options"":""%opts%""}"
    ''' <summary>
    ''' The leading comma lets this be appended straight after the closing bracket of the attributes
    ''' array. The final brace closes the product object that the caller opens.
    ''' </summary>
    Public Const WCProductAttributesPostEndCon_5 As String = ",""manage_stock"":%managestocktf%,""parent_id"":0,""name"":""%itemname%"",""price"":%price%,""description"":""%desc%"",""categories"":[{""id"":""%catid%"",""name"":""%catname%"",""slug"":""%catnamelc%""}],""stock_quantity"":%qtyoh%,""tags"":[],""type"":""variable"",""tax_status"":""taxable""}"
    ''' <summary>
    ''' This has no surrounding braces because WCpPostVariationsBatch inserts it into an object
    ''' after the attributes array.
    ''' </summary>
    Public Const WCProductVariationBatchPostEndCon As String = """sku"":%sku%,""regular_price"":""%price%"",""stock_quantity"":%qtyoh%,""taxable"":true,""manage_stock"":true"
    Public WCItemRet As IItemInventoryRet = Nothing

    ''' <summary>
    ''' Returns only an attributes object, {"attributes":[color,size]}, with each option list built
    ''' from ItemCollection. On an exception the reason is logged, and the unwrapped partial text is
    ''' returned.
    ''' </summary>
    Public Function WCpPutAttributes_10(ByVal pItemRet As IItemInventoryRet, ByVal pProductID As String, Optional ByRef pOutReason As String = "") As String

        Const cFor As String = "WCp Put Attributes_10 "
        Dim theAttrib As String = ""

        Try

            ' TheCatIDInt is shared module state, and it ends at 3 after this loop. Option 1
            ' (Color) is always built before option 2 (Size).
            TheCatIDInt = 1
            Do While TheCatIDInt <= 2   'cats 1-2
                TheCatID = CStr(TheCatIDInt)
                theAttrib &= WCpGetProductAttribFieldsFor1_10(pItemRet, TheCatIDInt, pOutReason) & ","
                TheCatIDInt += 1
            Loop

            ' Any slug field left in the text is removed before the list goes through
            ' WCProductReplaces.
            theAttrib = Replace(theAttrib, WCSlugCon, "")   'slug dup slug:""color-size"" ?????
            ' The loop adds a comma after every entry, so the last one is dropped here. For
            ' example, "{c},{s}," becomes "{c},{s}".
            If theAttrib.EndsWith(",") Then theAttrib = Left(theAttrib, theAttrib.Length - 1)
            theAttrib = "{""attributes"":[" & WCProductReplaces(theAttrib) & "]}"

        Catch ex As Exception
            ' Builds the reason from the VB error number, the exception message and any inner
            ' message. With YES/NO the user chooses whether to keep running.
            pOutReason = "WCp Put Attributes_10 Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, _
                                    "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug(cFor & "Exit " & theAttrib & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Return theAttrib

    End Function

    ''' <summary>
    ''' Builds the full variable-product JSON, with the attribute entries for Color and Size
    ''' followed by name, price, category and stock. The bare attribute list is also passed back
    ''' through pOutAttribJSON.
    ''' </summary>
    Public Function WCpGetProductAttribs_5(ByVal pItemRet As IItemInventoryRet, Optional ByRef pOutAttribJSON As String = "", Optional ByRef pOutReason As String = "") As String

        Const cFor As String = "WCp Get Products Attribs_5 "
        Dim theAttrib As String = ""
        Dim RDict As Dictionary(Of String, String)
        Dim myAttribsJSON As String

        ' This logs whatever the shared Item, category and quantity values held before this call.
        ' The helpers only refresh them inside the loop below.
        fnDebug(cFor & "Entered Item=" & Item & " CatID=" & TheCatID & " CatName=" & TheCatName & " Qty=" & QtyStr, 5, False, True, True, False, False, 100000, 10000000L)

        TheCatIDInt = 1
        Do While TheCatIDInt <= 2   'cats 1-2
            TheCatID = CStr(TheCatIDInt)
            ' Each call overwrites Item, Desc, PriceStr, TheCatName, TheCatID, TheOPTs and
            ' TheSlug. The dictionary below therefore sees the values from the last (Size) call.
            theAttrib &= WCpGetProductAttribFieldsFor1_5(pItemRet, TheCatIDInt, pOutReason) & ","
            TheCatIDInt += 1
        Loop
        If theAttrib.EndsWith(",") Then theAttrib = Left(theAttrib, theAttrib.Length - 1)
        pOutAttribJSON = theAttrib

        RDict = New Dictionary(Of String, String)

        RDict.Add("%itemname%", Item)
        RDict.Add("%managestocktf%", "false")
        ' TheCatID here holds the value from WCGetCatIDfromJSON in the last helper call, not the
        ' loop counter it was set to on the line before that call.
        RDict.Add("%catid%", TheCatID)
        RDict.Add("%catname%", TheCatName)
        RDict.Add("%catnamelc%", TheCatName.ToLower)
        RDict.Add("%desc%", Desc)
        RDict.Add("%slug%", TheSlug)
        ' An empty quantity becomes "0", so that stock_quantity is followed by a number in the
        ' JSON rather than nothing.
        If QtyStr = "" Then QtyStr = "0"
        RDict.Add("%qtyoh%", QtyStr)
        RDict.Add("%price%", PriceStr)

        ' The attributes array is followed by the product fields, e.g.
        ' "attributes":[{..},{..}],"manage_stock":false,...}. The next line adds the opening
        ' brace.
        myAttribsJSON = """attributes"":[" & theAttrib & "]" & ReplacesViaDict(WCProductAttributesPostEndCon_5, RDict)
        theAttrib = "{" & myAttribsJSON

        fnDebug(cFor & "Exit " & theAttrib & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)

        Return theAttrib

    End Function

    ''' <summary>
    ''' Loads the item's name, description, price, category and one attribute into the shared
    ''' values, then fills the template for that attribute. Only %itemrelo% is set directly, from
    ''' pWhichOpt.
    ''' </summary>
    Public Function WCpGetProductAttribFieldsFor1_5(ByVal pItemRet As IItemInventoryRet, _
                                       ByVal pWhichOpt As Integer, _
                                       Optional ByRef pOutReason As String = "") As String 'Returns 1 attribitem data

        Dim theAttribFields As String = ""
        Dim CatIDInt As Integer

        Try

            ' Desc1 becomes the product name and Desc2 the description.
            QBPOSGetVal(pItemRet.Desc1, Item, False, False)
            QBPOSGetVal(pItemRet.Desc2, Desc, False, False)
            QBPOSGetVal(pItemRet.Price1, PriceStr, False, False)
            TheCatName = DepartmentGetName(pItemRet.DepartmentCode.GetValue(), CatIDInt)
            TheCatID = WCGetCatIDfromJSON(TheCatName, "")
            TheOPTs = WCpGetAttribOpts(pWhichOpt, TheAttribName, pItemRet)
            ' The slug comes from the attribute name ("Color" or "Size"), not from the option
            ' value.
            TheSlug = SlugSanitize(TheAttribName, "-")

            theAttribFields = Replace(WCProductAttributes1_5Con, "%itemrelo%", CStr(pWhichOpt))   'attr fields
            ' Must run after the shared values above are set, since WCProductReplaces is called
            ' with only the template text.
            theAttribFields = WCProductReplaces(theAttribFields)

        Catch ex As Exception
            pOutReason = "WCp Get Product Attrib Fields For 1 Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, _
                                    "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        ' Returns "" if an exception occurs before the template is filled.
        Return theAttribFields

    End Function
    ''' <summary>
    ''' Loads the same shared values and fills the same template as WCpGetProductAttribFieldsFor1_5,
    ''' for one attribute per call.
    ''' </summary>
    Public Function WCpGetProductAttribFieldsFor1_7(ByVal pItemRet As IItemInventoryRet, _
                                       ByVal pWhichOpt As Integer, _
                                       Optional ByRef pOutReason As String = "") As String 'Returns 1 attribitem data

        Dim theAttribFields As String = ""
        Dim CatIDInt As Integer

        Try

            QBPOSGetVal(pItemRet.Desc1, Item, False, False)
            QBPOSGetVal(pItemRet.Desc2, Desc, False, False)
            QBPOSGetVal(pItemRet.Price1, PriceStr, False, False)
            TheCatName = DepartmentGetName(pItemRet.DepartmentCode.GetValue(), CatIDInt)
            TheCatID = WCGetCatIDfromJSON(TheCatName, "")
            TheOPTs = WCpGetAttribOpts(pWhichOpt, TheAttribName, pItemRet)
            TheSlug = SlugSanitize(TheAttribName, "-")

            theAttribFields = Replace(WCProductAttributes1_5Con, "%itemrelo%", CStr(pWhichOpt))   'attr fields
            theAttribFields = WCProductReplaces(theAttribFields)

        Catch ex As Exception
            pOutReason = "WCp Get Product Attrib Fields For 1 Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, _
                                    "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        Return theAttribFields

    End Function
    ''' <summary>
    ''' Builds one attribute entry whose options list holds that attribute's value from every item
    ''' in ItemCollection.
    ''' </summary>
    Public Function WCpGetProductAttribFieldsFor1_10(ByVal pItemRet As IItemInventoryRet, _
                                       ByVal pWhichOpt As Integer, _
                                       Optional ByRef pOutReason As String = "") As String 'Returns 1 attribitem data  1 line

        Const cFor As String = "WCp Get Products Attrib Fields for 1_10 "
        Dim theAttribFields As String = ""
        Dim CatIDInt As Integer

        Try

            QBPOSGetVal(pItemRet.Desc1, Item, False, False)
            QBPOSGetVal(pItemRet.Desc2, Desc, False, False)
            QBPOSGetVal(pItemRet.Price1, PriceStr, False, False)
            TheCatName = DepartmentGetName(pItemRet.DepartmentCode.GetValue(), CatIDInt)
            TheCatID = WCGetCatIDfromJSON(TheCatName, "")
            ' This call is made for TheAttribName, which selects Color or Size below. The
            ' single-item option value it returns is replaced straight away.
            TheOPTs = WCpGetAttribOpts(pWhichOpt, TheAttribName, pItemRet)
            TheOPTs = "["
            ' If ItemCollection holds items with attributes "Red" and "Blue", this produces
            ' ["Red","Blue"]. An empty collection gives "[]", because "[" has no trailing comma to
            ' trim.
            For Each iir As IItemInventoryRet In ItemCollection
                If TheAttribName = "Color" Then
                    TheOPTs &= """" & iir.Attribute.GetValue & ""","
                Else
                    TheOPTs &= """" & iir.Size.GetValue & ""","
                End If
            Next
            If TheOPTs.EndsWith(",") Then TheOPTs = Left(TheOPTs, TheOPTs.Length - 1)
            TheOPTs &= "]"

            ' Replacing """%opts%""" together with its quotes turns "options":"%opts%" into
            ' "options":["Red","Blue"], an array rather than a string.
            theAttribFields = Replace(Replace(Replace(WCProductAttributesSKUFor1_10Con, """%opts%""", TheOPTs), "%itemrelo%", CStr(pWhichOpt)), "%attrb%", TheAttribName)   'attr fields

        Catch ex As Exception
            pOutReason = "WCp Get Product Attrib Fields For1_10 Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, _
                                    "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
        fnDebug(cFor & "Exit " & theAttribFields & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return theAttribFields

    End Function

    ''' <summary>
    ''' Builds a batch body that creates one variation, with its attribute entries followed by SKU,
    ''' price and stock.
    ''' </summary>
    Public Function WCpPostVariationsBatch(ByVal pItemRet As IItemInventoryRet, Optional ByRef pOutReason As String = "") As String

        Dim theAttribFields As String = ""
        Dim theVariationEnd As String = ""
        Dim RDict As Dictionary(Of String, String)


        ' Counts down, so the Size entry comes first and the Color entry second. When the loop
        ' ends, TheOPTs holds the Color option from the last call, and TheCatIDInt is 0.
        TheCatIDInt = 2     'Color,Size one line
        Do While TheCatIDInt >= 1   'cats 1-2
            TheCatID = CStr(TheCatIDInt)
            ' The attribute entries are built from QBPOSCommon.ItemInventoryRet. The SKU, quantity
            ' and price below come from pItemRet.
            theAttribFields &= WCpGetProductAttribFieldsFor1_7(QBPOSCommon.ItemInventoryRet, TheCatIDInt, pOutReason) & ","
            TheCatIDInt += -1
        Loop

        RDict = New Dictionary(Of String, String)
        RDict.Add("%productid%", theWCProductID)
        ' The SKU is the item number as text. The template puts it into the JSON without quotes.
        RDict.Add("%sku%", CStr(pItemRet.ItemNumber.GetValue))
        RDict.Add("%opts%", TheOPTs)
        QBPOSGetVal(pItemRet.QuantityOnHand, TheQtyOHStr, False, False)
        If TheQtyOHStr = "" Then TheQtyOHStr = "0"
        RDict.Add("%qtyoh%", TheQtyOHStr)

        ' theVariationEnd briefly holds the price text, then is overwritten with the filled end
        ' template.
        QBPOSGetVal(pItemRet.Price1, theVariationEnd, False, False)
        RDict.Add("%price%", theVariationEnd)
        If theAttribFields.EndsWith(",") Then theAttribFields = Left(theAttribFields, theAttribFields.Length - 1)
        theVariationEnd = ReplacesViaDict(WCProductVariationBatchPostEndCon, RDict)
        ' The result is {"create":[{"attributes":[size,color],"sku":...,"manage_stock":true}]}, a
        ' batch containing a single create.
        theAttribFields = "{""create"":[{""attributes"":[" & theAttribFields & "]," & theVariationEnd & "}]}"

        Return theAttribFields

    End Function

    ''' <summary>
    ''' Maps 1 to the item's Attribute value with the name "Color", and 2 to its Size value with the
    ''' name "Size". Any other number returns "" and sets the name to "".
    ''' </summary>
    Private Function WCpGetAttribOpts(ByVal pWhichOpt As Integer, ByRef pOutName As String, ByVal pItemRet As IItemInventoryRet) As String

        Dim retVal As String = ""

        Select Case pWhichOpt
            Case 1  'Color/attribute
                QBPOSGetVal(pItemRet.Attribute, retVal, False, False)
                pOutName = "Color"
            Case 2      'Size
                QBPOSGetVal(pItemRet.Size, retVal, False, False)
                pOutName = "Size"
            Case Else
                pOutName = ""
        End Select

        Return retVal

    End Function

    Public Sub xxx()

    End Sub

End Module
