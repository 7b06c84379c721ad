Imports System.Text
Imports System.Text.RegularExpressions
Imports WooCommerceNET
Imports WooCommerceNET.Base
Imports WooCommerceNET.WooCommerce.v3
Imports VelmeLor.Extensions

Module awsWooCommerceProductAddNew
    ''' <summary>
    ''' The shop, its consumer key and secret: the interface's base URL (without its scheme and final
    ''' slash), Cart ID and password, as awsWooCommerceAPI.WooCommerceAPISend reads them.
    ''' </summary>
    Function WCUrl() As String
        Return Regex.Replace(Trim(FormStores.txtBaseURL(ThisStoreNdx).Text), "^https?://|/+$", "")
    End Function
    Const WCEndpoint As String = "/wp-json/wc/v3/"
    Function WCKey() As String
        Return FormStores.txtCartID(ThisStoreNdx).Text
    End Function
    Function WCSecret() As String
        Return DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
    End Function
    ''' <summary>
    ''' Cache of attribute terms, keyed by attribute id and uppercased option text, filled by CreateAttributeTerm. As
    ''' a module field it lives for the whole run and is shared by every product uploaded.
    ''' </summary>
    Public WCTermsDict As Dictionary(Of String, String)
    ''' <summary>
    ''' Full category list loaded by GetCategories. CreateProduct checks each requested category id
    ''' against it.
    ''' </summary>
    Public allCategories As List(Of ProductCategory)
    Dim existingColorTerms As New List(Of ProductAttributeTerm)
    Dim existingSizeTerms As New List(Of ProductAttributeTerm)
    ''' <summary>
    ''' Uppercased category name mapped to category id. GetCategories rebuilds it each time it runs,
    ''' and WooCommerceAddProducts treats Nothing as "not loaded yet".
    ''' </summary>
    Public CategoryNameUCDict As Dictionary(Of String, String)
    ''' <summary>
    ''' Looked up by attribute name on the first CreateProduct call and reused for all later
    ''' products.
    ''' </summary>
    Dim colorAttributeId As Integer?
    Dim sizeAttributeId As Integer?
    ''' <summary>
    ''' Uploads one group of point-of-sale items as a single variable product. The group is filed
    ''' under the first item's department and named after the first item's Desc1, and each item with
    ''' a size or color becomes a variation. It fills the category cache, builds the parent product
    ''' and the variant list, then hands both to CreateProduct. Returns True only when the Try block
    ''' runs to its end; early exits and exceptions leave it False, with the cause in pOutReason.
    ''' </summary>
    Public Function WooCommerceAddProducts(pItemCollection As Microsoft.VisualBasic.Collection,
                                           Optional pDoUploadMainProduct As Boolean = True,
                                           Optional pdoUploadGalleryImages As Boolean = False,
                                           Optional ByRef pOutReason As String = ""
                                           ) As Boolean
        Dim i As Integer
        Dim rc, ListCnt, itemCount As Integer, DidOne As Boolean, totalCount As Double
        Dim SearchValue As String = ""
        Dim strOldItem, strWebID As String
        Dim strProdName As String
        Dim pValue As Object
        Dim varray As List(Of awsWCProductVariantDTO)
        Dim pParentProduct As Product = Nothing
        Dim pParentProductNewName As String = ""
        Dim pItemDesc1 As String = ""
        Try
            fnDebug("Woo Commerce Add Products Entered ")
            If pItemCollection Is Nothing Then
                pOutReason = "Collection is nothing"
                GoTo business_exit
            End If
            If pItemCollection.Count = 0 Then
                pOutReason = "Collection count = 0"
                GoTo business_exit
            End If
            ' Only the first item's department is read, so every item in the group ends up in the
            ' same category.
            Dim getDepartmentName As String = pItemCollection(1).DepartmentCode.GetValue
            Dim getDepartmentSubName = ""
            Dim getDepartmentCodeName As String
            ' The department name, not the code, is the key into CategoryNameUCDict.
            getDepartmentCodeName = QBPOSCommon.DepartmentGetName(getDepartmentName, -3)
            If CategoryNameUCDict Is Nothing Then
                Dim wcDepartment As New MyRestAPI("https://" & WCUrl & WCEndpoint, WCKey, WCSecret, True, Nothing, Nothing, Nothing)

                Dim wcDepartmentObjects = New WCObject(wcDepartment)
                GetCategories(wcDepartmentObjects, pOutReason)
                If CategoryNameUCDict Is Nothing Then
                    Throw New Exception(pOutReason)
                End If
            End If
            Dim catNum As String
            ' Matching on the uppercased name lets "Shoes" and "SHOES" resolve to the same
            ' category id.
            If CategoryNameUCDict.ContainsKey(getDepartmentCodeName.ToUpper) Then
                catNum = CategoryNameUCDict.Item(getDepartmentCodeName.ToUpper)
            Else
                ' An unknown department becomes a new shop category. Its id is cached so later
                ' groups in the same department reuse it instead of creating another.
                Dim wcDepartment As New MyRestAPI("https://" & WCUrl & WCEndpoint, WCKey, WCSecret, True, Nothing, Nothing, Nothing)

                Dim wcDepartmentObjects = New WCObject(wcDepartment)
                catNum = CreateCategory(getDepartmentCodeName, wcDepartmentObjects)
                If catNum <> "" Then
                    CategoryNameUCDict.Add(getDepartmentCodeName.ToUpper, catNum)
                Else
                    pOutReason = "Category name not found in " & CartProfile & " Name=" & getDepartmentCodeName
                    ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason,
                                              "ERROR" & vbTab & vbTab & getDepartmentCodeName & vbTab & pOutReason,
                                              "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel,,,,,, True)
                    GoTo business_exit
                End If
            End If
            ' Receives one entry per item in the loop, all with the same name and id.
            Dim pCategories As Object
            pCategories = New List(Of awsWCCategoryDTO)
            varray = New List(Of awsWCProductVariantDTO)
            ' The parent product actually sent to the shop. It takes its name from the first item
            ' and collects the images of every item.
            Dim pProductVarOptPrice As New Product
            pProductVarOptPrice.name = pItemCollection(1).desc1.getvalue
            pProductVarOptPrice.status = "publish"
            pProductVarOptPrice.type = "variable"
            Dim strProductName = ""
            ' Desc2, QtyDbl and PriceStr are not declared here. QBPOSGetVal fills these outer
            ' variables afresh for each item.
            For Each pItemRet As Interop.qbposfc4.IItemInventoryRet In pItemCollection
                Dim pItemSize As String = ""
                Dim pItemColor As String = ""
                strOldItem = pItemRet.ItemNumber.GetValue

                itemCount += 1

                pItemDesc1 = pItemRet.Desc1.GetValue
                QBPOSGetVal(pItemRet.Desc2, Desc2)
                QBPOSGetVal(pItemRet.QuantityOnHand, QtyDbl)
                totalCount += QtyDbl
                QBPOSGetVal(pItemRet.Price1, PriceStr)
                pCategories.Add(
                    New awsWCCategoryDTO With {.Name = getDepartmentCodeName, .ID = catNum}
                    )
                ' A per-item scratch product. Only its images are read afterwards, when they are
                ' copied onto the parent.
                Dim pProductVarOpt As New Product
                pProductVarOpt.name = pItemDesc1
                pProductVarOpt.short_description = Desc2
                pProductVarOpt.description = Desc2 & " long"
                pProductVarOpt.type = "variable"
                pProductVarOpt.status = "publish"
                pProductVarOpt.sku = strOldItem
                ' CInt rounds a Double to the nearest integer, with halves going to the even
                ' number, so 2.5 becomes 2 and 3.5 becomes 4.
                pProductVarOpt.stock_quantity = CInt(QtyDbl)
                pParentProduct = pProductVarOpt
                QBPOSGetVal(pItemRet.Size, pItemSize)
                QBPOSGetVal(pItemRet.Attribute, pItemColor)
                ' An item with neither size nor color adds no variant. If no item in the group has
                ' either, varray stays empty and CreateProduct turns the parent into a simple
                ' product.
                If pItemSize <> "" OrElse pItemColor <> "" Then
                    ' CDec throws on a non-numeric price string. The outer Catch then ends the
                    ' whole group, not just this item.
                    varray.Add(New awsWCProductVariantDTO With {.Color = pItemColor,
                    .Size = pItemSize, .Quantity = CInt(QtyDbl), .Price = CDec(PriceStr), .SKU = strOldItem, .pItemRet = pItemRet
                    })
                End If

                ' Gallery images are gathered per item into the scratch product. pParentProduct is
                ' the same object as pProductVarOpt here.
                If pdoUploadGalleryImages Then
                    If Not WCDoProductImageUpload(pParentProduct, pItemRet, pOutReason) Then
                        i += 0
                    End If
                End If
                ' The list must exist before AddRange, and CreateProduct later appends these
                ' images to an existing product's list.
                If pProductVarOptPrice.images Is Nothing Then
                    pProductVarOptPrice.images = New List(Of WooCommerce.v3.ProductImage)
                End If
                If pParentProduct.images IsNot Nothing Then
                    pProductVarOptPrice.images.AddRange(pParentProduct.images)
                End If

                strProductName = pItemDesc1
            Next
            ' The main image comes from the first item and is appended after any gallery images
            ' gathered in the loop.
            If pDoUploadMainProduct Then
                If pItemCollection IsNot Nothing Then
                    If pItemCollection.Count > 0 Then
                        If Not WCDoProductImageUpload(pProductVarOptPrice, pItemCollection(1), pOutReason) Then
                            i += 0
                        End If
                    End If
                End If
            End If
            ' When CreateProduct fails, this method only stops if retB is 2. Otherwise it still
            ' shows the message and returns True.
            If Not CreateProduct(pProductVarOptPrice, varray, pCategories, pItemCollection) Then
                If retB = 2 Then
                    GoTo business_exit
                End If
            End If
            aaaBase.FormMain.lblMsg.Text = "Name created " & pItemDesc1
            WooCommerceAddProducts = True
        Catch ex As Exception

            ' Err.Number is joined with the exception text and any inner exception text, so the
            ' log shows the underlying REST or COM error.
            pOutReason = "Woo Commerce Add Products Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            ' With MyTesting on, Stop breaks into an attached debugger before the error is logged.
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
' Reached by every GoTo and after the Catch, so every path logs the result and reason.
business_exit:
        fnDebug("Woo Commerce Add Products Exit " & WooCommerceAddProducts & " Reason=" & pOutReason)
    End Function

    Private Function WCUpdateVariantQty(pProductId As Integer, pQty As String,
                                        Optional ByRef pOutReason As String = "") As Boolean

    End Function
    ''' <summary>
    ''' Attaches one image to a variation. The file name is the item number plus ".jpg", and the
    ''' image src is the store's cart path followed by that name. Store options, indexed by
    ''' ThisStoreNdx, choose the source. Option 0 (web link) skips everything. When option 1 is
    ''' clear, DoUploadImage is tried first. When option 2 is clear, the file's presence in the FTP
    ''' folder is checked. A missing image still returns True; only a blank cart path, a retB of 2,
    ''' or an exception returns False.
    ''' </summary>
    Private Function WCDoVariationImageUpload(ByRef pVariation As Variation, ByRef pItemRet As Interop.qbposfc4.IItemInventoryRet,
                                     Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim DidIt As Boolean
        Dim FoundFileName As String = ""
        Dim foundFileEx As String = pItemRet.ItemNumber.GetValue & ".jpg"
        Dim foundFileURL = aaaBase.FormStores.txtCartPath(ThisStoreNdx).Text
        Dim foundFileDate As Date = Now
        ' The FTP test path is the store's FTP URL passed through SlashAdd$ with a backslash,
        ' followed by the item-number file name.
        Dim TestFileFTPURL As String = SlashAdd$(aaaBase.FormStores.txtFTPURL(ThisStoreNdx).Text, "\") & foundFileEx
        Dim lngSizeRemote As Long
        Dim IsSameFileImage As Boolean
        ' Without a cart path no image src can be formed, so the method returns False before
        ' touching any option.
        If foundFileURL = "" Then
            pOutReason = "No URL "
            GoTo business_exit
        End If
        Try
            ' A checked option 2 turns off the FTP existence check.
            IsSameFileImage = Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(2)
            If Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(0) Then 'check for web link
                'not checked
                If Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(1) Then   'use QB image name is mapped field
                    If Not DoUploadImage(pItemRet, FoundFileName,, pOutReason) Then
                        If pOutReason.ToLower.Contains("no image") Then
                            pOutReason = "Failed to upload image. Item to be touched Image=" & foundFileEx & " " & pOutReason
                            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & foundFileEx & vbTab & pOutReason,
                                      "Click YES to continue, NO to terminate", vbYesNo, vbNo, False)
                            ' A retB of 2 after the warning leaves without marking the item for
                            ' retry and returns False.
                            If retB = 2 Then
                                GoTo business_exit
                            End If
                            'need to set a touch item or list here to retry
                            SetToTouchItem(pItemRet.ListID.GetValue, pItemRet.Desc1.GetValue)
                        Else
                            i += 0
                        End If
                    Else
                        ' After a successful DoUploadImage, FoundFileName holds that upload's
                        ' name, and the FTP check is skipped so it is not overwritten.
                        IsSameFileImage = False
                    End If
                Else
                End If
                ' If the FTP file is missing, FoundFileName keeps whatever it already held,
                ' usually "", and no image is attached.
                If IsSameFileImage Then
                    'check the file exists in the product images ftp folder
                    If Not CheckIfFtpFileExists(TestFileFTPURL, aaaBase.FormStores.txtFTPUser(ThisStoreNdx).Text, aaaBase.FormStores.txtFTPPW(ThisStoreNdx).Text, lngSizeRemote, pOutReason) Then
                        'error msg is in pOutReason
                        i += 0
                    Else
                        FoundFileName = foundFileEx
                    End If
                End If
            Else
                'web link is checked
                i += 0
            End If

            ' Cart path and file name are joined with no separator, so the cart path must end with
            ' one. For example, "img/" and "1042.jpg" give "img/1042.jpg".
            If FoundFileName <> "" Then
                Dim objImage As New WooCommerce.v3.VariationImage With {
                        .date_created = foundFileDate,
                        .date_modified = foundFileDate,
                        .name = pVariation.sku,
                        .src = foundFileURL & FoundFileName}

                ' A variation holds a single image, so this replaces any image already set.
                pVariation.image = objImage
            End If
            ' Reaching here means no exception occurred, whether or not an image was found.
            DidIt = True
        Catch ex As Exception

            pOutReason = "WC Do Product Image Upload Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
business_exit:
        fnDebug("WC Do Product Image Upload Exit " & DidIt & " Reason=" & pOutReason)
        WCDoVariationImageUpload = DidIt
    End Function
    ''' <summary>
    ''' Same option flow as WCDoVariationImageUpload, but the image is appended to the product's
    ''' image list. Repeated calls on one product therefore accumulate images, as the gallery loop
    ''' relies on.
    ''' </summary>
    Private Function WCDoProductImageUpload(ByRef pProduct As Product, ByRef pItemRet As Interop.qbposfc4.IItemInventoryRet,
                                     Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim DidIt As Boolean
        Dim FoundFileName As String = ""
        Dim foundFileEx As String = pItemRet.ItemNumber.GetValue & ".jpg"
        Dim foundFileURL = aaaBase.FormStores.txtCartPath(ThisStoreNdx).Text
        Dim foundFileDate As Date = Now
        Dim TestFileFTPURL As String = SlashAdd$(aaaBase.FormStores.txtFTPURL(ThisStoreNdx).Text, "\") & foundFileEx
        Dim lngSizeRemote As Long
        Dim IsSameFileImage As Boolean
        If foundFileURL = "" Then
            pOutReason = "No URL "
            GoTo business_exit
        End If
        Try
            IsSameFileImage = Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(2)
            If Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(0) Then 'check for web link
                'not checked
                If Not aaaBase.FormStores.lstFTPOptions(ThisStoreNdx).GetItemChecked(1) Then   'use QB image name is mapped field
                    If Not DoUploadImage(pItemRet, FoundFileName,, pOutReason) Then
                        If pOutReason.ToLower.Contains("no image") Then
                            pOutReason = "Failed to upload image. Item to be touched Image=" & foundFileEx & " " & pOutReason
                            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "WARNING" & vbTab & vbTab & foundFileEx & vbTab & pOutReason,
                                      "Click YES to continue, NO to terminate", vbYesNo, vbNo, False)
                            If retB = 2 Then
                                GoTo business_exit
                            End If
                            'need to set a touch item or list here to retry
                            SetToTouchItem(pItemRet.ListID.GetValue, pItemRet.Desc1.GetValue)
                        Else
                            i += 0
                        End If
                    Else
                        IsSameFileImage = False
                    End If
                Else
                End If
                If IsSameFileImage Then
                    'check the file exists in the product images ftp folder
                    If Not CheckIfFtpFileExists(TestFileFTPURL, aaaBase.FormStores.txtFTPUser(ThisStoreNdx).Text, aaaBase.FormStores.txtFTPPW(ThisStoreNdx).Text, lngSizeRemote, pOutReason) Then
                        'error msg is in pOutReason
                        i += 0
                    Else
                        FoundFileName = foundFileEx
                    End If
                End If
            Else
                'web link is checked
                i += 0
            End If

            If FoundFileName <> "" Then
                Dim objImage As New WooCommerce.v3.ProductImage With {
                        .date_created = foundFileDate,
                        .date_modified = foundFileDate,
                        .name = pProduct.sku,
                        .src = foundFileURL & FoundFileName}


                ' Creating the list on demand lets callers pass a product with no images yet.
                If pProduct.images Is Nothing Then
                    pProduct.images = New List(Of WooCommerce.v3.ProductImage)
                End If
                pProduct.images.Add(objImage)
            End If
            DidIt = True
        Catch ex As Exception

            pOutReason = "WC Do Product Image Upload Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
business_exit:
        fnDebug("WC Do Product Image Upload Exit " & DidIt & " Reason=" & pOutReason)
        WCDoProductImageUpload = DidIt
    End Function
    ''' <summary>
    ''' Makes sure a color or size option exists as a term of the given attribute before a variation
    ''' refers to it. Known options are answered from WCTermsDict without a REST call. Keys hold
    ''' the attribute id and the uppercased option text, so "red" and "Red" share an entry, but a
    ''' size and a color spelled the same do not. pAttributeId is ByVal, so changes to it never reach the
    ''' caller.
    ''' </summary>
    Private Function CreateAttributeTerm(ByVal pAttributeId As Integer, ByVal pOption As String, ByVal wc As WCObject, Optional IsColor As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        pOutReason = ""
        Dim termKey As String = pAttributeId & "|" & pOption.ToUpper
        ' On the first call the dictionary is new and empty, so the term is always sent to the
        ' shop.
        If WCTermsDict Is Nothing Then
            WCTermsDict = New Dictionary(Of String, String)
        Else
            ' A cache hit returns True at once, so an option used by many products is posted only
            ' once per run.
            If WCTermsDict.ContainsKey(termKey) Then
                pAttributeId = CInt(WCTermsDict(termKey))
                pOutReason = "Found " & pOption & "," & pAttributeId
                CreateAttributeTerm = True
                GoTo business_exit
            End If
        End If
        ' in qbpos we get only non duplicate terms
        Try
            Dim pApt As New WooCommerceNET.WooCommerce.v3.ProductAttributeTerm() With {
                .name = pOption,
                .slug = pOption.ToUrlSlug}
            ' Terms.Add posts to this attribute's term list and returns the created term with its
            ' new id.
            pApt = wc.Attribute.Terms.Add(pApt, pAttributeId)
            CreateAttributeTerm = True
            ' The Integer id is converted implicitly to String for the dictionary value.
            WCTermsDict.Add(termKey, pApt.id.Value)
            pOutReason = "New Term Added to dictionary " & pOption & "," & pAttributeId
        Catch ex As Exception
            pOutReason = "Create Attribute Term Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            ' The shop's "already exists" error is treated as success and cached so it is not
            ' posted again. Because no term id comes back, the attribute id is stored as the
            ' value.
            If pOutReason.Contains("A term with the name provided already exist") Then
                fnDebug("Create Attribute Term err=" & CreateAttributeTerm & " " & pOutReason, 6)

                WCTermsDict.Add(termKey, pAttributeId)
                CreateAttributeTerm = True
                pOutReason = "Existing Term Added to dictionary " & pOption & "," & pAttributeId
            Else
                If MyTesting Then
                    Stop
                End If
            End If
        End Try
business_exit:
        fnDebug("Create Attribute Term Exit " & CreateAttributeTerm & " " & pOutReason)

    End Function

    ''' <summary>
    ''' Finds or creates the variable product and its variations. It searches the shop by the shared
    ''' Item value: a single hit is reused only if its name matches exactly, several hits are narrowed
    ''' to an exact name match, and no match creates a new product. It then sets categories and color/size attributes and adds or
    ''' updates the product. Each variant is then matched by SKU against the product's variations
    ''' and added, updated or left alone. A final Update saves the variation ids. Returns False on
    ''' an ambiguous match or any uncaught error.
    ''' </summary>
    Public Function CreateProduct(pProduct As Product, pVariants As List(Of awsWCProductVariantDTO), pCategories As List(Of awsWCCategoryDTO),
                                  pItemCollection As Collection, Optional pDoGetAllVars As Boolean = True,
                                  Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim retb As Boolean
        Dim vParent, vProduct As String
        Dim SearchValue As String = ""
        Dim wcParent As New MyRestAPI("https://" & WCUrl & WCEndpoint, WCKey, WCSecret, True, Nothing, Nothing, Nothing)

        Dim wcParentObjects = New WCObject(wcParent)
        Dim pProductID As Integer = 0
        Dim variantList As New Dictionary(Of String, String)
        Try
            ' The search term is the shared Item value wrapped in double quotes, not
            ' pProduct.name. For example, Item ABC is sent as "ABC" with the quotes.
            fnDebug("Create Product Doing Search for item=" & Item, 5,,, True)
            variantList.Add("search", """" & Item & """")
            ' The Integer 100 is converted to "100" for the String dictionary, so at most 100
            ' matches come back.
            variantList.Add("per_page", 100)
            fnDebug("Create Product back from Search for item=" & Item, 5,,,,)

            Dim foundProduct As List(Of WooCommerceNET.WooCommerce.v3.Product) = wcParentObjects.Product.GetAll(variantList)
            Dim foundProduct2 As New List(Of Integer)
            'use the name to find existing and get id from it
            'if the id exists then use it, otherwise add it
            If foundProduct IsNot Nothing AndAlso foundProduct.Count = 1 AndAlso foundProduct(0).name.ToUpper = QBPOSCommon.Item.ToUpper Then
                pProductID = foundProduct(0).id
                If foundProduct(0).images Is Nothing Then
                    foundProduct(0).images = New List(Of WooCommerceNET.WooCommerce.v3.ProductImage)
                End If
                foundProduct(0).images.AddRange(pProduct.images)
                pProduct = foundProduct(0)
                'if it's just one, then we will use it (continue)
                i += 0
            ElseIf foundProduct IsNot Nothing AndAlso foundProduct.Count > 1 Then
                'if more than one then we will have to search for the correct one with the correct id
                Dim lookForSku As String = QBPOSCommon.Item.ToUpper
                Dim ndx As Integer = 0
                Dim fndSku As Integer = 0
                Dim cntr As Integer = 0
                Dim foundGroup As String = ""
                For Each oneProduct As WooCommerceNET.WooCommerce.v3.Product In foundProduct
                    If oneProduct.name.ToUpper = lookForSku Then
                        fndSku = ndx
                        foundGroup &= oneProduct.id & ","
                        cntr += 1
                    End If
                    ndx += 1
                Next
                ' Two or more exact name matches cannot be told apart, so the item is reported and
                ' skipped through cExit, which returns False.
                If cntr > 1 Then
                    foundGroup = foundGroup.TrimEnd(",")
                    pOutReason = "Failed to upload item. More than 1 item found (web) for " & QBPOSCommon.Item & " found count=" & foundProduct.Count & " " & foundGroup
                    ErrorLogHandling.DoErrorsNoReturnStd(pOutReason, "ERROR" & vbTab & vbTab & QBPOSCommon.Item & vbTab & pOutReason,
                                                      "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo)
                    GoTo cExit
                Else
                    ' Several hits but no exact name match means a new product is created.
                    If cntr = 0 Then
                        i += 0   'create normally
                    ElseIf cntr = 1 Then
                        pProductID = foundProduct(fndSku).id
                        pProduct = foundProduct(fndSku) 'use the existing item for the master
                        foundProduct2 = foundProduct(fndSku).variations
                    Else
                    End If
                End If
            Else
                'if not found then can proceed normally (create normally)
                fnDebug("Create Product - not found in Products LO name=" & Item, 5)
            End If
            ' Categories are rebuilt from pCategories, replacing any the fetched product already
            ' had.
            pProduct.categories = New List(Of ProductCategoryLine)

            ' Covers calls that did not come through WooCommerceAddProducts. Reloading also
            ' rebuilds CategoryNameUCDict.
            If allCategories Is Nothing Then
                GetCategories(wcParentObjects, pOutReason)
                If allCategories Is Nothing Then
                    Throw New Exception(pOutReason)
                Else
                    If allCategories.Count = 0 Then
                        i += 0
                    End If
                End If
            End If

            ' Attributes are matched by lowercased name "color" and "size". If either is missing,
            ' FirstOrDefault yields Nothing and reading .id throws, which the outer Catch logs as
            ' a failed item.
            If Not colorAttributeId.HasValue OrElse colorAttributeId = 0 OrElse Not sizeAttributeId.HasValue OrElse sizeAttributeId = 0 Then
                Dim wAttributes = wcParentObjects.Attribute.GetAll(Nothing)
                colorAttributeId = wAttributes.FirstOrDefault(Function(x) x.name.ToLower = "color").id
                sizeAttributeId = wAttributes.FirstOrDefault(Function(x) x.name.ToLower = "size").id
            End If
            ' A category with id 0 and a blank name is rejected by throwing, so the whole product
            ' fails rather than being saved without a category.
            For Each pCategory In pCategories
                If pCategory.ID = 0 AndAlso String.IsNullOrEmpty(pCategory.Name) Then
                    Throw New ArgumentNullException("You cannot add a category with a blank ID and blank Name to the product")
                End If
                ' A non-zero id must exist in allCategories. If it does not, the category is
                ' created again from its name and gets a new id; with no name to fall back on, the
                ' method throws.
                If pCategory.ID <> 0 Then
                    Dim c = allCategories.FirstOrDefault(Function(x) x.id = pCategory.ID)
                    If c Is Nothing OrElse c.id = 0 Then
                        If pCategory.Name <> "" Then
                            pCategory.ID = CreateCategory(pCategory.Name, wcParentObjects)
                        Else
                            Throw New KeyNotFoundException(String.Format("Category with given Id({0}) could not found!", pCategory.ID))
                        End If
                    End If
                    pProduct.categories.Add(New ProductCategoryLine With {.id = pCategory.ID, .name = pCategory.Name})
                Else
                    ' An id of 0 means lookup by exact, case-sensitive name, creating the category
                    ' when none matches.
                    Dim c = allCategories.FirstOrDefault(Function(x) x.name = pCategory.Name)
                    If c Is Nothing OrElse c.id = 0 Then
                        pCategory.ID = CreateCategory(pCategory.Name, wcParentObjects)
                    Else
                        pCategory.ID = c.id.Value
                    End If
                    pProduct.categories.Add(New ProductCategoryLine With {.id = pCategory.ID, .name = pCategory.Name})
                End If
            Next

            ' Options are the distinct colors and sizes across all variants. Variants Red/S, Red/M
            ' and Blue/S give colors [Red, Blue] and sizes [S, M]. A variant with a blank color or
            ' size adds "" to that list.
            Dim ProductAttributeLine1 = New ProductAttributeLine With {
             .id = colorAttributeId, .variation = True, .visible = True
            }
            ProductAttributeLine1.options = pVariants.Select(Function(x) x.Color).Distinct.ToList
            Dim ProductAttributeLine2 = New ProductAttributeLine With {
             .id = sizeAttributeId, .variation = True, .visible = True
            }
            ProductAttributeLine2.options = pVariants.Select(Function(x) x.Size).Distinct.ToList
            Dim createProductVarList As List(Of ProductAttributeLine) = Nothing
            Dim VariationsAttributes As List(Of VariationAttribute) = Nothing
            Dim createProductVarOpt As awsWCProductVariantDTO = Nothing
            Dim newVariant_ As WooCommerce.v3.Variation = Nothing
            Dim UploadedProduct As List(Of WooCommerceNET.WooCommerce.v3.Variation) = Nothing
            ' Attributes are only set when variants exist. Otherwise a reused product keeps
            ' whatever attributes it had.
            If pVariants IsNot Nothing Then
                If pVariants.Count > 0 Then
                    createProductVarList = New List(Of ProductAttributeLine)()

                    createProductVarList.Add(ProductAttributeLine1)
                    createProductVarList.Add(ProductAttributeLine2)
                    pProduct.attributes = createProductVarList
                End If
            End If

            ' The slug is recomputed from the name on every save through the module's own
            ' ToUrlSlug.
            pProduct.slug = ToUrlSlug(pProduct.name)
            ' An id of 0 means no existing product was chosen, so the product is added and the id
            ' comes from the shop's reply. Variations need this id.
            If pProductID <= 0 Then
                fnDebug("Create Product - Add Product item=" & Item, 5, , , True)
                pProduct = wcParentObjects.Product.Add(pProduct)
                pProductID = pProduct.id.Value
            Else
                fnDebug("Create Product - Update Product item=" & Item & " Id=" & pProductID, 5, , True,)
                pProduct = wcParentObjects.Product.Update(pProductID, pProduct)
            End If
            ' ItemInventoryRet is an outer variable and is set to the first item of the group.
            ItemInventoryRet = CType(pItemCollection(1), Interop.qbposfc4.IItemInventoryRet)
            ' For a group without variants, the simple-product fields are only set on the local
            ' object. They reach the shop through the Update at the end, after the product was
            ' first saved with the caller's type.
            If pVariants Is Nothing OrElse pVariants.Count = 0 Then
                fnDebug("Create Product - Simple item=" & Item, 5, , , True)
                pProduct.type = "simple"
                pProduct.stock_quantity = CInt(ItemInventoryRet.QuantityOnHand.GetValue)
                pProduct.regular_price = CDec(ItemInventoryRet.Price1.GetValue)
                pProduct.price = CDec(ItemInventoryRet.Price1.GetValue)
                ' Stock is managed only for items whose point-of-sale type is inventory.
                pProduct.manage_stock = (ItemInventoryRet.ItemType.GetValue = Interop.qbposfc4.ENItemType.itInventory)
                QBPOSGetVal(ItemInventoryRet.Desc2, pProduct.description)
                pProduct.sku = ItemInventoryRet.ItemNumber.GetValue
                ListID = ItemInventoryRet.ListID.GetValue
            Else
                ' Fetching the product's variations once lets each variant be matched by SKU
                ' locally instead of with a request per variant.
                If pDoGetAllVars Then
                    'get the variations for this new plus current product
                    UploadedProduct = New List(Of WooCommerceNET.WooCommerce.v3.Variation)
                    Dim varPage As Integer = 1
                    Dim varBatch As List(Of WooCommerceNET.WooCommerce.v3.Variation)
                    Do
                        Dim varParms As New Dictionary(Of String, String) From {{"per_page", "100"}, {"page", varPage.ToString}}
                        varBatch = wcParentObjects.Product.Variations.GetAll(pProduct.id, varParms)
                        If varBatch IsNot Nothing Then
                            UploadedProduct.AddRange(varBatch)
                        End If
                        varPage += 1
                    Loop While varBatch IsNot Nothing AndAlso varBatch.Count > 0
                End If
                Dim ndx As Integer = 0
                For Each createProductVarOpt In pVariants
                    ndx += 1

                    newVariant_ = Nothing
                    fnDebug("Create Product - For each variant=" & createProductVarOpt.Color & "/" & createProductVarOpt.Size & " cnt=" & ndx & " of " & pVariants.Count, 5, , , True)
                    If createProductVarOpt.Size = "190" AndAlso createProductVarOpt.Color = "#02 Glow" Then
                        i += 0
                    End If
                    ' Each term is created before the variation refers to it, so the variation's
                    ' option names an existing term.
                    VariationsAttributes = New List(Of VariationAttribute)()
                    If createProductVarOpt.Color <> "" Then
                        If Not CreateAttributeTerm(colorAttributeId.Value, createProductVarOpt.Color, wcParentObjects, True, pOutReason) Then
                            Throw New Exception(pOutReason)
                        End If
                        VariationsAttributes.Add(New VariationAttribute With {
                                                     .id = colorAttributeId,
                                                     .name = "Color",
                                                     .option = createProductVarOpt.Color})
                    End If
                    If createProductVarOpt.Size <> "" Then
                        If Not CreateAttributeTerm(sizeAttributeId.Value, createProductVarOpt.Size, wcParentObjects, False, pOutReason) Then
                            Throw New Exception(pOutReason)
                        End If
                        VariationsAttributes.Add(New VariationAttribute With {
                                                     .id = sizeAttributeId,
                                                     .name = "Size",
                                                     .option = createProductVarOpt.Size})
                    End If

                    ' Only variants with at least a color or a size get a variation.
                    ' WooCommerceAddProducts never passes any other kind.
                    If createProductVarOpt.Size <> "" OrElse createProductVarOpt.Color <> "" Then
                        If createProductVarOpt.Size = "191" AndAlso createProductVarOpt.Color = "#02 Glow" Then
                            i += 0
                        End If
                        fnDebug("Create Product / Variation id=" & pProductID & " Sku=" & createProductVarOpt.SKU)
                        Dim pVariation As Variation = Nothing
                        Dim newVariant_original As Variation = Nothing
                        ' manage_stock is forced on so the shop tracks each variation's own
                        ' quantity.
                        newVariant_ = New Variation With {
                            .regular_price = createProductVarOpt.Price,
                            .attributes = VariationsAttributes,
                            .stock_quantity = createProductVarOpt.Quantity,
                            .manage_stock = True,
                            .sku = createProductVarOpt.SKU
                        }

                        ' The image is set before the variation is sent, so it goes out in the
                        ' same add or update call.
                        If Not WCDoVariationImageUpload(newVariant_, createProductVarOpt.pItemRet, pOutReason) Then
                            i += 0
                        End If
                        Dim vv As New List(Of Variation)
                        vv.Add(newVariant_)
                        Dim newvar_item As New Base.BatchObject(Of WooCommerce.v3.Variation) With {
                            .update = vv
                            }
                        ' whichoute records which REST call was in progress, and the Catch below
                        ' adds it to the error text.
                        Dim whichoute = "wc.Product.Variations.Add"
                        Try
                            variantList.Clear()
                            variantList.Add("sku", createProductVarOpt.SKU)
                            fnDebug("Create Product looking for sku=" & createProductVarOpt.SKU, 5, , , True)
                            fnDebug("Create Product back from looking for sku=" & createProductVarOpt.SKU, 5,,, True)

                            ' There are three paths. A non-empty fetched list is searched by SKU:
                            ' no match is added, a match is updated only if CustomEquals finds a
                            ' difference, and otherwise its id is reused. A Nothing list finds no
                            ' match and adds. An empty list adds directly.
                            If UploadedProduct IsNot Nothing AndAlso UploadedProduct.Count > 0 Then
                                pVariation = UploadedProduct.FirstOrDefault(Function(x) x.sku = newVariant_.sku)
                                newVariant_original = newVariant_
                                Dim IsChanged As Boolean = True
                                If pVariation Is Nothing Then
                                    newVariant_ = wcParentObjects.Product.Variations.Add(newVariant_, pProductID)
                                Else
                                    IsChanged = Not newVariant_.CustomEquals(pVariation)
                                    If IsChanged Then
                                        newVariant_ = wcParentObjects.Product.Variations.Update(pVariation.id.Value, newVariant_, pProductID)
                                    Else
                                        ' this is already as we like it.  Matches
                                        newVariant_.id = pVariation.id
                                    End If
                                End If
                            ElseIf Not pDoGetAllVars OrElse UploadedProduct Is Nothing Then
                                If UploadedProduct IsNot Nothing Then
                                    pVariation = UploadedProduct.FirstOrDefault(Function(x) x.sku = newVariant_.sku)
                                End If
                                If pVariation Is Nothing Then
                                    newVariant_ = wcParentObjects.Product.Variations.Add(newVariant_, pProductID)
                                Else
                                    newVariant_ = wcParentObjects.Product.Variations.Update(pVariation.id.Value, newVariant_, pProductID)
                                End If
                            Else
                                newVariant_original = newVariant_
                                whichoute = "wc.Product.Variations.Add ProductID=" & pProductID
                                newVariant_ = wcParentObjects.Product.Variations.Add(newVariant_, pProductID)
                                whichoute = "product.variations.Add varid=" & newVariant_.id.Value
                            End If
                            If newVariant_ Is Nothing Then
                                whichoute = "product.variations.Add no var"
                            End If
                            ' The product keeps a list of its variation ids. Each id is added
                            ' once, even if the same SKU appears again.
                            If Not pProduct.variations.Contains(newVariant_.id.Value) Then
                                pProduct.variations.Add(newVariant_.id.Value)
                            End If
                            fnDebug("Create Product Variation Created Id=" & pProductID & " varid=" & newVariant_.id & " varsku=" & createProductVarOpt.SKU & " Size=" & createProductVarOpt.Size & " Color=" & createProductVarOpt.Color)
                        Catch ex As Exception
                            Dim varIdString As String = " None"
                            If newVariant_ Is Nothing Then
                                varIdString = " var is nothing"
                            Else
                                If Not newVariant_.id.HasValue Then
                                    varIdString = " var.id is nothing "
                                Else
                                    varIdString = " varid=" & newVariant_.id.Value
                                End If
                            End If

                            pOutReason = "Create product variation Err=" & ex.Message & " prod Id=" & pProductID & " Size=" & createProductVarOpt.Size & " Color=" & createProductVarOpt.Color & " failure=" & whichoute & varIdString
                            If ex.InnerException IsNot Nothing Then
                                pOutReason = pOutReason & " " & ex.InnerException.Message
                            End If

                            fnDebug(pOutReason, 5, , , True)
                            ' Duplicate-SKU and existing-variation errors are recognised and never
                            ' stop the debugger. Every other error does when MyTesting is on, and then
                            ' fails the product.
                            If pOutReason.Contains("duplicated SKU") Then
                                i += 0
                            ElseIf pOutReason.Contains("Cannot create existing product_variation") Then
                                i += 0
                            Else
                                If MyTesting Then
                                    Stop
                                End If
                                Throw New Exception(pOutReason, ex)
                            End If
                        End Try
                    Else
                        'do nothing for this one, no variations to reference on
                    End If
                Next
            End If
            ' The counters are bumped before the final save.
            TheCountsAR(28) += 1
            TheCountsAR(27) += 1
            WhereAT = "Create Product - updating product item=" & Item & " product.id.Value=" & pProductID
            ' The final Update sends the categories, the variation ids and, for a simple product,
            ' the fields set above. pProduct.id comes from the shop's reply to the add or update.
            wcParentObjects.Product.Update(pProduct.id.Value, pProduct)
            ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & Item & vbTab & "Item (" & Item & ") uploaded as product id " & pProduct.id.Value, True)
            TheCountsAR(26) += 1

            retb = True
        Catch ex As Exception
            pOutReason = "Create Product Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Stop
            End If
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & Item & vbTab & pOutReason)
        End Try
' Reached from an ambiguous match and after both success and Catch, so counter 25 is bumped for
' every failed item.
cExit:
        If Not retb Then
            TheCountsAR(25) += 1
        End If
        fnDebug("Create Product Exit " & retb & " Reason=" & pOutReason)
        Return retb
    End Function
    Private Function CreateProductVarNotSame(ByVal pVar As Variation,
                                       ByVal pProductLO0 As Product,
                                       Optional ByRef pOutReason As String = "") As Boolean
        Dim rc As Integer
        Dim lngSizeLocal As Long
        Dim lngSizeRemote As String
        Dim item As String = ""
        Dim strminQty As String = ""
        Dim strCurrentQty As String = ""
        Dim DoUpdateQty As Boolean
        Dim DoUpdateMinQty As Boolean
        Dim DoIt As Boolean
        Dim DoIt1 As Boolean
        Dim NotSameVar As Boolean

        DoIt1 = pVar.regular_price <> pProductLO0.regular_price OrElse
            pVar.stock_quantity <> pProductLO0.stock_quantity
        If DoIt1 Then
            NotSameVar = pVar.attributes.Count <> pProductLO0.attributes.Count
            If Not NotSameVar Then
            End If
        End If

        DoIt = True
        fnDebug("Create Product Not Same exit " & DoIt & " " & pOutReason)
        Return DoIt
    End Function
    ''' <summary>
    ''' Reads every shop category page by page and resets both allCategories and CategoryNameUCDict.
    ''' It asks for 10 at a time with a growing offset until a page comes back empty. With 23
    ''' categories it reads offsets 0, 10 and 20 (10, 10 and 3 rows), gets an empty page at 30 and
    ''' stops with Ofs = 30. Returns True when at least one page was read. On an exception, both
    ''' collections are set to Nothing.
    ''' </summary>
    Public Function GetCategories(wc As WCObject,
                               Optional ByRef pOutReason As String = "") As Boolean
        pOutReason = ""
        Dim DidIt As Boolean
        Dim rc, Ofs, Lim, Itr As Integer
        Dim pProductsCategories As List(Of ProductCategory)
        Dim Parms_ As Dictionary(Of String, String)
        Ofs = 0
        Lim = 10
        Try
            pProductsCategories = New List(Of ProductCategory)
            allCategories = New List(Of ProductCategory)
            CategoryNameUCDict = New Dictionary(Of String, String)
            ' The upper bound only caps the loop; the empty-page check is what normally ends it.
            For Itr = 0 To 99999
                Parms_ = New Dictionary(Of String, String)
                Parms_.Add("per_page", Lim.ToString)
                Parms_.Add("offset", Ofs.ToString)
                pProductsCategories = wc.Category.GetAll(Parms_)
                If pProductsCategories Is Nothing OrElse pProductsCategories.Count = 0 Then
                    Exit For
                End If
                allCategories.AddRange(pProductsCategories)
                For Each pProductCategory In pProductsCategories
                    ' When two categories share an uppercased name, the first one read keeps the
                    ' key.
                    If Not CategoryNameUCDict.ContainsKey(pProductCategory.name.ToUpper) Then
                        ' The id is stored as a String through implicit conversion, which is why
                        ' callers read catNum as a String.
                        CategoryNameUCDict.Add(pProductCategory.name.ToUpper, pProductCategory.id.Value)
                    Else
                        'collision on same key
                    End If
                Next
                Ofs += Lim
            Next
        Catch ex As Exception
            pOutReason = "Get Categories Err=" & Err.Number & " " & ex.Message
            allCategories = Nothing
            CategoryNameUCDict = Nothing
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
        End Try
        DidIt = Ofs > 0
        Return DidIt
    End Function
    ''' <summary>
    ''' Posts a new category whose slug comes from this module's ToUrlSlug and returns the id the
    ''' shop assigns. There is no Try here, so REST errors reach the caller's handler.
    ''' </summary>
    Private Function CreateCategory(Name As String, wc As WCObject) As Integer
        Dim pCategory As New WooCommerceNET.WooCommerce.v3.ProductCategory With {
                .name = Name,
                .slug = ToUrlSlug(Name),
                .display = "default"
                                }
        Dim pSlug As String = Name.ToUrlSlug

        pCategory = wc.Category.Add(pCategory)
        ' The full list that CreateProduct checks the product's categories against gets it too.
        If allCategories IsNot Nothing Then allCategories.Add(pCategory)
        CreateCategory = pCategory.id.Value
    End Function
    ''' <summary>
    ''' Builds a URL slug from text. It lowercases, round-trips through Cyrillic code-page bytes and
    ''' ASCII, turns whitespace into hyphens, drops characters outside the allowed set, trims
    ''' hyphens and underscores from both ends, and collapses runs of them to one.
    ''' </summary>
    Public Function ToUrlSlug(value As String) As String

        'First to lower case 
        value = value.ToLowerInvariant()

        'Remove all accents
        Dim bytes As Byte() = Encoding.GetEncoding("Cyrillic").GetBytes(value)
        ' ASCII decoding turns every byte above 127 into "?", which the invalid-character filter
        ' then removes, so any character the code page maps outside ASCII drops out of the slug.
        value = Encoding.ASCII.GetString(bytes)

        'Replace spaces 
        value = Regex.Replace(value, "\s", "-", RegexOptions.Compiled)

        'Remove invalid chars 
        value = Regex.Replace(value, "[^a-z0-9\s-_]", "", RegexOptions.Compiled)

        'Trim leading & trailing characters
        value = value.Trim(New [Char]() {"-"c, "_"c})

        'Replace double occurences of - or _ 
        value = Regex.Replace(value, "([-_]){2,}", "$1", RegexOptions.Compiled)

        ' Text with no letters or digits left after filtering gives an empty slug.
        Return value
    End Function
End Module
