Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Module bellatiaChannelAdvisorItemMod

    ''' <summary>
    ''' Values for the item being built, indexed by the En position constants. Entry i is paired
    ''' with keyword i of ChannelAdvisorSyncItemKWAR when CommFldsReplaceFun fills the templates.
    ''' CAPutDataIntoArrayFromFlds re-dimensions it for every item, so it only ever holds one item's
    ''' values.
    ''' </summary>
    Public ChannelAdvsiorSyncItemAR() As String 'This is the array that translates from POS to Amazon Item Tags or XPath
    ''' <summary>
    ''' Keyword list built once by ChannelAdvsiorItemSyncHouseKeeper from a comma list. Because that
    ''' list ends with a comma, its last entry is an empty string, so with 90 keywords UBound is 90.
    ''' ChannelAdvisorSyncInventorySub builds it only while it is still Nothing.
    ''' </summary>
    Public ChannelAdvisorSyncItemKWAR() As String 'Are the keywords that hold the place for the Item Tages/Attrib in the xml Post
    ''' <summary>
    ''' Closes the SOAP body and envelope; CAItemSyncEnd already ends with these same two tags.
    ''' </summary>
    Private Const CASoapBodyEnd = "</soapenv:Body></soapenv:Envelope>"

    '#################################Begin CA Item Keywords##################################
    Const CASkuKW = "%item%"
    ''' <summary>
    ''' Each keyword is a literal placeholder that Replace looks for in the templates, so its text
    ''' must match the template text exactly, percent signs included. A keyword whose text appears
    ''' in no template fills nothing.
    ''' </summary>
    Const CATitleKW = "%Title%"
    Const CASubtitleKW = "%SubTitle%"
    Const CAShortDescKW = "%ShortDesc%"
    Const CADescKW = "%Desc%"
    Const CAWeightKW = "%Weight%"
    Const CASupplierCodeKW = "%SupplierCode%"
    Const CAWarehouseLocationKW = "%WareHouse%"
    Const CATaxProductCodeKW = "%TaxProductCode%"
    Const CAFlagStyleKW = "%FlagStype%"
    Const CAFlagDescriptionKW = "%FlagDesc%"
    Const CAIsBlockedKW = "%IsBlocked%"
    Const CABlockCommentKW = "%BlockComment%"
    Const CAASINKW = "%ASIN%"
    Const CAUPCKW = "%UPC%"
    Const CAMPNKW = "%MPN%"
    Const CAUpdateTypeKW = "%QtyUpdateType%"
    Const CATotalKW = "%QtyTotal%"
    Const CACostKW = "%Cost%"
    Const CARetailPriceKW = "%RetainPrice%"
    Const CAStartingPriceKW = "%StartingPrice%"
    Const CAReservePriceKW = "%ReservePrice%"
    Const CATakeItPriceKW = "%TakeItPrice%"
    Const CASecondChanceOfferPriceKW = "%SecondChanceOffer%"
    Const CAStorePriceKW = "%StorePrice%"
    Const CANameKW = "%ClassName%"
    Const CAClassAttrNameKW = "%ClassAttrName%"
    Const CAValueKW = "%ClassAttrVal%"
    Const CAIsInRelationshipKW = "%VariantIsInRelationship%"
    Const CARelationshipNameKW = "%VariantIsInRelationshipName%"
    Const CAIsParentKW = "%VariantIsInRelationshipIsParrent%"
    Const CAParentSkuKW = "%VariantIsInRelationshipParentSKU%"
    Const CADisplayInStoreKW = "%StoreInfoDisplayInStore%"
    Const CADDisplayInStoreDescKW = "%DisplayInStoreDesc%"
    Const CACategoryIDKW = "%StoreInfoCategoryID%"
    Const CAPlacementNameKW = "%ImagePlacementName%"
    Const CAFolderNameKW = "%ImageFolderName%"
    Const CAFilenameOrUrlKW = "%ImageFileNameORURL%" 'To be used on image file name
    Const CADistributionCenterCodeKW = "%ShippingDiscCenterCode%"
    Const CADestinationZoneNameKW = "%ShippingDestZoneName%"
    Const CACarrierCodeKW = "%ShippingCarrierCode%"
    Const CAClassCodeKW = "%ShippingClassCode%"
    '#################################End CA Item keywords####################3##############

    Const CAFirstItemRateKW = "%ShippingFirstItemRate%"
    Const CAAdditionalItemRateKW = "%ShippingAddtlItemRate%"
    Const CAFirstItemHandlingRateKW = "%ShippingFirstItemHandlingRate%"
    Const CAAdditionalItemHandlingRateKW = "%ShippingAddtItemHandlineRate%"
    Const CAFreeShippingIfBuyItNowKW = "%ShippingFreeIsBuyItNow%"
    Const CAFirstItemRateAttributeKW = "%ShippingFirstRateAttr%"
    Const CAFirstItemHandlingRateAttributeKW = "%ShippingFirstHandlingRateAtt%"
    Const CAAdditionalItemRateAttributeKW = "%ShippingAddlItemRateAttr%"
    Const CAAdditionalItemHandlingRateAttributeKW = "%ShippingAddlTimeHandleRate%"
    Const CALabelListKW = "%LabelList%"
    Const CAMetaDescriptionKW = "%MetaDesc%"
    Const CAQuantityInfoKW = "%Qty%"
    Const CAPriceInfoKW = "%Price%"
    Const CAISBNKW = "%ISBN%"
    Const CAEANKW = "%EAN%"

    ''' <summary>
    ''' These names repeat the text of earlier keywords. For example, CAQtyUpdateTypeKW and
    ''' CAUpdateTypeKW both find the same %QtyUpdateType% placeholder, so either name can be used.
    ''' </summary>
    Const CAQtyUpdateTypeKW = "%QtyUpdateType%"
    Const CAQtyTotalKW = "%Qty%"
    Const CARetainPriceKW = "%RetainPrice%"
    Const CACASecondChanceOfferKW = "%SecondChanceOffer%"


    Const CAClassNameKW = "%ClassName%"
    Const CAClassAttrValKW = "%ClassAttrVal%"
    Const CAVariantIsInRelationshipKW = "%VariantIsInRelationship%"
    Const CAVariantIsInRelationshipNameKW = "%VariantIsInRelationshipName%"
    Const CAariantIsInRelationshipIsParrentKW = "%VariantIsInRelationshipIsParrent%"
    Const CAariantIsInRelationshipParentSKUKW = "%VariantIsInRelationshipParentSKU%"
    Const CAStoreInfoDisplayInStoreKW = "%StoreInfoDisplayInStore%"
    ''' <summary>
    ''' Placeholder for the store-info Title element in the item templates.
    ''' </summary>
    Const CADisplayInStoreTitleKW = "%CADisplayInStoreTitleKW%"
    Const CASecondChanceOfferKW = "%SecondChanceOffer%"
    Const CAvariantIsInRelationshipIsParrentKW = "%VariantIsInRelationshipIsParrent%"
    Const CADisplayInStoreDescKW = "%DisplayInStoreDesc%"
    Const CAStoreInfoCategoryIDKW = "%StoreInfoCategoryID%"
    Const CAImagePlacementNameKW = "%ImagePlacementName%"
    Const CAImageFolderNameKW = "%ImageFolderName%"
    Const CAImageFileNameORURLKW = "%ImageFileNameORURL%" 'Use on the image xml tag for the file name
    Const CAShippingDiscCenterCodeKW = "%ShippingDiscCenterCode%"
    Const CAShippingDestZoneNameKW = "%ShippingDestZoneNameKW%"
    Const CAShippingCarrierCodeKW = "%ShippingCarrierCode%"
    Const CAShippingFirstItemRateKW = "%ShippingFirstItemRate%"
    Const CAShippingAddtlItemRateKW = "%ShippingAddtlItemRate%"
    Const CAShippingFirstItemHandlingRateKW = "%ShippingFirstItemHandlingRate%"
    Const CAShippingAddtItemHandlineRateKW = "%ShippingAddtItemHandlineRate%"
    Const CAShippingClassCodeKW = "%ShippingClassCode%"
    Const CAShippingFreeIsBuyItNowKW = "%ShippingFreeIsBuyItNow%"
    Const CAShippingFirstRateAttrKW = "%ShippingFirstRateAttr%"
    Const CAShippingFirstHandlingRateAttKW = "%ShippingFirstHandlingRateAtt%"
    Const CAShippingAddlItemRateAttrKW = "%ShippingAddlItemRateAttr%"
    Const CAShippingAddlTimeHandleRateAttrKW = "%ShippingAddlTimeHandleRateAttr%"

    ''' <summary>
    ''' Same text as CAMetaDescriptionKW.
    ''' </summary>
    Const CAMetaDescKW = "%MetaDesc%"


    ''' <summary>
    ''' Start of the SOAP body for SynchInventoryItemList with the account ID placeholder. Item
    ''' submit elements follow it, and CAItemSyncEnd closes it. ChannelAdvisorSyncInventorySub
    ''' writes this same text inline after the envelope header.
    ''' </summary>
    Public Const CAItemSyncCreateHdrSoapBodyStartCon = "<soapenv:Body><web:SynchInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:itemList>"
    ''' <summary>
    ''' Submit element that carries only the SKU.
    ''' </summary>
    Public Const CASyncInventoryItemSKUonlyXMLCon = "<web:InventoryItemSubmit><web:Sku>%item%</web:Sku></web:InventoryItemSubmit>"

    'This next shows all the data prior to the quanity type but not including the </web:InventoryItemSubmit>
    Private Const CAItemSyncCreateDetailsBase = "<web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN>"

    ''' <summary>
    ''' Closes a single InventoryItemSubmit, matching the open tag left by
    ''' CAItemSyncCreateDetailsBase.
    ''' </summary>
    Private Const CAItemSyncEnd4SKUCon = "</web:InventoryItemSubmit>"
    'This includes the first item price and class info
    Private Const CAItemSyncDetailsCon = "<web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN><web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo><web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo><web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo><web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo><web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList></web:InventoryItemSubmit>"

    ''' <summary>
    ''' One request fragment: the body start of CAItemSyncCreateHdrSoapBodyStartCon followed by one
    ''' full item submit, with the item list and body still open.
    ''' </summary>
    Private Const CAItemSyncHdrSoapBodyAndDetails = "<soapenv:Body><web:SynchInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:itemList><web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN><web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo><web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo><web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo><web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo><web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList></web:InventoryItemSubmit>"

    ''' <summary>
    ''' Closes the last item submit and the method element, but not the body or envelope.
    ''' </summary>
    Public Const CAItemSyncEndCon = "</web:InventoryItemSubmit></web:itemList></web:SynchInventoryItemList>"
    ''' <summary>
    ''' Closes the item list, method element, body and envelope. ChannelAdvisorSyncInventorySub
    ''' appends it once, just before sending, so nothing may be added to the request after it.
    ''' </summary>
    Public Const CAItemSyncEnd = "</web:itemList></web:SynchInventoryItemList></soapenv:Body></soapenv:Envelope>"

    ''' <summary>
    ''' Exact quantity block as it sits in the item template. CAPutDataIntoArrayFromFlds removes it
    ''' by matching this text, which only succeeds when the on-hand field was empty and both
    ''' placeholders are still in place.
    ''' </summary>
    Private Const CAItemSyncQty = "<web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo>"

    ''' <summary>
    ''' Price block with its placeholders, in the same text as it appears in the item templates.
    ''' </summary>
    Private Const CAPriceCon = "<web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo>"

    ''' <summary>
    ''' One attribute entry. CAPutDataIntoArrayFromFlds doubles this exact text before filling each
    ''' custom field, so it must stay identical to the entry inside the item template.
    ''' </summary>
    Private Const CAItemSyncClassAttrInfoCon = "<web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo>"
    ''' <summary>
    ''' Whole classification block with no values. It is removed as a unit only when no custom field
    ''' filled any placeholder in it.
    ''' </summary>
    Private Const CAItemSyncClassInfoCon = "<web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo>"

    ''' <summary>
    ''' Variation relationship block with its four placeholders.
    ''' </summary>
    Private Const CAItemSyncVariationCOn = "<web:VariationInfo><web:IsInRelationship>%VariantIsInRelationship%</web:IsInRelationship><web:RelationshipName>%VariantIsInRelationshipName%</web:RelationshipName><web:IsParent>%VariantIsInRelationshipIsParrent%</web:IsParent><web:ParentSku>%VariantIsInRelationshipParentSKU%</web:ParentSku></web:VariationInfo>"

    ''' <summary>
    ''' Store info block; its Title uses the %CADisplayInStoreTitleKW% placeholder.
    ''' </summary>
    Private Const CAItemSyncStoreCon = "<web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo>"

    ''' <summary>
    ''' One image entry. CAPutDataIntoArrayFromFlds duplicates this text for each image and
    ''' afterwards deletes the leftover copy as the spare.
    ''' </summary>
    Private Const CAItemSyncImageSetCon = "<web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit>"
    ''' <summary>
    ''' Image list holding one unfilled entry. A match means no image was added, so the whole list
    ''' is dropped.
    ''' </summary>
    Private Const CAItemSyncImageCon = "<web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList>"


    ''' <summary>
    ''' Shipping info block with a single rate entry and its placeholders.
    ''' </summary>
    Private Const CAItemSyncShippingCon = "<web:ShippingInfo><web:DistributionCenterCode>%ShippingDiscCenterCode%</web:DistributionCenterCode><web:ShippingRateList><web:ShippingRateInfo><web:DestinationZoneName>%ShippingDestZoneNameKW%</web:DestinationZoneName><web:CarrierCode>%ShippingCarrierCode%</web:CarrierCode><web:ClassCode>%ShippingClassCode%</web:ClassCode><web:FirstItemRate>%ShippingFirstItemRate%</web:FirstItemRate><web:AdditionalItemRate>%ShippingAddtlItemRate%</web:AdditionalItemRate><web:FirstItemHandlingRate>%ShippingFirstItemHandlingRate%</web:FirstItemHandlingRate><web:AdditionalItemHandlingRate>%ShippingAddtItemHandlineRate%</web:AdditionalItemHandlingRate><web:FreeShippingIfBuyItNow>%ShippingFreeIsBuyItNow%</web:FreeShippingIfBuyItNow><web:FirstItemRateAttribute>%ShippingFirstRateAttr%</web:FirstItemRateAttribute><web:FirstItemHandlingRateAttribute>%ShippingFirstHandlingRateAtt%</web:FirstItemHandlingRateAttribute><web:AdditionalItemRateAttribute>%ShippingAddlItemRateAttr%</web:AdditionalItemRateAttribute><web:AdditionalItemHandlingRateAttribute>%ShippingAddlTimeHandleRateAttr%</web:AdditionalItemHandlingRateAttribute></web:ShippingRateInfo></web:ShippingRateList></web:ShippingInfo>"
    ''' <summary>
    ''' Label list with a single string entry; the next constant is the meta description element.
    ''' </summary>
    Private Const CAItemSyncLabelCon = "<web:LabelList><web:string>%LabelList%</web:string></web:LabelList>"
    Private Const CAItemSyncMetaCon = "<web:MetaDescription>%MetaDesc%</web:MetaDescription>"

    'For testing
    Public Const CAItemSyncConNoBeginNoEnd = "<web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN><web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo><web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo><web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo><web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo><web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList></web:InventoryItemSubmit>"

    ''' <summary>
    ''' Body start plus one full item submit, with the item list, body and envelope all left open.
    ''' </summary>
    Public Const CAItemSyncConNoEnd = "<soapenv:Body><web:SynchInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:itemList><web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN><web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo><web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo><web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo><web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo><web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList></web:InventoryItemSubmit>"

    '#################################Begin CA Inventory Keyword Positions##################################
    Const CASkuEn =                                    0
    ''' <summary>
    ''' Position constants: each gives a slot in ChannelAdvsiorSyncItemAR and must equal the place
    ''' of its keyword in the comma list split by ChannelAdvsiorItemSyncHouseKeeper. For example,
    ''' CATitleEn 1 is the second entry, %Title%. Inserting a keyword into that list shifts every
    ''' later position.
    ''' </summary>
    Const CATitleEn =                                  1
    Const CASubtitleEn =                               2
    Const CAShortDescEn =                              3
    Const CADescEn =                                   4
    Const CAWeightEn =                                 5
    Const CASupplierCodeEn =                           6
    Const CAWarehouseLocationEn =                      7
    Const CATaxProductCodeEn =                         8
    Const CAFlagStyleEn =                              9
    Const CAFlagDescriptionEn =                        10
    Const CAIsBlockedEn =                              11
    Const CABlockCommentEn =                           12
    Const CAASINEn =                                   13
    Const CAUPCEn =                                    14
    Const CAMPNEn =                                    15
    Const CAUpdateTypeEn =                             16
    Const CATotalEn =                                  17
    ''' <summary>
    ''' CAFlagDescriptionEn (10) also sets the column count of ItemSyncSKUSAR in
    ''' ChannelAdvisorSyncInventorySub.
    ''' </summary>
    Const CACostEn =                                   18

    Const CARetailPriceEn =                            19
    Const CAStartingPriceEn =                          20
    Const CAReservePriceEn =                           21
    Const CATakeItPriceEn =                            22
    Const CASecondChanceOfferPriceEn =                 23
    Const CAStorePriceEn =                             24
    Const CANameEn =                                   25
    Const CAClassAttrNameEn =                          26
    Const CAValueEn =                                  27
    Const CAIsInRelationshipEn =                       28
    Const CARelationshipNameEn =                       29
    Const CAIsParentEn =                               30
    Const CAParentSkuEn =                              31
    Const CADisplayInStoreEn =                         32
    Const CADDisplayInStoreDescEn =                    33
    Const CACategoryIDEn =                             34
    Const CAPlacementNameEn =                          35
    Const CAFolderNameEn =                             36
    Const CAFilenameOrUrlEn =                          37 'To be used for image file name
    Const CADistributionCenterCodeEn =                 38
    Const CADestinationZoneNameEn =                    39
    Const CACarrierCodeEn =                            40
    Const CAClassCodeEn =                              41

    Const CAFirstItemRateEn =                          42
    Const CAAdditionalItemRateEn =                     43
    Const CAFirstItemHandlingRateEn =                  44
    Const CAAdditionalItemHandlingRateEn =             45
    Const CAFreeShippingIfBuyItNowEn =                 46
    Const CAFirstItemRateAttributeEn =                 47
    Const CAFirstItemHandlingRateAttributeEn =         48
    Const CAAdditionalItemRateAttributeEn =            49
    Const CAAdditionalItemHandlingRateAttributeEn =    50
    Const CALabelListEn =                              51
    Const CAMetaDescriptionEn =                        52
    Const CAQuantityInfoEn =                           53
    Const CAPriceInfoEn =                              54
    Const CAISBNEn =                                   55
    Const CAEANEn =                                    56

    ''' <summary>
    ''' Positions from 57 on pair with keywords that repeat ones already listed, such as 58 with
    ''' %Qty% (also at 53). So more than one slot carries a value for the same placeholder.
    ''' </summary>
    Const CAQtyUpdateTypeEn =                          57
    Const CAQtyTotalEn =                               58
    Const CARetainPriceEn =                            59
    Const CACASecondChanceOfferEn =                    60

    Const CAClassNameEn =                              61
    Const CAClassAttrValEn =                           62
    Const CAVariantIsInRelationshipEn =                63
    Const CAVariantIsInRelationshipNameEn =            64
    Const CAariantIsInRelationshipIsParrentEn =        65
    Const CAariantIsInRelationshipParentSKUEn =        66
    Const CAStoreInfoDisplayInStoreEn =                67
    Const CADisplayInStoreTitleEn =                    68
    Const CASecondChanceOfferEn =                      69
    Const CAvariantIsInRelationshipIsParrentEn =       70
    Const CADisplayInStoreDescEn =                     71
    Const CAStoreInfoCategoryIDEn =                    72
    Const CAImagePlacementNameEn =                     73
    Const CAImageFolderNameEn =                        74
    Const CAImageFileNameORURLEn =                     75
    Const CAShippingDiscCenterCodeEn =                 76
    Const CAShippingDestZoneNameEn =                   77
    Const CAShippingCarrierCodeEn =                    78

    Const CAShippingFirstItemRateEn =                  79
    Const CAShippingAddtlItemRateEn =                  80
    Const CAShippingFirstItemHandlingRateEn =          81
    Const CAShippingAddtItemHandlineRateEn =           82
    Const CAShippingClassCodeEn =                      83
    Const CAShippingFreeIsBuyItNowEn =                 84
    Const CAShippingFirstRateAttrEn =                  85
    Const CAShippingFirstHandlingRateAttEn =           86
    Const CAShippingAddlItemRateAttrEn =               87
    Const CAShippingAddlTimeHandleRateAttrEn =         88
    ''' <summary>
    ''' Last real keyword; the empty entry produced by the trailing comma sits after it at 90.
    ''' </summary>
    Const CAMetaDescEn =                               89
    '#################################End CA Inventory Keyword Positions##################################

    Private ItemUpdateSyncNdx As Integer = 0
    ''' <summary>
    ''' Request text accumulated across calls: the envelope header once, then each item fragment. It
    ''' is cleared when a call passes pNew, and closed with CAItemSyncEnd when a call sends.
    ''' </summary>
    Private XMLRequest4ItemSync As String = ""
    Public ChannelAdvisorCnt As Short = 0
    Public ChannelOtherCnt As Short = 0
    ''' <summary>
    ''' Starts at -3. Only a value of 0 or more makes ChannelAdvisorSyncInventorySub call
    ''' ChannelAdvisorHouseKeeper with it.
    ''' </summary>
    Public ThisChannelAdvisorNdx As Short = -3
    Public ThisChannelOtherNdx As Short = -3
    ''' <summary>
    ''' The current item's submit fragment. CAPutDataIntoArrayFromFlds resets it from the full
    ''' template and fills images, custom attributes and quantity. ChannelAdvisorSyncInventorySub
    ''' then fills the remaining keywords and appends it to XMLRequest4ItemSync.
    ''' </summary>
    Private useCAItemSyncAddedtoXML As String = ""
    ''' <summary>
    ''' Values that CAItemReplace puts into the placeholders. Each starts as an empty string, so any
    ''' left unset turns its placeholder into empty element text.
    ''' </summary>
    Private CASKU As String = ""
    Private CATitle As String = ""
    Private CASubtitle As String = ""
    Private CAShortDescription As String = ""
    Private CADescription As String = ""
    Private CAWeight As String = ""
    Private CASupplierCode As String = ""
    Private CAWarehouseLocation As String = ""
    Private CATaxProductCode As String = ""
    Private CAFlagStyle As String = ""
    Private CAFlagDescription As String = ""
    Private CAIsBlocked As String = ""
    Private CABlockComment As String = ""
    Private CAASIN As String = ""
    Private CAMPN As String = ""
    Private CAQuantityInfo As String = ""
    Private CAUpdateType As String = ""
    Private CATotal As String = ""
    Private CAPriceInfo As String = ""
    Private CACost As String = ""
    Private CARetailPrice As String = ""
    Private CAStartingPrice As String = ""
    Private CAReservePrice As String = ""
    Private CATakeItPrice As String = ""
    Private CASecondChanceOfferPrice As String = ""
    Private CAStorePrice As String = ""
    Private CAName As String = ""
    Private CAAttributeList As String = ""
    Private CAClassificationAttributeInfo As String = ""
    Private CAValue As String = ""
    Private CAVariationInfo As String = ""
    Private CAIsInRelationship As String = ""
    Private CARelationshipName As String = ""
    Private CAIsParent As String = ""
    Private CAParentSku As String = ""
    Private CAStoreInfo As String = ""
    Private CADisplayInStore As String = ""
    Private CACategoryID As String = ""
    Private CAImageList As String = ""
    Private CAImageInfoSubmit As String = ""
    Private CAPlacementName As String = ""
    Private CAFolderName As String = ""
    Private CAFilenameOrUrl As String = ""
    Private CAShippingInfo As String = ""
    Private CADistributionCenterCode As String = ""
    Private CAShippingRateList As String = ""
    Private CAShippingRateInfo As String = ""
    Private CADestinationZoneName As String = ""
    Private CACarrierCode As String = ""
    Private CAClassCode As String = ""
    Private CAFirstItemRate As String = ""
    Private CAAdditionalItemRate As String = ""
    Private CAFirstItemHandlingRate As String = ""
    Private CAAdditionalItemHandlingRate As String = ""
    Private CAFreeShippingIfBuyItNow As String = ""
    Private CAFirstItemRateAttribute As String = ""
    Private CAFirstItemHandlingRateAttribute As String = ""
    Private CAAdditionalItemRateAttribute As String = ""
    Private CAAdditionalItemHandlingRateAttribute As String = ""
    Private CALabelList As String = ""
    Private CAMetaDescription As String = ""

    ''' <summary>
    ''' Builds the keyword array that pairs with ChannelAdvsiorSyncItemAR. The caller runs it only
    ''' while that array is Nothing, so the password check below also happens only on that first
    ''' build.
    ''' </summary>
    Private Sub ChannelAdvsiorItemSyncHouseKeeper()
        Dim lKWCnt As Short
        If awsChannelAdvisorsStuff.CApswd = "" Then Call awsChannelAdvisorsStuff.XMLSoapHouseKeeper(-4)
        ' The order here fixes the En positions: entry 0 is %item%, entry 1 %Title%, and so on up
        ' to %MetaDesc% at 89. The trailing comma adds an empty entry at 90. Several keywords
        ' appear more than once, e.g. %SecondChanceOffer% at 23, 60 and 69.
        ChannelAdvisorSyncItemKWAR = Split("%item%,%Title%,%SubTitle%,%ShortDesc%,%Desc%,%Weight%,%SupplierCode%,%WareHouse%,%TaxProductCode%,%FlagStype%,%FlagDesc%,%IsBlocked%,%BlockComment%,%ASIN%,%UPC%,%MPN%,%QtyUpdateType%,%QtyTotal%,%Cost%,%RetainPrice%,%StartingPrice%,%ReservePrice%,%TakeItPrice%,%SecondChanceOffer%,%StorePrice%,%ClassName%,%ClassAttrName%,%ClassAttrVal%,%VariantIsInRelationship%,%VariantIsInRelationshipName%,%VariantIsInRelationshipIsParrent%,%VariantIsInRelationshipParentSKU%,%StoreInfoDisplayInStore%,%DisplayInStoreDesc%,%StoreInfoCategoryID%,%ImagePlacementName%,%ImageFolderName%,%ImageFileNameORURL%,%ShippingDiscCenterCode%,%ShippingDestZoneName%,%ShippingCarrierCode%,%ShippingClassCode%,%ShippingFirstItemRate%,%ShippingAddtlItemRate%,%ShippingFirstItemHandlingRate%,%ShippingAddtItemHandlineRate%,%ShippingFreeIsBuyItNow%,%ShippingFirstRateAttr%,%ShippingFirstHandlingRateAtt%,%ShippingAddlItemRateAttr%,%ShippingAddlTimeHandleRate%,%LabelList%,%MetaDesc%,%Qty%,%Price%,%ISBN%,%EAN%,%QtyUpdateType%,%Qty%,%RetainPrice%,%SecondChanceOffer%,%ClassName%,%ClassAttrVal%,%VariantIsInRelationship%,%VariantIsInRelationshipName%,%VariantIsInRelationshipIsParrent%,%VariantIsInRelationshipParentSKU%,%StoreInfoDisplayInStore%,%CADisplayInStoreTitleKW%,%SecondChanceOffer%,%VariantIsInRelationshipIsParrent%,%DisplayInStoreDesc%,%StoreInfoCategoryID%,%ImagePlacementName%,%ImageFolderName%,%ImageFileNameORURL%,%ShippingDiscCenterCode%,%ShippingDestZoneNameKW%,%ShippingCarrierCode%,%ShippingFirstItemRate%,%ShippingAddtlItemRate%,%ShippingFirstItemHandlingRate%,%ShippingAddtItemHandlineRate%,%ShippingClassCode%,%ShippingFreeIsBuyItNow%,%ShippingFirstRateAttr%,%ShippingFirstHandlingRateAtt%,%ShippingAddlItemRateAttr%,%ShippingAddlTimeHandleRateAttr%,%MetaDesc%,", ",")
        lKWCnt = UBound(ChannelAdvisorSyncItemKWAR)
        lKWCnt = lKWCnt
    End Sub

    ''' <summary>
    ''' Adds one item to the accumulated SOAP request and optionally sends it. Per item the path is:
    ''' CAPutDataIntoArrayFromFlds (fields into values and the item template), keyword filling,
    ''' append, then on pDoNow close and send. pNew clears earlier request text so a fresh envelope
    ''' header is written. pJustDo skips the build and only sends what has already accumulated.
    ''' Returns True when the item was added and, if sent, no failure was reported; every failure
    ''' path returns False.
    ''' </summary>
    Public Function ChannelAdvisorSyncInventorySub(ByVal pSKUNotUsed As String, ByVal pFlds() As String, Optional ByVal pDoAsync As Boolean = True, _
                            Optional ByVal pThisStoreNdx As Short = -4, Optional ByVal pDoNow As Boolean = True, _
                            Optional ByVal pNew As Boolean = True, Optional ByVal pJustDo As Boolean = False) As Boolean
        Dim lAPICntr As Integer
        Dim lCurrentCon4SKU As String
        Dim lCurrentCon As String
        Dim lErrResponse As String
        Dim lXMLResponse As String
        Dim lItemSyncBlkSize As Short
        Dim lOK As Boolean
        ' Static, so the debug-file counter keeps counting across calls; file names use it padded
        ' to four digits.
        Static en As Int64 = 0
        On Error GoTo vbeHndlr
        retB = 0
        Call fnDebug("Channel Advisor Sync Inventory Sub Entered now=" & pDoNow & " just do=" & pJustDo & " New=" & pNew)

        ' Block size comes from settings. A blank or non-numeric entry gives 0, and anything not
        ' above 0 is raised to 1. A value beyond Short range raises an error that goes to the
        ' handler.
        lItemSyncBlkSize = CShort(Val(frmSettings.txtCAItemsPerBlock.Text))
        If lItemSyncBlkSize <= 0 Then lItemSyncBlkSize = 1
        If ThisChannelAdvisorNdx >= 0 Then
            Call ChannelAdvisorHouseKeeper(ThisChannelAdvisorNdx)
        End If
        ' Each call restarts the SKU record: index 0 and a fresh ItemSyncSKUSAR of (block size +
        ' 1) rows by 11 columns. For example, block size 5 gives ReDim(5, 10), a 6 by 11 array.
        ItemSyncSKUsNdx = 0
        ReDim ItemSyncSKUSAR(lItemSyncBlkSize, ItemSyncSKUsNdx + CAFlagDescriptionEn)
        ' With pNew False the request string is kept, so this item is appended after the items
        ' already collected.
        If pNew Then
            XMLRequest4ItemSync = ""
        End If
        ' The HTTP object slot index also restarts at 0 on every call.
        ItemUpdateSyncNdx = 0
        With frmChannelAdvisorLinker
            If ChannelAdvisorSyncItemKWAR Is Nothing Then
                Call ChannelAdvsiorItemSyncHouseKeeper()
            End If
            'Start of Cycle to do all the items in the fields array
            If pJustDo = False Then
                ' Fills ChannelAdvsiorSyncItemAR and useCAItemSyncAddedtoXML from the current
                ' field set. A False result, already reported by that function's handler, ends
                ' this call with False.
                lOK = CAPutDataIntoArrayFromFlds()
                If lOK = False Then GoTo vbeExitHere
            End If
            If pJustDo Then
            ElseIf lOK = True Then
            Else
                GoTo vbeExitHere 'if there is an error why continue further
            End If
            If pJustDo = False Then
                lCurrentCon = useCAItemSyncAddedtoXML
                lCurrentCon4SKU = CAItemSyncDetailsCon
                lCurrentCon4SKU = CAItemSyncDetailsCon
                ' The version comes from the combo text with its first character dropped: "v6"
                ' gives 6. A blank or non-numeric entry gives 0, which falls back to 3.
                lAPICntr = CInt(Val(Mid(frmSettings.cboAPIVersionCA.Text, 2)))
                If lAPICntr = 0 Then
                    lAPICntr = 3
                End If
                ' For version 3 or higher, the copy of the details template held in
                ' lCurrentCon4SKU uses AttributeInfo in place of ClassificationAttributeInfo.
                If lAPICntr >= 3 Then
                    lCurrentCon4SKU = Replace(lCurrentCon4SKU, "ClassificationAttributeInfo", "AttributeInfo")
                End If

                ' The envelope header and body start are written only while the request is empty,
                ' i.e. on the first item after pNew; later items are appended after them.
                If XMLRequest4ItemSync = "" Then 'do this only once to create the soap body beginning and header
                    '********************************Start of Adding Begining of XML item Sync submit Code********************************
                    XMLRequest4ItemSync = "<?xml version=""1.0"" encoding=""utf-8""?><soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>" & vbCrLf & "<web:APICredentials>  " & vbCrLf & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf & "</soapenv:Header>" & vbCrLf & "<soapenv:Body><web:SynchInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:itemList>"
                    ' Module keywords are filled first, then CAReplaceKWs runs over the header.
                    ' The developer key, password and account placeholders are not among the
                    ' module keywords.
                    XMLRequest4ItemSync = CommFldsReplaceFun(XMLRequest4ItemSync, ChannelAdvisorSyncItemKWAR, ChannelAdvsiorSyncItemAR)
                    XMLRequest4ItemSync = awsChannelAdvisorsStuff.CAReplaceKWs(XMLRequest4ItemSync)
                    '********************************End of Adding Begining of XML item Sync submit Code********************************
                End If

                ' Order matters here. Module keywords are filled from ChannelAdvsiorSyncItemAR
                ' first, then CAReplaceKWs runs, then RemoveBlankTags runs on the result, all
                ' before the fragment is appended.
                useCAItemSyncAddedtoXML = CommFldsReplaceFun(useCAItemSyncAddedtoXML, ChannelAdvisorSyncItemKWAR, ChannelAdvsiorSyncItemAR)
                useCAItemSyncAddedtoXML = awsChannelAdvisorsStuff.CAReplaceKWs(useCAItemSyncAddedtoXML)
                useCAItemSyncAddedtoXML = RemoveBlankTags(useCAItemSyncAddedtoXML, "<web:InventoryItemSubmit>")
                '********************************End of Replacing Keywords********************************
                XMLRequest4ItemSync &= useCAItemSyncAddedtoXML
                lCurrentCon = useCAItemSyncAddedtoXML
                L = Len(XMLRequest4ItemSync)

                ' The SKU shown in messages is read after the value array has been passed through
                ' XMLReplaceFldToXML.
                Dim lTSKU As String = ChannelAdvsiorSyncItemAR(CASkuEn)
                L1 = Len(lCurrentCon)
                L2 = Len(XMLRequest4ItemSync)
                If L1 > 10000 Or L2 > 10000 Then
                    lAPICntr = lAPICntr
                End If
                ' Progress text goes to both forms and to the log.
                frmChannelAdvisorLinker.lblMsg.Text = "Doing Channel Advisor Item Sync for SKU=" & lTSKU
                Call WriteLog(frmChannelAdvisorLinker.lblMsg.Text)
                FormStores.lblMsg.Text = frmChannelAdvisorLinker.lblMsg.Text
                ' In test mode, the fragment and the request so far are written to numbered debug
                ' files, e.g. useCAItemSyncAddedtoXML0000.txt then 0001. Only the copy written to
                ' the file is closed with CAItemSyncEnd; the request string itself stays open.
                If MyTesting = True Then '** this is a test of adding images
                    Call XMLDeb(useCAItemSyncAddedtoXML, True, , , "useCAItemSyncAddedtoXML" & VB6.Format(en, "0000") & ".txt")
                    Call XMLDeb(XMLRequest4ItemSync & CAItemSyncEnd, True, , , "XMLRequest4ItemSync" & VB6.Format(en, "0000"))
                    en += 1
                    lAPICntr = lAPICntr
                End If
            End If

            ' With pDoNow False the item just stays in XMLRequest4ItemSync and the call returns
            ' True. This lets callers collect several items before a single send.
            If pDoNow Then
                If XMLRequest4ItemSync <> "" Then
                    '********************************Start of Complete the XML item Sync submit Code********************************
                    L = Len(XMLRequest4ItemSync)
                    ' After this append the request is closed. The next item needs a call with
                    ' pNew so it starts a new envelope instead of being added after the closing
                    ' tags.
                    XMLRequest4ItemSync &= CAItemSyncEnd
                    ' B is the negation of the multi-send setting. It is passed to
                    ' XMLSoapDoRequest together with the HTTP object slot for this send.
                    B = Not FormSettings.chkCAMultiSendItemUpdates.Checked
                    ' A False result from the send ends the call with False, and the message
                    ' carries the response text.
                    If XMLSoapDoRequest(XMLRequest4ItemSync, lXMLResponse, , , "SynchInventoryItemList", "InventoryService.asmx", lErrResponse, True, B, ItemSyncXMLHTTPobjAR(ItemUpdateSyncNdx), pThisStoreNdx, , , , , , , , lXMLResponse) = False Then
                        .lblMsg.Text = "Channel Advisor Item update Failure " & lXMLResponse
                        Msg = .lblMsg.Text
                        Call fnDebug("Channel Advisor Sync Inventory Sub Exiting " & .lblMsg.Text)
                        GoTo vbeExitHere
                    End If
                    ' With multi-send on, the slot index moves on after a send, so a later send
                    ' within this call would use the next ItemSyncXMLHTTPobjAR entry.
                    If frmSettings.chkCAMultiSendItemUpdates.Checked Then
                        ItemUpdateSyncNdx += 1
                    End If
                    '********************************End of Complete the XML item Sync submit Code********************************
                    awsChannelAdvisorsStuff.XMLResponse = lXMLResponse
                    ' The response is first kept in the shared XMLResponse, then searched as plain
                    ' text. A Failure status anywhere in it makes the call return False.
                    If InStr(lXMLResponse, "<Status>Failure</Status>") > 0 Then
                        Msg = "Failure getting XML Page " & .lblMsg.Text
                        frmMain.lblMsg.Text = .lblMsg.Text
                        Call fnDebug("Channel Advisor Sync Inventory Sub, XML " & frmMain.lblMsg.Text)
                        GoTo vbeExitHere
                    End If
                End If
            End If
            ' Reached only when none of the exit paths above was taken.
            ChannelAdvisorSyncInventorySub = True
        End With
vbeExitHere:
        ' Every exit, success or failure, is logged here with the pDoNow flag and the result.
        Call fnDebug("Channel Advisor Sync Inventory Sub exit DoNow=" & pDoNow & " RC=" & ChannelAdvisorSyncInventorySub)
        Exit Function
' Error handler: copies the error into Ern, Erd and Msg. In test mode it stops and resumes at the
' failing line; otherwise it clears bDownloadItemsOnly, shows the YES/NO error prompt and returns
' False.
vbeHndlr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor SyncInventory Sub Err=" & Ern & " " & Erd 'set all errors to msg,Ern and Erd to simplify passing
        If MyTesting Then Stop : Resume
        bDownloadItemsOnly = False
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Return False
    End Function
    ''' <summary>
    ''' Reads the current item's POS fields into ChannelAdvsiorSyncItemAR and builds its submit
    ''' fragment in useCAItemSyncAddedtoXML. Image, custom attribute and quantity parts are filled
    ''' directly in the text, and parts left empty are removed. Array values are escaped through
    ''' XMLReplaceFldToXML at the end; text put straight into the fragment is escaped with it as it
    ''' is inserted. Returns True, or False after reporting an error.
    ''' </summary>
    Private Function CAPutDataIntoArrayFromFlds() As Boolean
        Dim lAPICntr As Integer
        Dim lConfigured As Integer
        Dim lVal As String
        Dim lSerialNumber As String
        Dim lPOSCustFldNo As Short
        Dim lKWFldPosition As Short
        Dim lPOSImageNdxFromFldNo As Short
        Dim lPOSImageNdxFromFld As Integer
        Dim lImageNdx As Integer
        Dim lImageFldInputNdx As Integer
        Dim lPOSImageNdx As String
        Dim lPOSImageNdxNo As Integer
        Dim lPOSImageBaseKW As String
        Dim lPOSImageKW As String
        Dim lKWVal As String
        Dim lsTotalField As String
        Dim lsTotalKW As String
        On Error GoTo vbeHndlr
        ' Same text as CAItemSyncDetailsCon. The replaces below rely on it holding exactly one
        ' copy each of CAItemSyncImageSetCon, CAItemSyncImageCon, CAItemSyncClassAttrInfoCon,
        ' CAItemSyncClassInfoCon and CAItemSyncQty, so change those constants together with it.
        useCAItemSyncAddedtoXML = "<web:InventoryItemSubmit><web:Sku>%item%</web:Sku><web:Title>%Title%</web:Title><web:Subtitle>%SubTitle%</web:Subtitle><web:ShortDescription>%ShortDesc%</web:ShortDescription><web:Description>%Desc%</web:Description><web:Weight>%Weight%</web:Weight><web:SupplierCode>%SupplierCode%</web:SupplierCode><web:WarehouseLocation>%WareHouse%</web:WarehouseLocation><web:TaxProductCode>%TaxProductCode%</web:TaxProductCode><web:FlagStyle>%FlagStype%</web:FlagStyle><web:FlagDescription>%FlagDesc%</web:FlagDescription><web:IsBlocked>%IsBlocked%</web:IsBlocked><web:BlockComment>%BlockComment%</web:BlockComment><web:ASIN>%ASIN%</web:ASIN><web:ISBN>%ISBN%</web:ISBN><web:UPC>%UPC%</web:UPC><web:MPN>%MPN%</web:MPN><web:EAN>%EAN%</web:EAN><web:QuantityInfo><web:UpdateType>%QtyUpdateType%</web:UpdateType><web:Total>%Qty%</web:Total></web:QuantityInfo><web:PriceInfo><web:Cost>%Cost%</web:Cost><web:RetailPrice>%RetainPrice%</web:RetailPrice><web:StartingPrice>%StartingPrice%</web:StartingPrice><web:ReservePrice>%ReservePrice%</web:ReservePrice><web:TakeItPrice>%TakeItPrice%</web:TakeItPrice><web:SecondChanceOfferPrice>%SecondChanceOffer%</web:SecondChanceOfferPrice><web:StorePrice>%StorePrice%</web:StorePrice></web:PriceInfo><web:ClassificationInfo><web:Name>%ClassName%</web:Name><web:AttributeList><web:ClassificationAttributeInfo><web:Name>%ClassAttrName%</web:Name><web:Value>%ClassAttrVal%</web:Value></web:ClassificationAttributeInfo></web:AttributeList></web:ClassificationInfo><web:StoreInfo><web:DisplayInStore>%StoreInfoDisplayInStore%</web:DisplayInStore><web:Title>%CADisplayInStoreTitleKW%</web:Title><web:Description>%DisplayInStoreDesc%</web:Description><web:CategoryID>%StoreInfoCategoryID%</web:CategoryID></web:StoreInfo><web:ImageList><web:ImageInfoSubmit><web:PlacementName>%ImagePlacementName%</web:PlacementName><web:FolderName>%ImageFolderName%</web:FolderName><web:FilenameOrUrl>%ImageFileNameORURL%</web:FilenameOrUrl></web:ImageInfoSubmit></web:ImageList></web:InventoryItemSubmit>"
        With frmChannelAdvisorLinker
            ' Sized to the keyword array so position i pairs with keyword i. The ReDim drops the
            ' previous item's values and leaves Nothing entries, which VB's = "" test treats as
            ' empty.
            ReDim ChannelAdvsiorSyncItemAR(UBound(ChannelAdvisorSyncItemKWAR))
            Call GetFldIfThere(Desc, pgmFDesc)
            ' Slot 0, CASkuEn, holds the SKU read from the inventory item field.
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(0), pgmFInvItem)
            ' ReDim Preserve can only resize the last dimension, so this grows the column count
            ' while the row count stays fixed.
            If ItemSyncSKUsNdx > UBound(ItemSyncSKUSAR, 1) Then
                ReDim Preserve ItemSyncSKUSAR(UBound(ItemSyncSKUSAR, 1), ItemSyncSKUsNdx + CAFlagDescriptionEn)
            End If
            ' Errors during the SKU record write, such as an index beyond the array bounds, do not
            ' stop the build; the error number and text are only copied into Ern and Erd.
            On Error Resume Next
            ItemSyncSKUSAR(ItemUpdateSyncNdx, ItemSyncSKUsNdx) = ChannelAdvsiorSyncItemAR(CASkuEn)
            Ern = Err.Number
            Erd = Err.Description
            On Error GoTo vbeHndlr
            Call GetFldIfThere(lSerialNumber, pgmFSerialNo)
            lAPICntr = lAPICntr
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CAShortDescEn), pgmFDescShort)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CADescEn), pgmFDescAuction)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CATitleEn), pgmFAuctionTitle)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CASubtitleEn), pgmFAuctionSubTitle)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CADDisplayInStoreDescEn), pgmFDescInStore)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CAWeightEn), pgmFLineWeightItem)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CASupplierCodeEn), pgmFVendor)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CAIsBlockedEn), pgmFItemActive)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CAUPCEn), pgmFUPC)
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CAMPNEn), pgmFMPN)
            ' The quantity update type goes into slot 16 as the raw combo text, which may be
            ' empty; the fragment's quantity block gets its own default further down.
            ChannelAdvsiorSyncItemAR(CAUpdateTypeEn) = frmSettings.cboCAQtyUpdateType.Text
            ' The line price is the fallback for the retail and starting prices. For example, with
            ' retail blank and price 9.99, both retail and starting become 9.99.
            Call GetFldIfThere(PriceStr, pgmFLinePrice)
            Call GetFldIfThere(lVal, pgmFLineRetailPrice)
            If lVal = "" Then lVal = PriceStr
            ChannelAdvsiorSyncItemAR(CARetailPriceEn) = lVal
            Call GetFldIfThere(lVal, pgmFItemStartingPrice)
            If lVal = "" Then lVal = PriceStr
            ChannelAdvsiorSyncItemAR(CAStartingPriceEn) = lVal
            Call GetFldIfThere(ChannelAdvsiorSyncItemAR(CATakeItPriceEn), pgmFItemTakeItPrice)


            '*************Begin Adding images*********
            lPOSImageBaseKW = "ITEMIMAGEURL" 'CAItemSyncImageCon
            ' The store image path loses one trailing slash, and so does each image value. The two
            ' are joined with nothing between them, so the image value supplies any separator:
            ' path P/ and value /a.jpg give P/a.jpg.
            lVal = .txtStoreImagePath.Text
            lKWVal = ""
            If Right(lVal, 1) = "/" Then
                lVal = Left(lVal, Len(lVal) - 1)
            End If
            ' Scans 29 consecutive image fields starting at pgmFImage, since CARelationshipNameEn
            ' is 29; image slot 0 is field pgmFImage.
            For lPOSImageNdxFromFldNo = pgmFImage To pgmFImage + CARelationshipNameEn - 1
                lImageNdx = lPOSImageNdxFromFldNo - pgmFImage
                lImageFldInputNdx = lPOSImageNdxFromFldNo - pgmFImage + 1
                ' The "##" format adds no leading zero: slot 0 gives ITEMIMAGEURL1 and slot 11
                ' gives ITEMIMAGEURL12.
                lPOSImageKW = lPOSImageBaseKW & VB6.Format(lImageFldInputNdx, "##")
                Call GetFldIfThere(lKWVal, lPOSImageNdxFromFldNo)
                ' An empty image field adds nothing to the fragment.
                If lKWVal = "" Then
                Else
                    ' The unfilled entry is doubled before filling, which keeps one spare template
                    ' behind the filled ones; the two count-1 replaces then fill the first
                    ' unfilled placeholders. For example, two images give two filled entries plus
                    ' one spare, and the spare is removed after the loop. %ImageFolderName% is not
                    ' filled here.
                    useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncImageSetCon, CAItemSyncImageSetCon & CAItemSyncImageSetCon)
                    If Right(lKWVal, 1) = "/" Then
                        lKWVal = Left(lKWVal, Len(lKWVal) - 1)
                    End If
                    ' The matching image-index field sits at the same offset from pgmFImageIndex
                    ' as the image field does from pgmFImage.
                    lPOSImageNdxFromFld = pgmFImageIndex + lPOSImageNdxFromFldNo - pgmFImage
                    Call GetFldIfThere(lPOSImageNdx, lPOSImageNdxFromFld)
                    lPOSImageNdxNo = CInt(Val(lPOSImageNdx))

                    lAPICntr = lAPICntr
                    ' Each image also writes its URL into the array slot, so after the loop the
                    ' slot holds the last image's URL.
                    ChannelAdvsiorSyncItemAR(CAImageFileNameORURLEn) = lVal & lKWVal
                    useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, "%ImageFileNameORURL%", XMLReplaceFldToXML(lVal & lKWVal), 1, 1)
                    useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, "%ImagePlacementName%", lPOSImageKW, 1, 1)
                End If
            Next
            ' If no image was added, the list still holds its one unfilled entry and is dropped
            ' whole. Otherwise only the spare entry matches, and the next line removes it.
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncImageCon, "")
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncImageSetCon, "")
            '*************End Adding images*********

            'Begin Adding Custom Field Classes***********
            Dim lCustFldClassName As String
            Dim lCustFldName As String
            Dim lCustFldVal As String
            lCustFldClassName = ""
            lCustFldName = ""
            lCustFldVal = ""
            ' The attribute class name comes from the per-store text box only when ThisStoreNdx is
            ' below 20 (CAStartingPriceEn). Otherwise it stays empty, and no custom attributes are
            ' written.
            If ThisStoreNdx < CAStartingPriceEn Then
                lCustFldClassName = .txtCAAttribClassName(ThisStoreNdx).Text
            End If
            lKWFldPosition = 0
            Call fnDebug("CA Put Data Into Array Custom Fields Class Nm=" & lCustFldClassName)
            If lCustFldClassName <> "" Then
                ' Checks custom item fields 1 to 4; each field's name comes from the matching
                ' cboCFItems entry.
                For lPOSCustFldNo = pgmFCustomFldItem01 To pgmFCustomFldItem04
                    Call GetFldIfThere(lCustFldVal, lPOSCustFldNo, , , False)
                    lCustFldName = .cboCFItems(lPOSCustFldNo - pgmFCustomFldItem01).Text
                    ' A name of the form Class:Field overrides the class for this field and the
                    ' later ones: "Color:Shade" gives class Color and name Shade. With more colons
                    ' the remaining parts are joined with no separator, so "A:B:C" gives name
                    ' "BC".
                    sAR = Split(lCustFldName, ":")
                    sarCnt = UBound(sAR)
                    If sarCnt > 0 Then
                        lCustFldClassName = sAR(0)
                        sAR(0) = ""
                        lCustFldName = Join(sAR, "")
                    End If
                    Call fnDebug("CA Put Data Into Array Custom Fields Fld#=" & lPOSCustFldNo & "Name=" & lCustFldName & " val=" & lCustFldVal & " storendx=" & ThisStoreNdx)
                    ' An attribute is written only when class, name and value are all non-empty.
                    If lCustFldClassName <> "" And lCustFldName <> "" And lCustFldVal <> "" Then
                        ' Uses the same spare-copy method as images: double the unfilled entry,
                        ' then fill the first one. %ClassName% occurs once in the template, so
                        ' only the first written field sets the class Name, and later replaces of
                        ' it change nothing. For example, fields Size=L and Color=Red give the
                        ' Name, entries Size/L and Color/Red, and a spare that is removed below.
                        useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncClassAttrInfoCon, CAItemSyncClassAttrInfoCon & CAItemSyncClassAttrInfoCon)
                        lKWFldPosition += 1 'increase to search fields to replace the field template KWs with data
                        useCAItemSyncAddedtoXML = Replace(Replace(Replace(useCAItemSyncAddedtoXML, "%ClassName%", XMLReplaceFldToXML(lCustFldClassName), 1, 1), CAClassAttrNameKW, XMLReplaceFldToXML(lCustFldName), 1, 1), "%ClassAttrVal%", XMLReplaceFldToXML(lCustFldVal), 1, 1)
                        Call fnDebug("CA Put Data Into Array Custom Fields Did Rep " & useCAItemSyncAddedtoXML)
                        lAPICntr = lAPICntr
                    End If
                Next
            End If
            'end of adding custom fields
            lsTotalField = ""
            ' Quantity on hand for the quantity block.
            Call GetFldIfThere(lsTotalField, pgmfQTYonHand, , , False)
            lsTotalKW = frmSettings.cboCAQtyUpdateType.Text
            ' A blank update-type setting defaults to Absolute.
            If lsTotalKW = "" Then
                lsTotalKW = "Absolute" 'Other Values are Relative, Increment, Decrement
            End If
            ' With no on-hand value, both quantity placeholders stay, so the quantity block is
            ' matched and removed below.
            If lsTotalField = "" Then
            Else
                useCAItemSyncAddedtoXML = Replace(Replace(useCAItemSyncAddedtoXML, "%Qty%", lsTotalField, 1, 1), "%QtyUpdateType%", lsTotalKW, 1, 1)
            End If
            ' These removes only match fully unfilled blocks. They take out the classification
            ' block when no attribute was written, the spare attribute entry otherwise, the
            ' quantity block when no quantity was set, and an image list with no images.
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncClassInfoCon, "")
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncClassAttrInfoCon, "")
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncQty, "")
            useCAItemSyncAddedtoXML = Replace(useCAItemSyncAddedtoXML, CAItemSyncImageCon, "")

            Call fnDebug("CA Put Data Into Array Custom Fields Final " & useCAItemSyncAddedtoXML)
            lAPICntr = InStr(useCAItemSyncAddedtoXML, CAItemSyncClassAttrInfoCon)
            If lAPICntr > 0 Then
                lAPICntr = lAPICntr
            End If
        End With
        ' Escapes every non-empty value from 0 to 89 for XML. The last slot, paired with the empty
        ' trailing keyword, is not touched.
        For lConfigured = 0 To UBound(ChannelAdvsiorSyncItemAR) - 1
            If ChannelAdvsiorSyncItemAR(lConfigured) = "" Then
            Else
                ChannelAdvsiorSyncItemAR(lConfigured) = XMLReplaceFldToXML(ChannelAdvsiorSyncItemAR(lConfigured))
            End If
        Next
        Return True
' Same handling as in ChannelAdvisorSyncInventorySub: Ern, Erd and Msg are set, test mode stops
' and resumes, otherwise the YES/NO prompt is shown and False returned.
vbeHndlr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "CA Put Data Into Array Err=" & Ern & " " & Erd 'set all errors to msg,Ern and Erd to simplify passing
        If MyTesting Then Stop : Resume
        bDownloadItemsOnly = False
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
        Return False
    End Function

    ''' <summary>
    ''' Fills placeholders in pS from the module's CA string fields through one chain of nested
    ''' Replace calls, innermost applied first. Input is trimmed first. No Replace here has a count,
    ''' so every occurrence of a keyword is filled, unlike the count-1 replaces used for images and
    ''' attributes.
    ''' </summary>
    Private Function CAItemReplace(ByVal pS As String) As String
        Dim lS As String
        lS = Trim(pS)
        ' "%Qty%" is replaced before "%QtyUpdateType%". This works because the closing percent
        ' sign stops "%Qty%" from matching inside the longer keyword; keep this in mind when
        ' adding keywords that share a start.
        lS = Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace( _
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace( _
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace( _
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace( _
            Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace( _
            Replace(Replace(Replace( _
            lS, CASkuKW, CASKU), CATitleKW, CATitle), CASubtitleKW, CASubtitle), CAShortDescKW, CAShortDescription), CADescKW, CADescription), CAWeightKW, CAWeight), CASupplierCodeKW, CASupplierCode), CAWarehouseLocationKW, CAWarehouseLocation), CATaxProductCodeKW, CATaxProductCode), CAFlagStyleKW, CAFlagStyle), CAFlagDescriptionKW, CAFlagDescription), CAIsBlockedKW, CAIsBlocked), CABlockCommentKW, CABlockComment), CAASINKW, CAASIN), CAMPNKW, CAMPN), _
            "%Qty%", CAQuantityInfo), "%QtyUpdateType%", CAUpdateType), CATotalKW, CATotal), CAPriceInfoKW, CAPriceInfo), CACostKW, CACost), "%RetainPrice%", CARetailPrice), CAStartingPriceKW, CAStartingPrice), CAReservePriceKW, CAReservePrice), CATakeItPriceKW, CATakeItPrice), "%SecondChanceOffer%", CASecondChanceOfferPrice), CAStorePriceKW, CAStorePrice), _
            "%ClassName%", CAName), "%ClassAttrVal%", CAValue), "%VariantIsInRelationship%", CAIsInRelationship), "%VariantIsInRelationshipName%", CARelationshipName), "%VariantIsInRelationshipIsParrent%", CAIsParent), "%VariantIsInRelationshipParentSKU%", CAParentSku), "%StoreInfoDisplayInStore%", CADisplayInStore), CATitleKW, CATitle), "%StoreInfoCategoryID%", CACategoryID), "%ImagePlacementName%", CAPlacementName), "%ImageFolderName%", CAFolderName), "%ImageFileNameORURL%", CAFilenameOrUrl), "%ShippingDiscCenterCode%", CADistributionCenterCode), CADestinationZoneNameKW, CADestinationZoneName), "%ShippingCarrierCode%", CACarrierCode), "%ShippingClassCode%", CAClassCode), "%ShippingFirstItemRate%", CAFirstItemRate), "%ShippingAddtlItemRate%", CAAdditionalItemRate), "%ShippingFirstItemHandlingRate%", CAFirstItemHandlingRate), "%ShippingAddtItemHandlineRate%", CAAdditionalItemHandlingRate), _
            "%ShippingFreeIsBuyItNow%", CAFreeShippingIfBuyItNow), "%ShippingFirstRateAttr%", CAFirstItemRateAttribute), "%ShippingFirstHandlingRateAtt%", CAFirstItemHandlingRateAttribute), "%ShippingAddlItemRateAttr%", CAAdditionalItemRateAttribute), CAAdditionalItemHandlingRateAttributeKW, CAAdditionalItemHandlingRateAttribute), CALabelListKW, CALabelList), "%MetaDesc%", CAMetaDescription)
        Return lS
    End Function
End Module
