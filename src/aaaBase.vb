Partial Module aaaBase
    ''' <summary>
    ''' Every Public field in this module is one process-wide copy shared by all screens and
    ''' routines. A value set while one order, store or item is processed stays visible to the next
    ''' one until some code overwrites it.
    ''' </summary>
    Public ItemListIDsToTouchLO As List(Of String)
    Public isStoreComponentsSupported As Boolean
    Public theMasterItemQtyDbl As Double
    ''' <summary>
    ''' Kept alongside InventorySitesCodeLOLO as a list of lists. The name at outer position i and
    ''' inner position j pairs with the code at the same two positions, so entries must be added to
    ''' and removed from both lists together or the pairs drift apart.
    ''' </summary>
    Public InventorySitesNameLOLO As List(Of List(Of String))
    Public InventorySitesCodeLOLO As List(Of List(Of String))
    ''' <summary>
    ''' UseItemDiscountAR, UseDiscountDescAR, DiscountAmtStrAR and TotalDiscountDblAR are read at a
    ''' common position. Resizing one without the others leaves positions that exist in one array
    ''' but raise an index-out-of-range error in another.
    ''' </summary>
    Public UseItemDiscountAR() As String
    Public UseDiscountDescAR() As String
    Public DiscountAmtStrAR() As String
    Public TotalDiscountDblAR() As Double
    Public sDiscountCode As String
    ''' <summary>
    ''' The OrderHas and Order...Only flags describe only the order being built at the moment. This
    ''' module never resets them, so any routine that starts a new order has to clear them itself,
    ''' or the previous order's True values carry over.
    ''' </summary>
    Public OrderHasCharge As Boolean
    Public OrderHasDiscount As Boolean
    Public OrderHasAdjustment As Boolean
    Public OrderHasPayment As Boolean
    Public OrderPaymentOnly As Boolean
    Public OrderAdjustmentOnly As Boolean
    Public OrderDiscountOnly As Boolean
    Public DescFromStore As String
    ''' <summary>
    ''' ItIsTax, ItIsShipping, ItIsDiscount and ItIsPayment classify the current line as independent
    ''' Booleans, so more than one can be True at once. ItemLogicalType instead holds a single code
    ''' from the constants below.
    ''' </summary>
    Public ItIsTax As Boolean
    Public ItIsShipping As Boolean
    Public ItIsDiscount As Boolean
    Public ItIsPayment As Boolean
    Public DBItemType As String
    Public ItemLogicalType As String
    Public Const ItemLogicalTypeNormCon As String = ""
    ''' <summary>
    ''' All of these codes are one letter except ItemLogicalTypeSubTotalCon, which is two. A test
    ''' that reads only the first character therefore cannot tell subtotal from shipping: "ST" and
    ''' "S" both begin with S.
    ''' </summary>
    Public Const ItemLogicalTypeShippingCon As String = "S"
    Public Const ItemLogicalTypeOtherCon As String = "O"
    Public Const ItemLogicalTypeTaxCon As String = "T"
    Public Const ItemLogicalTypeFeesCon As String = "F"
    Public Const ItemLogicalTypeDiscCon As String = "D"
    Public Const ItemLogicalTypePaymentCon As String = "P"
    Public Const ItemLogicalTypeSubTotalCon As String = "ST"
    Public ItemOverageDesc2 As String
    Public ItemShortageDesc2 As String
    Public SkipName As String
    Public SkipOrder As String
    Public ThisStoreVersion As String
    ''' <summary>
    ''' StoreFeesNamesAR, StoreFeesDescAR and the three Short index arrays are parallel, with
    ''' StoreFeesNdx as the shared position. Because StoreFeesNdx is a Short, it tops out at 32,767.
    ''' </summary>
    Public StoreFeesNamesAR() As String
    Public StoreFeesDescAR() As String
    Public StoreFeesPgmNdxAR() As Short
    Public StoreFeesOthNdxAR() As Short
    Public StoreFeesFldNdxAR() As Short
    Public StoreFeesNdx As Short
    ''' <summary>
    ''' These are three choices for the SKU check. A Short that has never been assigned holds 0,
    ''' which equals optSKUCheckDefaultEn, so an unset choice behaves as the default.
    ''' </summary>
    Public Const optSKUCheckDefaultEn As Short = 0
    Public Const optSKUCheckAlwaysEn As Short = 1
    Public Const optSKUCheckNeverEn As Short = 2
    Public Const MaxNoOfStoresTheoreticalCon As Short = 20
    Public TrnsType As String
    Public AddressTypeIdsAR() As String
    Public AddressTypeIdsNdx As Integer
    Public DBCustID As String
    Public Const XMLConverterEXE As String = "XMLConverter.exe"
    Public Const XMLConverterMinLevelCon As String = "1.0.0.1"
    Public WebDownTimerQuitDbl As Double
    ''' <summary>
    ''' Being a Const, this value is fixed when the program is compiled. Every branch that tests it
    ''' always takes the same path until the constant is changed and the program is rebuilt.
    ''' </summary>
    Public Const bQBOthersNotSupported As Boolean = True
    ''' <summary>
    ''' QBOtherNNInd is the leading text of the four --Other indicators that follow. A starts-with
    ''' test against it matches all of them, while an equality test against it matches none of them.
    ''' </summary>
    Public Const QBOtherNNInd As String = "--Other"
    Public Const QBOtherInd As String = "--Other--"
    Public Const QBOther1Ind As String = "--Other1--"
    Public Const QBOther2Ind As String = "--Other2--"
    Public Const QBOther3Ind As String = "--Other3--"
    ''' <summary>
    ''' Both type codes are negative, so neither can equal a zero-based list or array position. That
    ''' lets them share a variable with ordinary type indexes without being mistaken for one.
    ''' </summary>
    Public Const WriteOffTypeCon As Short = -994
    Public Const PaymentTypeCon As Short = -888

    Public PSWD As String
    Public ThisDBProductID As String

    ''' <summary>
    ''' Each record list is paired with a Short counter, so the counter cannot go past 32,767. With
    ''' integer overflow checks on, which is the VB default, the next increment raises an overflow
    ''' error.
    ''' </summary>
    Public RecThisOrdNdx As Short, RecsThisOrderAR() As String
    Public RecsAllOrdersNdx As Short, RecsAllOrdersAR() As String
    Public QtyFactorDbl As Double
    Public ItemCustomizationDoneOnItem As Boolean
    Public ItemSuffixesAR() As String 'used to hold suffixes already used
    ' Create list for all the objects we'll need for each form'
    Public cboStatusAsType As List(Of System.Windows.Forms.ComboBox)
    ''' <summary>
    ''' Each List here and the Collection beside it hold controls for the same purpose. A List
    ''' counts from 0, but a VB Collection counts from 1. If both hold the same controls in the same
    ''' order, the third control is list item 2 and collection item 3.
    ''' </summary>
    Public cboStatusAsTypeCol As Collection
    Public txtOrderStatusCodesAs As List(Of System.Windows.Forms.TextBox)
    Public txtOrderStatusCodesAsCol As Collection
    Public chksStatusDelType As List(Of System.Windows.Forms.ComboBox)
    Public chksStatusDelTypeCol As Collection

    ' create list for other variables'
    Public StoreUserVerifiedAR() As Boolean
    ''' <summary>
    ''' A two-dimensional String array. ReDim Preserve can only change its last dimension, so
    ''' growing the first dimension loses the existing contents.
    ''' </summary>
    Public ItemSyncSKUSAR(,) As String
    Public MyCustFound As Boolean
    'Created code to check if we have Certificate installed. if the cert is not installed we will not try to connect - Provided error message to open up Instructions - Support file was addedd to ASPX'
    Public Const QBPOSAuthCert As String = "QuickBooks Desktop Point of Sale - Application Certificate"
    Public ShippingRecCntLngAR() As Integer
    Public ShipperFileNosAR() As Short

    ''' <summary>
    ''' OrderIDAR, OrderIDImportedAR and OrderIDTxnIDAR are parallel by position, with OrderIDNdx as
    ''' the shared position. An order's imported flag and transaction ID sit at the same index as
    ''' its order ID.
    ''' </summary>
    Public OrderIDNdx As Integer, OrderIDAR() As String
    Public OrderIDImportedAR() As Boolean
    Public OrderIDTxnIDAR() As String
    ''' <summary>
    ''' The three sync arrays form their own parallel set. Their position is OrderIDSyncNdx, a Long,
    ''' and is counted separately from OrderIDNdx.
    ''' </summary>
    Public OrderIDSyncAR() As String, OrderIDSyncTxnIDAR() As String, OrderIDSyncEditSequenceAR() As String, OrderIDSyncNdx As Long

    ''' <summary>
    ''' FormStores, frmStores, FormQBCompany, FormMain, frmSplash and FormSplash are all typed
    ''' frmMain but are separate variables. Each may point to a different instance or to the same
    ''' one, and assigning one never updates the others.
    ''' </summary>
    Public FormStores As frmMain 'Settings hold on to different variables.  So this is different from the other 'forms
    Public frmStores As frmMain
    Public FormSpecial As frmSpecial
    ''' <summary>
    ''' VB names ignore case, but this name is spelled differently from FormChannelAdvisorLinker
    ''' further down. The two are therefore distinct variables of the same form type, and each has
    ''' to be assigned on its own.
    ''' </summary>
    Public formChannelAdvsiorLinker As frmChannelAdvisorLinker
    Public FormQBCompany As frmMain
    Public FormWebDownload As frmWebDownLoad
    Public FormWebUpload As frmWebUpload
    Public FormWebRemote As frmWebRemote
    Public FormMain As frmMain
    Public FormAbout As frmAbout
    Public FormCartDefaults As frmSettings
    Public FormStoresAdvanced As frmStoresAdvanced
    Public FormStoreControls As frmStoreControls
    Public FormChannelAdvisorLinker As frmChannelAdvisorLinker
    Public FormSettingsBase As frmSettingsBase
    Public FormSettings As frmSettings
    Public FormProductUpdate As frmProductUpdate 'tab3dCartProductUpdate
    Public FormInventorySites As frmInventorySites
    Public FormQBPOSStoresToSites As frmQBPOSStoresToSites
    Public frmSplash As frmMain 'frmSplash
    Public FormSplash As frmMain 'Settings hold on to different variables.  So this is different from the other 'forms
    Public FormCustomFlds As frmCustomFlds
    Public Const XMLSoap2tdtMinLvl As String = "0001.0000.0000.0019"
    Public Const XMLSoap2tdt As String = "XMLSoap2tdt.exe"
    Public Const XMLSoap2tdtNPMinLvl As String = "0001.0000.0000.0022"
    Public Const XMLSoap2tdtNP As String = "XMLSoap2tdtNP.exe"
    ''' <summary>
    ''' This plain dotted form has the same parts as XMLSoap2tdtNPMinLvl, not XMLSoap2tdtMinLvl.
    ''' Unlike the padded forms, it cannot be ordered correctly by a plain text comparison.
    ''' </summary>
    Public Const XMLSoap2tdtMinLvlPlain As String = "1.0.0.22"
    Public Const ClosedIfPaidInd As String = "--Closed If Paid--{"
    ''' <summary>
    ''' The marker values here begin with the IndUseCon prefix "--". That keeps them apart from
    ''' ordinary store data, which rarely begins with two hyphens.
    ''' </summary>
    Public Const IgnoreInd As String = "--IGNORE--"
    Public Const SkipRecordInd As String = "--SkipRecord--"
    Public IsPaid As Boolean
    Public FileNamesFFn As String
    Public RecurringID As String
    Public TheCustID As String
    Public DoingDBReset As Boolean
    Public LorveTorStatus As String, LorveTorStatusAR() As String
    Public Const LorveTorStatusCon As String = "LorveTorStatus"
    Public Const OldInvoiceCon As String = "OLDINVOICE"
    Public Const LorveTorCid As String = "LorveTorCid"
    Public Const LorveTorTid As String = "LorveTorTid"
    ''' <summary>
    ''' This is a one-character delimiter. Splitting "a,b,c" on it gives three entries, and an empty
    ''' position between two commas still counts as an entry.
    ''' </summary>
    Public Const AaaTeXIDDlm As String = ","
    Public Const NotesInd As String = "--Notes--"
    Public Const AccntNoInd As String = "--Account No.--"
    Public Const FOBInd As String = "--FOB--"
    Public Const PONumInd As String = "--PONum--"
    Public Const MemoInd As String = "--Memo--"
    Public Const AuthKeyNoOf As Short = 21
    Public Const RC4Con As String = "RC4"
    Public Const AuthFile As String = "extra.dat"
    Public Const AuthMyKeyLenOld As Short = 1129
    Public Const AuthMyKeyLenNew As Short = 3203
    ''' <summary>
    ''' AuthMyKeyLen equals AuthMyKeyLenNew, 3203, rather than AuthMyKeyLenOld, 1129. Code that
    ''' sizes or checks a key by AuthMyKeyLen therefore expects the longer form.
    ''' </summary>
    Public Const AuthMyKeyLen As Short = 3203
    Public Const RC4KeyLen As Short = 30
    Public Const rc4key As String = "REPLACE_WITH_30_CHAR_RC4_KEY__" 'this is used only to code/decode, it is not the key for extra.dat itself
    ''' <summary>
    ''' An entry in this Date array that was never assigned holds Date.MinValue. Comparing against
    ''' that value is a way to tell an empty slot from one that was set.
    ''' </summary>
    Public CAdtpTargetFrom() As Date
    ''' <summary>
    ''' The Lines...Horizontal values are Short counts and positions that describe one layout
    ''' together. A start, count and offset set for one layout remain until the next layout
    ''' overwrites them.
    ''' </summary>
    Public LinesHorizonalStart As Short
    Public LinesHorizontalCnt As Short
    Public LinesHorizonalFldsCnt As Short
    Public LinesHorizonalEnd As Short
    Public LinesHorizontalOffset As Short
    Public HorizontalIsJustItem As Boolean
    Public LinesHorFldsStr As String
    Public SizeNamesAR() As String
    Public AttrNamesAR() As String

    ''' <summary>
    ''' Each constant is a position in one checked list, running from 0 to 33.
    ''' lstOptsStoresAdvOptionsAsItemsEn and lstOptsStoreAdvAtrAsItemsEn both equal 5, so they read
    ''' the same check.
    ''' </summary>
    Public Const lstOptsStoresAdvAddOptionToItemEn As Short = 0
    Public Const lstOptsStoresAdvDontGetSizeAttributeEn As Short = 1
    Public Const lstOptsStoresAdvAddSAToItemNmEn As Short = 2
    Public Const lstOptsStoreAdvUseReplaceSAInItemSAEn As Short = 3
    Public Const lstOptsStoreAdvUseOrigSAInItemNmEn As Short = 4
    Public Const lstOptsStoresAdvOptionsAsItemsEn As Short = 5
    Public Const lstOptsStoreAdvAtrAsItemsEn As Short = 5
    Public Const lstOptsStoresAdvSAMustBeInRepEn As Short = 6
    Public Const lstOptsStoresAdvReverseSAInITEMEn As Short = 7
    Public Const lstOptsStoresAdvReverseSAInOPTIONSEn As Short = 8
    Public Const lstOptsStoreAdvUseDoneCtlEn As Short = 9
    Public Const lstOptsStoreAdvUseDualFlaggingEn As Short = 10
    Public Const lstOptsStoreAdvFlagEvenIfErrEn As Short = 11
    Public Const lstOptsStoreAdvDontFlagIfIgnoredEn As Short = 12
    Public Const lstOptsStoreAdvIgnoreTaxMsgEn As Short = 13
    Public Const lstOptsStoreAdvDontGetCostEn As Short = 14
    Public Const lstOptsDoSkusEn As Short = 15 'not currently used -- may not ever be used'
    Public Const lstOptsStoreAdvCopyPrevEn As Short = 16
    Public Const lstOptsStoreAdvGetAttrEn As Short = 17
    Public Const lstOptsStoreAdvUseDiscountItem As Short = 18
    Public Const lstOptsStoreAdvTaxIDInItemEn As Short = 19
    Public Const lstOptsStoreAdvTaxIDInDescEn As Short = 20
    Public Const lstOptsStoreAdvTaxIDInDBTypeEn As Short = 21
    Public Const lstOptsStoreAdvShipIDInItemEn As Short = 22
    Public Const lstOptsStoreAdvShipIDInDescEn As Short = 23
    Public Const lstOptsStoreAdvShipIDInDBTypeEn As Short = 24
    Public Const lstOptsStoreAdvDiscountIDInItemEn As Short = 25
    Public Const lstOptsStoreAdvDiscountIDInDescEn As Short = 26
    Public Const lstOptsStoreAdvDiscountIDInDBTypeEn As Short = 27
    Public Const lstOptsStoreAdvPaymentIDInItemEn As Short = 28
    Public Const lstOptsStoreAdvPaymentIDInDescEn As Short = 29
    Public Const lstOptsStoreAdvPaymentIDInDBTypeEn As Short = 30
    Public Const lstOptsStoreAdvLookUpSalesReceiptQtyEn As Short = 31
    Public Const lstOptsStoreAdvDONTLookupCustomerEn As Short = 32
    Public Const lstOptsStoreAdvTake1stItemEn As Short = 33
    ''' <summary>
    ''' The lstOptsAddtl positions restart at 0 because they index a separate list. Using one with
    ''' the wrong list reads another option: position 3 here is lstOptsAddtlOptsAsItemsEn, but in
    ''' the advanced list 3 is lstOptsStoreAdvUseReplaceSAInItemSAEn.
    ''' </summary>
    Public Const lstOptsAddtlSettingsForceDateEn As Short = 0
    Public Const lstOptsAddtlOptsDONTDoFlaggingOnStatusCodesEn As Short = 1
    Public Const lstOptsAddtlSettingsDontUseCheckNoAsTenderTypeEn As Short = 2
    Public Const lstOptsAddtlOptsAsItemsEn As Short = 3
    Public Const lstOptsAddtlOptsIgnoreTruncMsgsEn As Short = 4
    Public Const lstOptsAddtlCheckUPCLenEn As Short = 5
    Public DBReplaceCharsAR() As String

    Public DBOptsMaxFieldsAR() As Short
    ''' <summary>
    ''' UpLoadSQLAR is filled and read up to SQLNdx. As a Short, that index caps the number of
    ''' queued statements at 32,767.
    ''' </summary>
    Public SQLNdx As Short, UpLoadSQLAR() As String

    Public Const ShowFilesCon As String = "<==Show Files and hide status/download controls"
    Public Const ShowStatusCon As String = "<==Show Status and hide file controls"
    Public Const ItemChangedDoneInd As String = "~~~"
    '''---quick pull of items that changed in QBPOS---'''
    Public ThisItemChangedNdx As Long
    ''' <summary>
    ''' These ItemChanged arrays, with the ones on the next lines, are parallel, with ItemChangedNdx
    ''' as the shared count. Entry i of each describes the same item, so all of them must be resized
    ''' and filled together.
    ''' </summary>
    Public ItemChangedNdx As Long, ItemChangedNameAR() As String, ItemChangedListIDAR() As String, ItemChangedItemNoAR() As String, ItemChangedDesc1AR() As String, ItemChangedDesc2AR() As String, ItemChangedALUAR() As String, ItemChangedUPCAR() As String, ItemChangedDBIDAR() As String 'this is the number in front that cart uses.. like 1000000 _ or like 100000 or like 645000000
    Public ItemChangedSizeAR() As String, ItemChangedAttrbAR() As String, ItemChangedPriceStrAR() As String
    Public ItemChangedSKUAR() As String, ItemChangedVendorCodeAR() As String, ItemChangedVendorCompanyAR() As String, ItemChangedVendorListIDAR() As String, ItemChangedCustomFlds(,) As String, ItemChangedProductIdThisStoreAR() As String
    Public ItemChangedDeptCodeAR() As String
    ''' <summary>
    ''' The quantities are Doubles, so fractional amounts survive. ItemChangeQtyAvailAllStoresAR is
    ''' two-dimensional and holds one more axis than its one-dimensional neighbours, so it is
    ''' resized separately.
    ''' </summary>
    Public ItemChangedQtyOnHandAR() As Double, ItemChangedQtyOnPOAR() As Double, ItemChangedQtyOnSOAR() As Double, ItemChangedQtyOnPendingOrderAR() As Double, ItemChangedQtyAvailAR() As Double, ItemChangedQtyChangedNotUsedAR() As Double, ItemChangedExclQtyDblAR() As Double, ItemChangedQtyOnHandNotExclAR() As Double, ItemChangedQtyAvailNotExclAR() As Double, ItemChangeQtyOhAllStoresAR() As Double, ItemChangeQtyAvailAllStoresAR(,) As Double

    ''' <summary>
    ''' The Boolean flags start False for every new slot, so an item counts as not done and not yet
    ''' queried until code sets the flag.
    ''' </summary>
    Public ItemChangedXPtrAR() As Integer, ItemChangedDoneBolAR() As Boolean, ItemChangedAlreadyQueriedBolAR() As Boolean
    ''' <summary>
    ''' This list holds inventory item results of the interop type. Its entries come straight from
    ''' the point-of-sale interface rather than from the parallel ItemChanged arrays above.
    ''' </summary>
    Public ItemRetChangedListOf As List(Of Interop.qbposfc4.IItemInventoryRet)
    Public AppFrameWorkOn As Boolean
    Public Const txtTimeDiffStoreEn As Short = 0
    ''' <summary>
    ''' txtTimeDiffGMTEn has the same value, 20, as MaxNoOfStoresTheoreticalCon. txtTimeDiffStoreEn
    ''' is 0.
    ''' </summary>
    Public Const txtTimeDiffGMTEn As Short = 20


    Public Trns1StFlds() As String


    Public OutWebCntLng As Integer
    Public WebHaveSome As Boolean
    ''' <summary>
    ''' Because this is a Date field, a download that has not started yet leaves it at
    ''' Date.MinValue.
    ''' </summary>
    Public WebDownLoadStartDtTm As Date 'time that the download process was started'
    '''---PRODUCTS---'''
    Public ParentItemGlobalOrTypeStr As String
    Public ParentItemGlobal As String
    Public ParentItemGlobalListID As String
    Public ParentItemGlobalOrTypeCodeStr As String
    Public ParentItemGlobalOrType As Interop.qbposfc4.ENItemType
    Public ParentItemGlobalItemXPtr As Integer 'really just index Number'
    ''''stores info for adding to picks table'''
    Public PicksQtyThisOrderLngAR() As Integer
    ''' <summary>
    ''' The Picks arrays are parallel, with PicksNdx as the count. The Temp arrays on the next lines
    ''' mirror them with their own count, PicksTempNdx, so the two sets can differ in length.
    ''' </summary>
    Public PicksItemThisOrderAR() As String, PicksPtrToItemXAR() As Integer, PicksVendorOrderAR() As String, PicksNdx As Integer
    Public PicksQtyThisOrderLngTempAR() As Integer
    Public PicksItemThisOrderTempAR() As String, PicksPtrToItemXTempAR() As Integer, PicksVendorOrderTempAR() As String
    Public PicksTempNdx As Integer
    Public DescOrig As String

    ''' ---Transaction File option---'''
    Public Const optPickFTypeTxtEn As Short = 0
    Public Const optPickFTypeCSVEn As Short = 1
    Public Const optPickFTypeTSVEn As Short = 2
    Public Const TransDblsWeightEn As Short = 0
    ''' <summary>
    ''' TransDblsWeightEn and TransDblsMaxEn are both 0, so the weight is also the highest named
    ''' slot. ReDim TransDblsAR(TransDblsMaxEn) gives exactly one element.
    ''' </summary>
    Public Const TransDblsMaxEn As Short = 0
    Public TransDblsAR() As Double
    Public ItemRepRec1 As String
    ' Create Groups of Import - Customers, Orders, Items'
    'Create an array of Groups'
    Public Const ImpResTrnsEn As Short = 0
    Public Const ImpResCustEn As Short = 1
    Public Const ImpResItemEn As Short = 2
    Public Const ImpResOtherEn As Short = 3
    ''' <summary>
    ''' DBsNamesAR and DBsAliasAR pair a name with an alias at the same position. DBAliasNdx is the
    ''' Short position shared by the pair.
    ''' </summary>
    Public DBsNamesAR() As String
    Public DBsAliasAR() As String
    Public DBAliasNdx As Short

    ''' Spec Is Entered in Spec()'''
    Public ThisSpecNdx As Short
    Public SpecFutureAmtsDbl As Double, SpecTaxAmtDbl As Double, SpecLineAmtNewDbl As Double, Spec1StItemAmtDbl As Double

    ''' <summary>
    ''' The shipping total is kept twice, as a Double and as text. Updating one does not update the
    ''' other.
    ''' </summary>
    Public dTotalShipping As Double, sShippingAmt As String

    Public CFTrnsAR() As String, CFData1PerLineAR() As String, CFLine1PerNdx As String, CFLineDataPOsAR() As String, CFLineDataNdx As Short
    Public ThisShipperNdx As Short
    Public UseItem As String, UseItemType As String
    ''' <summary>
    ''' Only positions up to PaymentMethodDontNdx in PaymentMethodsDontPayAR count as filled.
    ''' </summary>
    Public PaymentMethodsDontPayAR() As String, PaymentMethodDontNdx As Short

    ''' Set up variables for Shippers'''
    Public Const TabShpStampsComEn As Short = 0
    Public Const TabShpUPSWorldShipEn As Short = 1
    Public Const TabShpUPSWebEn As Short = 2
    Public Const TabShpFedExEn As Short = 3
    ''' <summary>
    ''' The shipper tab positions run 0 to 3 and then jump to 11, so positions 4 to 10 have no named
    ''' constant here.
    ''' </summary>
    Public Const TabShpInternalEn As Short = 11

    'Added code to use Product Options.  Added two new field names in Database for Search and filtering.  Added two new Database Table names to TempFields.  These fields will manually be added in 3DCart. _
    'These fields should not be changed by the user once they are created because we will need to ensure that the field name assigned is the same name used by VelmeLor. _
    'Added Supplier fields'
    Public DBTABNameProductOptionVariants As String
    Public DBTABNameProductOptionsDesc As String
    Public DBNameProductOptionVariantID As String 'for retrieval'
    Public DBNameProductOptionID As String
    Public DBTABNameSuppliers As String 'added in 1.1.2.1, not actually used yet, this is a planned feature
    Public DBNameSuppliersID As String ' added in 1.1.2.1, not actually used yet, this is a planned feature

    Public Const CustSyveLix As String = "Northfield Golf Supply, LLC"
    Public Const CustWelririxWheel As String = "Riverbend Carriage Works"
    Public SpecialProcess As String ' holds a flag that we are doing something special like just download product. If so, no _
    ' need to get orders (or indeed to start order number at 1 or anything. no part of this app runs if Splash is already running. It will know if it did last time. _
    ' even if we exit the program and restart it. Is set when Splash is closed and when DL products button is pressed. It is just a label on Main.
    Public dTotalOrderAmt As Double ' for special situations (the "Grab" button. We want to show the total even though we are not importing it.
    Public UseSysFileBol As Boolean ' Should we use System File Name to help name the Files?
    Public SysFileDLM As String  ' may be only used if very old version.

    ''' <summary>
    ''' VB strings have no backslash escapes, so this value is three literal characters (backslash,
    ''' n, backslash) and not a line break.
    ''' </summary>
    Public Const WebNL As String = "\n\" ' used as NL signifier on web (cart) for notes and items fields which will be read back as html in FF.

    'For cases where the Target Field is a PickList and the Options are set (see Special Cases like "Payment Method'
    Public bClipBoardDisabled As Boolean
    Public OrderIDCnt As Short
    ''' <summary>
    ''' Declared with no As clause, this field is typed Object. Member calls on it are late-bound
    ''' and are resolved only at run time.
    ''' </summary>
    Public ThisTransRet 'Returns from the QBPOS Service
    Public OrigFtype As String
    Public fType As String 'We temporarly assign CartType to it so there is no distruction in this routine
    Public OrigFFn As String
    Public CartDownloadType As String ' used to collect a download.. devolved from FillFormWhichStore
    ''' <summary>
    ''' The download-type codes differ in length. "XS" and "X" share a first letter, so a
    ''' one-character test cannot separate XML from XMLSoap, and "API" is three characters.
    ''' </summary>
    Public Const CartDownloadTypeFile As String = "F"
    Public Const CartDownloadTypeWeb As String = "W"
    Public Const CartDownloadTypeODBC As String = "O"
    Public Const CartDownloadTypeXML As String = "X"
    Public Const CartDownloadTypeXMLSoap As String = "XS" 'none of our standard carts use XMLSoap any longer. Formerly used in ECommerceTemplates and ChannelAdvisors.
    Public Const CartDownloadTypeAPI As String = "API"
    Public RefNoBaseLng As Integer
    Public bItemIsSalesTax As Boolean
    Public bItemIsSalesTaxGroup As Boolean
    Public Const txtWordsConfigurationsEn As Short = 0
    ''' <summary>
    ''' XML predefines only five entities (amp, lt, gt, quot and apos). This token is therefore
    ''' plain text to an XML reader, and it turns back into a tab only where code replaces it.
    ''' </summary>
    Public Const XMLTabReplaceChar As String = "&tab;"
    Public PurchaseOrderNNN As Short ' holds number of current purchase order record
    Public TimerFunctionReturn As String
    Public LastAmtStr As String
    Public ThisPO2BIndex As Short
    Public GiftMsg As String
    Public useItemDiscount As String 'item used for Discount
    Public ThisCompanyNdx As Short
    Public ThisCompanyForm As Windows.Forms.Form ' set to formSettingsBase Form while the process is running
    Public DiscountUseItemAmtDbl As Double
    Public DidShipAppend As Boolean
    '''from FM'''

    Public DBDateTimeNm As String
    Public sDocNum As String 'was Global
    Public ThisCustomerListID As String
    Public ThisCustomerEditSequence As String
    Public ThisItemListID As String
    ''' <summary>
    ''' ThisItemNo is an Integer, while many of the other positions in this module are Short.
    ''' </summary>
    Public ThisItemNo As Integer
    Public ThisCustomerQueriedBol As Boolean
    Public StdWebExitStrAR() As String
    '''--- WB Ptr Variables
    Public WBVis As Boolean
    Public WBfrmVis As Boolean
    ''' <summary>
    ''' The saved top and left positions are Short, which holds values up to 32,767 pixels.
    ''' </summary>
    Public OrigTopFrmMain As Short
    Public OrigLeftFrmMain As Short
    Public OrigTopFrmWebDownload As Short
    Public OrigLeftFrmWebDownload As Short

    'AccntBase
    Public ARAccnt As String, ThisARAccnt As String, ThisARAccntListID As String
    Public sTrackingNo As String
    Public CurrDateYYYYMMYY As String
    ''' <summary>
    ''' TxnIDAddedAR and TxnEditSequenceAddedAR are parallel, with TxnAddedNdx as the Short count.
    ''' An ID and its edit sequence always share a position.
    ''' </summary>
    Public TxnIDAddedAR() As String, TxnEditSequenceAddedAR() As String, TxnAddedNdx As Short
    Public SaveOrderID As String 'This is only used for the zzAddtl item in OrderID
    Public ShipMethodAfterWgt As String, ShipMethodFromCart As String, ShipMethodAfterLU As String
    ''' <summary>
    ''' These five choices pair with the ship-method text fields above: FromCart goes with
    ''' ShipMethodFromCart, AfterRemoveWgt with ShipMethodAfterWgt, and AfterLU with
    ''' ShipMethodAfterLU.
    ''' </summary>
    Public Const optShipMethodAsItemSameAsEn As Short = 0
    Public Const optShipMethodAsItemFromCartEn As Short = 1
    Public Const optShipMethodAsItemAfterRemoveWgtEn As Short = 2
    Public Const optShipMethodAsItemAfterLUEn As Short = 3
    Public Const optShipMethodAsItemRepTabEn As Short = 4
    ''' <summary>
    ''' These three flags are independent Booleans, so a poll can be marked running while all
    ''' downloads are also marked running.
    ''' </summary>
    Public bDoingAllDownloads As Boolean
    Public DoingPollNowBol As Boolean
    Public PollingIsOn As Boolean
    Public UseShipMethodItem As String
    ' help with polling'
    Public NextPollTime As Date, LastPollTime As Date
    ''' <summary>
    ''' Interval counts in milliseconds are Integers, whose maximum is 2,147,483,647 ms, about
    ''' 35,791 minutes or 24.8 days. For example, 5 minutes times 60,000 gives 300,000 ms, but any
    ''' minute count above 35,791 overflows when converted.
    ''' </summary>
    Public lngPollIntervalToGoMS As Integer
    Public lngPollIntervalMS As Integer
    Public lngPollIntervalToGoMins As Integer, lngPollIntervalMins As Integer

    Public Const DownloadItemsCon As String = "DownloadItems" 'tab3d Cart Product Download
    ''' <summary>
    ''' Custom-field limits differ by entity type: 5 for items and 15 for customers.
    ''' </summary>
    Public Const CFItemsMaxEn As Short = 5 '3dCart CustomField
    Public Const CFCustomersMax As Short = 15
    ''' <summary>
    ''' OrderIDStrAR is filled up to ordIDndx, which is a Short, so at most 32,767 order IDs are
    ''' counted.
    ''' </summary>
    Public OrderIDStrAR() As String, ordIDndx As Short '3dCart

    Public AnyErrsThisTransBol As Boolean '3dCart Trans
    Public SQLStringFileErr As String, SQLStringFileOK As String, SQLStringTransOK As String, SQLStringTransErr As String, SQLReset As String 'not Global
    ''' <summary>
    ''' The four SQL arrays split statements by outcome, with success and error kept apart for both
    ''' transactions and files.
    ''' </summary>
    Public SQLStringTransOKAR() As String, SQLStringFileOKAR() As String, SQLStringTransErrAR() As String, SQLStringFileErrAR() As String '3dCart
    Public bOrderPosDelPrev As Boolean

    'OrderStatus
    Public sOrderStatusAsAR(,) As String
    Public OrderIDStr As String
    Public OrderRealIDStr As String
    Public OrderNoStr As String
    ''' <summary>
    ''' ThisStoreNdx and ThisStoreRelatedToNdx are Short store positions. An unset one reads as 0,
    ''' the first store.
    ''' </summary>
    Public ThisStoreNdx As Short
    Public ThisStoreRelatedToNdx As Short
    ' After validating user has credentials to open tab... Go to appropriate Tab and focus on assigned control''' (added because of version upgrade instruction change. 1.0.0.3)'
    Public GoToTab As Short
    Public GoToCtl As Windows.Forms.Control
    Public Const updownsFldNoEn As Short = 8

    ''' <summary>
    ''' Both tax choice sets use the same numbers for the same meanings: 0 is the default, 1 on, 2
    ''' off, 3 billing, 4 shipping and 6 if collected. The plain set has no 5 or 7.
    ''' </summary>
    Public Const ChksCustTaxesQBDefaultEn As Short = 0
    Public Const ChksCustTaxesOnEn As Short = 1
    Public Const ChksCustTaxesOffEn As Short = 2
    Public Const ChksCustTaxesBillingEn As Short = 3
    Public Const ChksCustTaxesShippingEn As Short = 4
    Public Const ChksCustTaxesBillOrShipEn As Short = 5
    Public Const ChksCustTaxesIfCollectedEn As Short = 6
    Public Const ChksCustTaxesIfCollectedNotEn As Short = 7

    Public Const ChksTaxesQBEn As Short = 0
    Public Const ChksTaxesOnEn As Short = 1
    Public Const ChksTaxesOffEn As Short = 2
    Public Const ChksTaxesBillingEn As Short = 3
    Public Const ChksTaxesShippingEn As Short = 4
    Public Const ChksTaxesIfCollectedEn As Short = 6
    Public OptsTaxesAR() As Boolean 'index by col
    'enum replacemtn
    Public Const chksFee0En As Short = 0
    Public Const chksFree2En As Short = 2
    Public Const chksUseFileForDeletesEn As Short = 3
    Public Const chksUseCartShipMasItemEn As Short = 4
    Public Const chksNameRemoveColonEn As Short = 8
    Public Const chksDontUseIncludedElementsEn As Short = 5
    ''' <summary>
    ''' Several groups here each start at 0, but each indexes a different control array. The values
    ''' are alike only by number.
    ''' </summary>
    Public Const lblsPollTimeEn As Short = 0
    Public Const chkSFreeEn As Short = 0
    Public Const chkSUseOldGetRecEn As Short = 1
    Public Const txtsFieldDlmEn As Short = 0
    Public Const cboItemNameIfBlankEn As Short = 0
    Public Const cboItemNameIfUnknownEn As Short = 1
    Public bPrefAddedFlds As Boolean
    Public bPrefAddedNxtFlds As Boolean
    ''' <summary>
    ''' These expired-card choices share names with the error levels further down but not their
    ''' values. Error is 1 here and 9 there, so one set cannot stand in for the other without
    ''' conversion.
    ''' </summary>
    Public Const optCCExpiredErrNoneEn As Short = 0
    Public Const optCCExpiredErrErrorEn As Short = 1
    Public Const optCCExpiredErrWarningEn As Short = 2
    Public Const optCCExpiredErrInfoEn As Short = 3

    ''' <summary>
    ''' Five points for running a list query, numbered 0 to 4. 0 means none.
    ''' </summary>
    Public Const chkListQNoneEn As Short = 0
    Public Const chkListQAfterDataExtAddEn As Short = 1
    Public Const chkListQAfterDataExtModEn As Short = 2
    Public Const chkListQAfterAllDataExtsEn As Short = 3
    Public Const chkListQBeforeModEn As Short = 4

    Public Const optCFUpdateNoneEn As Short = 0 'Customer Tab
    Public Const optCFUpdateTrnsEn As Short = 1
    Public Const optCFUpdateEntityEn As Short = 2

    '''Customer Tab Related Variables'''
    Public iXi As Object
    Public useMapName As String

    '''Business Rules Fields'''
    Public Const DebEdit As Boolean = False
    Public Const DebListID As Boolean = False
    Public Const TemplateDLMCon As String = "  -   |" ' for use by the template --
    ''' <summary>
    ''' DebESAr and DebListIDAr are parallel, with iDebNdx as their Short position.
    ''' </summary>
    Public DebESAr() As String
    Public DebListIDAr() As String
    Public iDebNdx As Short
    Public iTrialDaysLeft As Short
    Public bAccountPermissionsErr As Boolean
    Public bDownloadItemsOnly As Boolean
    Public NotDoingQB As Boolean
    Public dTransTaxFromQB As Double
    Public sTransTaxFromQB As String

    ' enum can not be put in as a Enum due to conversion so Global Constant is being used instead
    Public DoingTrnsFull As String
    Public DoingTrns As String
    Public DoingTrnsFormChar As String
    Public DoingTrnsNdx As Short
    Public Const InvoiceEn As Short = 0
    Public Const SalesReceiptEn As Short = 1
    Public Const SalesOrderEn As Short = 2
    Public Const EstimateEn As Short = 3
    Public Const PurchaseOrderEn As Short = 4

    ''' <summary>
    ''' MyCustAR, MyCustLevelAR, MyCountryAR and MyQBOEAR are parallel by position.
    ''' </summary>
    Public MyCustAR() As String, MyCustLevelAR() As String, MyCountryAR() As String, MyQBOEAR() As Boolean, MyCommand As String
    '''ClipboardAux.vb'''

    Public HdrRec As String
    Public TheRec As String
    Public bDoingRestart As Boolean
    Public UsePaymentAmtStr As String ' Make it the same as used in Amazon and Amazon api download
    '''Interchange'''
    Public MyCustOptions() As String
    Public Const AllInd As String = "---ALL---"
    Public Const UsePreferedVendorInd As String = "--- Use Prefered Vendor --" '{did not fit}
    '   EditType; IndUse; UseCaptioned
    ''' <summary>
    ''' An action setting that begins with this prefix is treated like a blank one by
    ''' ItemComponentSetPrice.
    ''' </summary>
    Public Const IndUseCon As String = "--"
    Public Const IndUseInputData As String = "-- Use Input Data --"
    Public Const IndUseDefault As String = "-- Use Default --"
    Public Const IndBlankOut As String = "-- Blank --"
    '''----error levels'''
    Public Const ErrorLvlEn As Short = 9
    Public Const WarningLvlEn As Short = 6
    Public Const InfoLvlEn As Short = 2
    Public Const CritLvlEn As Short = 10
    Public SkipSPLs As Boolean

    ''' <summary>
    ''' saveAR is filled up to saveNdx. iErrLvl is meant to hold one of the error levels above.
    ''' </summary>
    Public saveAR() As String, saveNdx As Short, Saves As String, iErrLvl As Short
    ''' <summary>
    ''' An Object array, so each symbol entry can hold a value of any type and is late-bound when
    ''' read.
    ''' </summary>
    Public ForeignCurrencySymbolsAR() As Object
    'cart its 'Authorised, Void, Declined' and Import if its "Paid, Partial Refund' `ignore if its Unassigned, Pendiing, Incomplete/no payment, Denied, Failed, Refunded, Voided'
    Public AcceptCodesAR() As String, IgnoreCodesAR() As String, PendingCodesAR() As String, AcceptCodesNdx As Short, IgnoreCodesNdx As Short, PendingCodesNdx As Short
    Public ItemStatusIgnoreAR() As String, ItemStatusIgnNdx As Short
    Public sOrderStatus As String

    Public Const ObvoTiaEIS As String = "ObvoTia"

    Public DoingParseFirst As Boolean, DoingParseSecond As Boolean, LinesAR() As String

    'Miva5
    ' 2 passes are necessary because most stores do not put the varible _
    ' names directly above the variables. Without them we have to guess what they are used for which is too expensive computer time. It _
    ' complicates the code a bit but saves much computer time.
    'There's no field separator used (comma, vertical line, caret, or whatever) because there is none in this cart -- everything is _
    'separated by tags that are built into every order. 

    Public iMapOrderNoNameCol As Short, iMapOrderDateNameCol As Short 'for setting form values
    'TemplateEbaypaypal
    ' the address information cam come out in any order and in rewritten form. The PayPal has separate customer and ship to 

    Public useBAddr1 As String, nxtUseCustNm As String, useSAddr1NotUsedAlwaysNil As String, useCustNm As String
    ''' <summary>
    ''' Positions 0 to 9 have names, but CustomerKeyMaxEn is 12. An array declared with
    ''' CustomerKeyMaxEn as its upper bound has 13 slots, and positions 10 to 12 have no named
    ''' constant.
    ''' </summary>
    Public Const CustomerKeyLNameEn As Short = 0
    Public Const CustomerKeyFNameEn As Short = 1
    Public Const CustomerKeyCompanyEn As Short = 2 ' if company is used forces the Co. name to be sent to QB as the Customer FullName, If both LastName and Co. are present
    Public Const CustomerKeyPhoneEn As Short = 3
    Public Const CustomerKeyPhone2En As Short = 4
    Public Const CustomerKeyPhone3En As Short = 5
    Public Const CustomerKeyPhone4En As Short = 6 ' Still used
    Public Const CustomerKeyNotesEn As Short = 7
    ''' <summary>
    ''' CustomerKeyEmailEn and CustomerKeyTypeEn are Integer constants while the rest are Short.
    ''' Passing them where a Short is expected needs a narrowing conversion.
    ''' </summary>
    Public Const CustomerKeyEmailEn As Integer = 8
    Public Const CustomerKeyTypeEn As Integer = 9
    Public Const CustomerKeyMaxEn As Short = 12


    ''' <summary>
    ''' CustomerKeyNameSetAR and CustomerKeysBolAR are indexed by the CustomerKey constants above.
    ''' </summary>
    Public CustomerKeyNameSetAR() As String
    Public CustomerKeysBolAR() As Boolean

    Public lblMsgCurr As Windows.Forms.Label

    Public sLastOrder As String
    Public Dlm As String
    ''' <summary>
    ''' FileToImportPath and FileToImportFN are the folder and file name parts. FileToImport and
    ''' FileToImportTempFFn hold whole paths, and the per-store arrays hold one entry per store
    ''' position.
    ''' </summary>
    Public FileToImport As String
    Public FileToImportPath As String
    Public FileToImportFN As String
    Public FileToImportTempFFn As String, sLastOrderID As String
    Public FileToImportPerStoreAR() As String
    Public FileToImportForThisStoreAR() As String
    Public rmNdx As Short
    Public sTotalDiscount As String

    ''' <summary>
    ''' VB's own True converts to -1 as a Short, so CShort(True) equals -1, not PVTrue. These
    ''' constants give the 1/0 form explicitly.
    ''' </summary>
    Public Const PVTrue As Short = 1 'This is the equivalent of True
    Public Const PVFalse As Short = 0 '  This is the equivalent of False

    Public CartFileSuffix As String ' used to distinguish multiple databases stored in the same location

    Public CartFilePrefix As String ' used to distinguish multiple databases stored in the same location

    '===Customer Change Form
    Public SaveTemplate As String

    ''' <summary>
    ''' Store-type names join a base name to an indicator that begins with IndCon. For example,
    ''' VolusionFile is Volusion followed by FileInd. Splitting at IndCon recovers the base,
    ''' although splitting FileFTP that way leaves "File " with a trailing space.
    ''' </summary>
    Public Const IndCon As String = "{"
    Public Const EmailInd As String = "{Email}" 'cart
    Public Const ODBCInd As String = "{ODBC}" 'cart'
    Public Const DownloadInd As String = "{Download}" 'cart'
    Public Const APIInd As String = "{API}" 'cart.. separate or under Download??
    Public Const FileInd As String = "{File}" 'cart'
    Public Const SettleInd As String = "{Settlement)" 'cart'
    Public Const File2MergeInd As String = "{File2Merge}" 'cart'
    Public Const XMLInd As String = "{XML}" 'cart
    Public Const FTPind As String = "{FTP}" 'not a cart exactly
    Public Const FileMergeInd As String = "{FileMerge}" 'cart'
    Public Const a3DCart As String = "3DCart" 'cart'
    Public Const a3DCartAPI As String = "3DCart{API}" 'cart'
    Public Const AmericartNotUsed As String = "AmericartNotUsed" 'cart'
    Public Const Amazon As String = "Amazon" 'cart'
    Public Const AmazonAPI As String = "Amazon{API}" 'cart'
    Public Const AmazonSettlement As String = "AmazonSettlement" 'cart'
    Public Const AmazonSettlementAPI As String = "AmazonSettlement{API}" 'cart'
    Public Const AmazonFBA As String = "AmazonFBA" 'cart'
    Public Const AmazonFBAAPI As String = "AmazonFBA{API}" 'cart'
    Public Const Americart As String = "Americart" 'cart'
    Public Const AuthorizeNetEmail As String = "AuthorizeNet{Email}" 'cart'
    Public Const EIS As String = "EIS{ODBC}" 'cart

    Public Const ASPDotNetStoreFront As String = "ASPDotNetStoreFront" 'cart'
    Public Const ASPDotNetStoreFrontODBC As String = "ASPDotNetStoreFront{ODBC}" 'cart'

    Public Const BrightStores As String = "BrightStores" 'cart'
    Public Const Cart32 As String = "Cart32" 'cart'
    Public Const Cart32ODBC As String = "Cart32{ODBC}" 'cart'
    Public Const CartKeeper As String = "CartKeeper" 'cart'
    Public Const CartKeeperODBC As String = "CartKeeper{ODBC}" 'cart'
    Public Const Interchange As String = "Interchange{Download}" 'cart'
    Public Const ChannelAdvisors As String = "ChannelAdvisors" 'cart'
    Public Const ChannelAdvisorsXML As String = "ChannelAdvisors{XML}" 'cart'
    Public Const CSCart As String = "CS-Cart" 'cart'
    Public Const CSCartDownload As String = "CS-Cart{Download}" 'cart'
    Public Const CSCartODBC As String = "CS-Cart{ODBC}" 'cart'
    Public Const CubeCart As String = "CubeCart" 'cart'
    Public Const CubeCartDownload As String = "CubeCart{Download}" 'cart'
    Public Const CubeCartODBC As String = "CubeCart{ODBC}" 'cart'
    Public Const CustomCart As String = "CustomCart" 'cart'
    Public Const CustomCartODBC As String = "CustomCart{ODBC}" 'cart'
    Public Const CustomCartDownload As String = "CustomCart{Download}" 'cart'
    Public Const CustomCartFile As String = "CustomCart{File}" 'cart'
    Public Const CustomCartFile2Merge As String = "CustomCart{File2Merge}" 'cart'
    Public Const CoreXpand As String = "CoreXpand" 'cart
    Public Const CoreXpandFile As String = "CoreXpand{File}" 'cart
    Public Const UberCart As String = "UberCart" 'cart'
    Public Const UberCartODBC As String = "UberCart{ODBC}" 'cart'

    Public Const ECommerceTemplates As String = "ECommerceTemplates" 'cart'
    Public Const ECommerceTemplatesODBC As String = "ECommerceTemplates{ODBC}" 'cart'
    Public Const ECommerceTemplatesDownload As String = "ECommerceTemplates{Download}" 'cart'
    Public Const FileFTP As String = "File {FTP}" 'cart'
    Public Const Kyozou As String = "Kyozou" 'cart'
    ''' <summary>
    ''' Evaluates to "Kyozou{File}" and is compared with CartProfile, not with the combo text.
    ''' </summary>
    Public Const KyozouFile As String = "Kyozou{File}" 'cart'

    Public Const Interspire As String = "Interspire" 'cart'
    Public Const InterspireODBC As String = "Interspire{ODBC}" 'cart'

    Public Const Adobe As String = "Adobe" 'cart'
    Public Const AdobeAPI As String = "Adobe{API}" 'cart'

    Public Const BusinessCatalyst As String = "BusinessCatalyst" 'cart'
    Public Const BusinessCatalystAPI As String = "BusinessCatalyst{API}" 'cart'

    Public Const weltaVio As String = "weltaVio" 'cart'
    Public Const weltaVioAPI As String = "weltaVio{API}" 'cart'

    Public Const WooCommerce As String = "WooCommerce" 'Cart'
    Public Const WooCommerceAPI As String = "WooCommerce{API}" 'cart'

    Public Const Magento As String = "Magento" 'cart'
    Public Const MagentoAPI As String = "Magento{API}" 'cart'

    Public Const Miva5 As String = "Miva5" 'cart'
    Public Const Miva5Download As String = "Miva5{Download}" 'cart'
    Public Const Miva5ODBC As String = "Miva5{ODBC}" 'cart'

    Public Const nsCommerce As String = "nsCommerce" 'cart'
    Public Const nsCommerceAPI As String = "nsCommerce{API}" 'cart'
    Public Const nsCommerceFile As String = "nsCommerce{File}" 'cart'

    Public Const Volusion As String = "Volusion" 'cart'
    Public Const VolusionFile As String = "Volusion{File}" 'cart'
    Public Const VolusionMerge As String = "Volusion{FileMerge}" 'cart'

    Public Const VolusionAPI As String = "Volusion{API}" ' yes, you won't get a {} form ever. They have a Version that sends XML.

    Public Const osCommerce As String = "osCommerce" 'cart'
    Public Const osCommerceODBC As String = "osCommerce{ODBC}" ' a version is out there somewhere but we don't need to support it'

    Public Const PDGCart As String = "PDGCART" 'cart'
    Public Const PDGCommerce As String = "PDGCommerce" 'cart'
    Public Const PDGCommerceODBC As String = "PDGCommerce{ODBC}" 'cart'

    Public Const AceFlex As String = "AceFlex" 'cart'
    Public Const AceFlexODBC As String = "AceFlex{ODBC}" 'cart'

    Public Const ProductCart As String = "ProductCart" 'cart'
    Public Const ProductCartODBC As String = "ProductCart{ODBC}" 'cart'
    Public Const ProductCartAPI As String = "ProductCart{API}" 'cart'

    Public Const PayPal As String = "PayPal" 'cart'
    Public Const PayPalXML As String = "PayPal{XML}" 'cart'
    Public Const PayPalSettlement As String = "PayPal{Settlement)" 'cart'

    Public Const StoreFront As String = "StoreFront" 'cart'
    Public Const StoreFrontDownload As String = "StoreFront{Download}" 'cart'
    Public Const StoreFrontODBC As String = "StoreFront{ODBC}" 'cart

    Public Const Yahoo As String = "Yahoo" 'cart'

    Public Const VirtueMart As String = "VirtueMart" 'cart'
    Public Const VirtueMartODBC As String = "VirtueMart{ODBC}" 'cart'
    Public Const VirtueMartDownload As String = "VirtueMart{Download}" 'cart'

    Public Const VirtualMart As String = "VirtualMart" 'cart'
    Public Const VirtualMartDownload As String = "VirtualMart{Download}" 'cart'
    Public Const VirtualMartODBC As String = "VirtualMart{ODBC}" 'cart'

    Public Const VPASP As String = "VPASP" 'cart'
    Public Const VPASPDownload As String = "VPASP{Download}" 'cart'
    Public Const VPASPODBC As String = "VPASP{ODBC}" 'cart'

    Public Const ZenCart As String = "ZenCart" 'cart'
    Public Const ZenCartODBC As String = "ZenCart{ODBC}" 'cart'

    Public Const HikaShop As String = "Hikashop" 'cart'
    Public Const HikaShopODBC As String = "Hikashop{ODBC}" 'Joomla cart

    Public Const EBay As String = "EBay" 'cart with  no base file we use web download
    Public Const EBayAPI As String = "EBay{API}" ' New eBay API is the way to go because the EBAy data for each order is spread out over 4 downloads, One is a second call to Ebay servor downloadin the ACH number of the check.. so merging without QB POS' help is very hard.
    Public Const Shopify As String = "Shopify" 'cart -- Prepare for alternative here
    Public Const ShopifyFile As String = "Shopify{File}" 'cart
    Public Const ShopifyAPI As String = "Shopify{API}" 'cart API

    Public Const SureDone As String = "SureDone" 'cart with  no base file we use web download
    Public Const SureDoneAPI As String = "SureDone{API}"

    ' these are not considered carts (yet) but they fit nicely into the cc routines
    Public Const CreLoaded As String = "CreLoaded" ' used to get Quick files from QB POS or QB Primary for CreLoaded We can upload directly to QB PoS which gets us around the QB Uploading problems when itemmatching is needed.
    Public Const CreLoadedODBC As String = "CreLoaded{ODBC}" 'not used
    Public Const FreshBooks As String = "FreshBooks" 'does not need data from QB and does not have a combined app
    Public Const FreshBooksXML As String = "FreshBooks{XML}"
    Public Const FillZ As String = "FillZ" 'does not need data from QB and does not have a combined app
    Public Const FillZXML As String = "FillZ{XML}" 'Sept 2013 because of changes coming in format
    Public Const FillZAmazonFile As String = "FillZAmazon{File}" 'used prior to file upload introduced in version 20.9
    Public Const InfusionSoft As String = "InfusionSoft"
    Public Const Actinic As String = "Actinic" 'cart
    Public Const ActinicODBC As String = "Actinic{ODBC}" 'cart

    Public Const ProStores As String = "ProStores" ' built in CF for Order ID

    Public Const HomeStead As String = "HomeStead" 'cart  mostly FTP
    Public Const HomeSteadFile As String = "HomeStead{File}" 'cart  mostly FTP

    Public Const BigCommerce As String = "BigCommerce" ' also check with Joomla so decision can be made
    Public Const BigCommerceAPI As String = "BigCommerce{API}"

    ''' converted to a enumulation
    Public ccVolusionFile As Short
    Public ccVolisionMerge As Short
    Public ccVolisionAPI As Short
    Public ccKyozouFile As Short
    Public ccMiva5 As Short
    Public ccMiva5ODBC As Short
    Public ccCoreXpandFile As Short
    Public ccZenCartODBC As Short
    Public ccCartKeeperODBC As Short
    Public ccFileFTP As Short
    Public ccAceFlexODBC As Short
    Public ccPDGCart As Short
    Public ccPDGCommerceODBC As Short
    Public ccPayPal As Short
    Public ccCustomCartFile2Merge As Short
    Public ccCustomCartFile As Short
    Public ccChannelAdvisorsXML As Short
    Public ccCart32ODBC As Short
    Public ccBrightStores As Short
    Public ccUberCart As Short
    Public ccUberCartODBC As Short
    Public ccDefault As Short
    Public ccTransactionAmerica As Short
    Public ccProductCart As Short
    Public ccASPDotNetStoreFront As Short
    Public ccosCommerce As Short
    Public ccDiamond As Short
    Public ccAmazonSettlement As Short
    Public ccAmazon As Short
    Public ccAmericart As Short
    Public ccEIS As Short
    Public ccosCommerceODBC As Short
    Public ccASPDotNetStoreFrontODBC As Short
    Public ccProductCartODBC As Short
    Public ccYahoo As Short
    Public ccAuthorizeNetEmail As Short
    Public ccCart32 As Short
    Public ccChannelAdvisors As Short
    Public ccCustomCart As Short
    Public ccCustomCartDownload As Short
    Public ccCustomCartODBC As Short
    Public ccPayPalXML As Short
    Public ccAceFlex As Short
    Public ccECommerceTemplatesDownload As Short
    Public ccECommerceTemplatesODBC As Short
    Public ccCartKeeper As Short
    Public ccZenCart As Short
    Public ccInterchange As Short
    Public ccKyozou As Short
    Public ccVolision As Short
    Public ccStoreFrontDownload As Short
    Public ccStoreFrontODBC As Short
    Public ccCSCart As Short
    Public ccCSCartDownload As Short
    Public ccCSCartODBC As Short
    Public ccCubeCart As Short
    Public ccCubeCartDownload As Short
    Public ccCubeCartODBC As Short
    Public ccVPASP As Short
    Public ccVPASPDownload As Short
    Public ccVPASPODBC As Short
    Public ccVirtueMart As Short
    Public ccVirtualMart As Short
    Public ccVirtualMartDownLoad As Short
    Public ccVirtualMartODBC As Short
    Public ccProStores As Short
    Public ccAllCarts As Short
    Public ccNSCommerceAPI As Short
    Public ccNSCommerceFile As Short
    Public cc3DCartAPI As Short
    Public ccActinicODBC As Short

    ''' <summary>
    ''' DefaultCart and CartProfile hold text. ThisCartNdx is a Short position.
    ''' </summary>
    Public DefaultCart As String
    Public iAddedLines As Short
    Public CartProfile As String
    Public ThisCartNdx As Short

    Public Const EnumEnd As Short = 20 ' this number should be one higher than the highest number for a cart'

    'LorveTorItems'
    ''' <summary>
    ''' A month part equal to IndUseCon passes GetCCDate's non-numeric check without a log entry.
    ''' TransactionMgr is matched against the store's cart combo to choose fixed-position expiry
    ''' parsing.
    ''' </summary>
    Public Const TransactionMgr As String = "Transaction Manager" 'updatedContact -- Holder for ID number'

    ' Changes related to FillZ'
    Public AddrAR() As String, BAddrAR() As String, SAddrAR() As String
    'the api we have wll get the last order by last ModDt. The file we pick up our files with will get By Order Date
    'Because Last Order Date and Time is always taken if it is less than the FromDate or Time Last Order is used in its stead'
    'Changes related to FillZ'
    Public KWSFromDateAR() As String, KWSToDateAR() As String, KWSFromOrderAR() As String, KWSToOrderAR() As String, KWSLastOrderAR() As String
    Public KWSFromOrderIDAR() As String, KWSToOrderIDAR() As String, KWSToTimeAR() As String, KWSCartCRLFar() As String, KWSCartFTypeAR() As String
    Public KWSLastImporterOrderAR() As String, KWSLastImporterOrderIDAR() As String, KWSLastOrderIDAR() As String
    Public KWSLastDateAR() As String, KWSLastTimeAR() As String, KWSFromTimeAR() As String
    'These names are not saved anywhere. They get changed for the current cart.
    Public DBLastImportedOrderKW As String, DBToOrderIDKW As String, DBLastOrderKW As String, DBFromOrderKW As String
    Public DBFromLastDateKW As String, DBFromTimeKW As String
    Public DBFromDateKW As String, DBToDateKW As String, DBToTimeKW As String
    Public DBFromLastTimeKW As String, DBToOrderKW As String, DBFromOrderIDKW As String, DBLastOrderIDKW As String, DBLastImportedOrderIDKW As String

    ''' <summary>
    ''' These product database field and table names are set at run time. They stay Nothing until
    ''' assigned.
    ''' </summary>
    Public DBNameProductID As String, DBNameInventoryProductID As String, DBNameInventoryLinkID As String
    Public DBTABNameProducts As String, DBNameProductCode As String, DBNameLineID As String
    Public Const Diamond As String = "Diamond"

    'accntClass'
    Public UseClass As String, UseClassListIDNotUsed As String
    Public CfnNdx As Short 'obsolete'
    '''OrderStatus'''
    Public OrderStatusOkAR() As String, OSokNdx As Short
    Public OrderStatusNgAR() As String, OSNgNdx As Short
    Public OrderStatusAR() As String, OrderStatusCodeAR() As String, OSndx As Short

    'RepItems
    Public RepItemFndAR() As String, RepItemAR() As String, RepItemTempAR() As Boolean
    Public RepItemQtyAR() As String, RepItemNdx As Short, RepItemFFN As String
    Public RepItemRecsAR() As String
    Public RepItemCondAR() As String
    Public RepItemOptionsFndAR() As String, RepItemOptionsAR() As String, RepItemOptionsOptsAR() As String, RepItemOptionsNdx As Short
    Public RepAttributesFndAR() As String, RepAttributesAR() As String, RepAttributesOptsAR() As String, RepAttributesNdx As Short
    Public RepStoreNoFndAR() As String, RepStoreNoAR() As String, RepStoreNoOptsAR() As String, RepStoreNoNdx As Short
    ' Changes related to FillZ
    ''' in 5.1.14 2015_0102 

    Public RepSizesFndAR() As String, RepSizesAR() As String, RepSizesOptsAR() As String, RepSizesNdx As Short

    Public RepCountriesFndAR() As String, RepCountriesAR() As String, RepCountriesNdx As Short
    Public RepOrderStatusFndAR() As String, RepOrderStatusAR() As String, RepOrderStatusNdx As Short
    Public RepAssociateFndAR() As String, RepAssociateAR() As String, RepAssociateNdx As Short, RepAssociateFFn As String
    Public RepCashierFndAR() As String, RepCashierAR() As String, RepCashierNdx As Short, RepCashierFFn As String
    Public RepTermsFndAR() As String, RepTermsRepAR() As String, RepTermsNdx As Short
    Public RepTrnsTypeFndAR() As String, RepTrnsTypeAR() As String, RepTrnsTypeNdx As Integer
    Public RepShipMethodFndAR() As String, RepShipMethodAR() As String, RepSMNdx As Short
    Public RepShipMethodItemAR() As String
    Public RepTaxFndAR() As String, RepTaxAR() As String, RepTNdx As Short
    Public RepPayMethodFndAR() As String, RepPayMethodAR() As String, RepPMNdx As Short
    Public RepCustTypeFndAR() As String, RepCustTypeAR() As String, RepCTNdx As Short
    Public RepClassFndAR() As String, RepClassAR() As String, RepCLNdx As Short
    ''' <summary>
    ''' HdrRow, ItemsPerRow and HdrRowIDCol are Short row and column numbers used together to locate
    ''' the header record.
    ''' </summary>
    Public CopyPrev As Boolean, mMarkPending As Boolean, TotalHasItem As Boolean, HdrRow As Short, ItemsPerRow As Short, HdrRowIDCol As Short
    Public HdrRowStr As String, HdrRowId As String, sOrderDateCon As String

    Public sOrdersIDCon As String
    Public SaveOrigOrderNo As String ' added Original OrderNo to remember what the Original ID was.. If thereare two entries assigned to one order '
    Public iDocNum As Short
    ''' <summary>
    ''' accntDlm is four spaces and a hyphen. A split on it needs the whole five-character string,
    ''' not the hyphen alone.
    ''' </summary>
    Public Const accntDlm As String = "    -"
    Public cboAccntOrigWidth As Short
    Public cboAccntDepositToOrigWidth As Short
    Public PhoneSplitChar As String
    ''' <summary>
    ''' conCrLfDlm is a six-character text token, distinct from any real line-break character.
    ''' </summary>
    Public Const conCrLfDlm As String = "~crlf~"

    ' enum conversion'
    Public Const lblStatusOrdRecvdEn As Short = 0
    Public Const lblStatusTransAddedEn As Short = 1
    Public Const lblStatusErrsEn As Short = 2
    Public Const lblStatusItemsAddedEn As Short = 3
    Public Const lblStatusSalesEn As Short = 4
    Public Const lblStatusFileEn As Short = 8
    Public Const lblStatusPollIntvlEn As Short = 5
    Public Const lblStatusPollNextEn As Short = 6
    Public Const lblStatusLastOrderEn As Short = 7
    Public Const lblStatusStoreEn As Short = 9
    Public Const lblStatusCustAddedEn As Short = 10
End Module
