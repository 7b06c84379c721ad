''' <summary>
''' Holds every placeholder keyword as a constant, plus shared arrays that pair keywords with values
''' by position. CommFldsHouseKeeper must run once before any of the KWs arrays or TheHdrFldsAR are
''' read, because until then they are Nothing. Each "En" constant is the index of its keyword in the
''' matching array, and each "MaxEn" equals that array's upper bound.
''' </summary>
Module CommonFields
    'ManuFact
    Public Const CAAccountIdKW As String = "%AccntIdKW%"
    Public Const KWColorAttr As String = "%color%"
    Public Const KWCatName As String = "%catname%"
    Public Const KWCatNameLC As String = "%catnamelc%"
    Public Const KWCatID As String = "%catid%"
    Public Const kwOpts As String = "%opts%"
    Public Const kwManageStockTF As String = "%managestocktf%"
    'ManuFeat
    'ManuFact towrite sea doc 
    Public Const KWSlug As String = "%slug%"
    'ManuFeat towrite sea doc 
    'ManuFact items
    Public Const kwItemRelNo As String = "%itemrelo%"
    ' item updates dist center
    Public Const KWDistCenter As String = "%distcenter%"
    Public Const KWNoOfDays As String = "%noofdays%"
    Public Const KWFlagCon As String = "%flag%"
    Public Const KWOrderIdTo As String = "%orderidto%"
    Public Const KWOrderNoTo As String = "%ordernoto%"
    'ManuFeat items 
    'ManuFact Po Orders
    Public Const KWCurrencyFrom As String = "%curFrom%"
    ''' <summary>
    ''' Keywords with mixed case such as %curFrom% must be spelled exactly in templates, because
    ''' CommFldsReplaceFun calls Replace with no compare argument, which matches case-sensitively.
    ''' </summary>
    Public Const KWCurrencyTo As String = "%curTo%"
    ' 18 mar 2021 added 
    Public Const KWStart As String = "%start%"
    Public Const KWCount As String = "%count%"
    'ManuFeat Po Orders
    'ManuFact  token
    Public possibleParmKeyWordsAR As String()
    Public possibleParmValAR As String()
    Public Const KWStatus As String = "%status%"
    Public Const KWApplID As String = "%applid%"
    Public Const KWApplKey As String = "%appkey%"
    Public Const KWOrderNote As String = "%ordernote%"
    '09 dec 2008
    Public Const KWSKU As String = "%sku%"
    Public Const KWSandBox As String = "%sandbox%"
    Public Const KWAPIVer As String = "%apiver%"
    Public Const KWAPIAction As String = "%action%"
    Public Const KWAPIkey As String = "%apikey%"
    Public Const KWAPIToken As String = "%apitoken%"
    Public Const KWDateFromXML As String = "%datefromxml%"
    Public Const KWDateToXML As String = "%datetoxml%"
    Public Const KWDateFrom As String = "%datefrom%"
    Public Const KWDateTo As String = "%dateto%"
    Public Const KWPaymentStatus As String = "%paymentstatus%"
    Public Const KWShippedStatus As String = "%shippedstatus%"
    Public Const KWOffSet As String = "%offset%"
    Public Const KWOrderNo As String = "%orderno%"
    Public Const KWSessionID As String = "%sessionid%"
    Public Const KWSiteID As String = "%SiteID%"
    Public Const KWStore As String = "%store%"
    Public Const MaxNoKW As String = "%maxno%"
    Public Const PageNoKW As String = "%page%"
    Public Const KWManufID As String = "%manufid%"
    Public ManufID As String
    Public ManufName As String
    'ManuFeat  token
    'ManuFact Token
    ' WooToken possibleParms
    Public Const possibleParmCreatedAtMinEn As Integer = 0
    ''' <summary>
    ''' possibleParmDateFromEn shares slot 0 with possibleParmCreatedAtMinEn, and
    ''' possibleParmDateToEn shares slot 1 with possibleParmCreatedAtMaxEn, so writing through
    ''' either name of a pair overwrites the other's value.
    ''' </summary>
    Public Const possibleParmDateFromEn As Integer = 0
    Public Const possibleParmCreatedAtMaxEn As Integer = 1
    Public Const possibleParmDateToEn As Integer = 1
    Public Const possibleParmFinStatusEn As Integer = 2
    Public Const possibleParmFulFillStatusEn As Integer = 3
    Public Const possibleParmLimitEn As Integer = 4
    Public Const possibleParmPageEn As Integer = 5
    Public Const possibleParmSinceIdEn As Integer = 6
    Public Const possibleParmUpdatedAtMinEn As Integer = 7
    Public Const possibleParmUpdatedAtMaxEn As Integer = 8
    Public Const possibleParmFromIDEn As Integer = 9
    Public Const possibleParmToIDEn As Integer = 10
    ''' <summary>
    ''' possibleParmsMaxEn equals the last position, 10, so an array declared with it as upper bound
    ''' holds 11 entries, slots 0 through 10.
    ''' </summary>
    Public Const possibleParmsMaxEn As Integer = 10
    Public Const KWDate As String = "%date%"
    ''' <summary>
    ''' CommFldsHouseKeeper splits TheHdrCon into TheHdrKWSAR and sizes TheHdrFldsAR to TheHdrMaxEn,
    ''' so a header value at index n belongs to the keyword at TheHdrKWSAR(n).
    ''' </summary>
    Public TheHdrFldsAR As String()
    Public TheHdrKWSAR As String()
    '02 jan 2008
    Public TheHdrNdx As Integer
    Public Const KWHdrURL As String = "%url%"
    ''' <summary>
    ''' %Token% here and KWTokenCon's %token% differ only by case, and the case-sensitive Replace
    ''' treats them as two separate placeholders.
    ''' </summary>
    Public Const KWHdrToken As String = "%Token%"
    '09 dec 2008
    Public Const KWHdrDevlKey As String = "%DevlKey%"
    Public Const KWHdrDevlUser As String = "%DevlUser%"
    Public Const KWHdrBatchSize As String = "%BatchSize%"
    Public Const KWHdrFromPage As String = "%FromPage%"
    ''' <summary>
    ''' KWHdrFromOrderId, KWHdrToOrderID, KWHdrFromDate and KWHdrToDate have the same text as the
    ''' KWTrans ones further down, so a template holding one of them is filled by whichever keyword
    ''' array reaches it first.
    ''' </summary>
    Public Const KWHdrFromOrderId As String = "%FromOrderID%"
    Public Const KWHdrToOrderID As String = "%ToOrderID%"
    Public Const KWHdrFromDate As String = "%FromDate%"
    Public Const KWHdrToDate As String = "%ToDate%"
    Public Const KWHdrStatus As String = "%Status%"
    Public Const KWHDRFromOrderNo As String = "%FromOrderNo%"
    Public Const KWHDRToOrderNo As String = "%ToOrderNo%"
    Private Const knComma As String = ","
    ''' <summary>
    ''' CommFldsHouseKeeper splits this on commas and checks only the count against TheHdrMaxEn, so
    ''' the order must match the TheHdr...En constants by hand. For example, %FromDate% lands at
    ''' index 8, which is TheHdrFromDateEn. No keyword in it may contain a comma.
    ''' </summary>
    Private Const TheHdrCon As String = "%url%,%Token%,%DevlKey%,%DevlUser%,%BatchSize%,%FromPage%,%FromOrderID%,%ToOrderID%,%FromDate%,%ToDate%,%Status%,%FromOrderNo%,%ToOrderNo%"
    'ManuFact TheHdrConst
    'public item Constants
    Public Const TheHdrURLEn As Integer = 0
    Public Const TheHdrTokenEn As Integer = 1
    Public Const TheHdrDevlKeyEn As Integer = 2
    Public Const TheHdrDevlUserEn As Integer = 3
    Public Const TheHdrBatchSizeEn As Integer = 4

    Public Const TheHdrFromPageEn As Integer = 5
    Public Const TheHdrFromOrderIDEn As Integer = 6
    Public Const TheHdrToOrderIDEn As Integer = 7
    Public Const TheHdrFromDateEn As Integer = 8
    Public Const TheHdrToDateEn As Integer = 9
    Public Const TheHdrStatusEn As Integer = 10
    Public Const TheHdrFromOrderNoEn As Integer = 11
    Public Const TheHdrToOrderNoEn As Integer = (12)
    ''' <summary>
    ''' Equals TheHdrToOrderNoEn, the last index, so CommFldsHouseKeeper expects 13 header keywords
    ''' (0 to 12) and gives TheHdrFldsAR 13 slots.
    ''' </summary>
    Public Const TheHdrMaxEn As Integer = (12)


    Public Const KWFun As String = "%fun%"
    ''' <summary>
    ''' CommFldsKWsAR is built in TheCust...En order and CommFldsItemKWsAR in TheItem...En order, so
    ''' each can be passed to CommFldsReplaceFun with a value array indexed the same way.
    ''' </summary>
    Public CommFldsKWsAR As String()
    Public CommFldsItemKWsAR As String()
    Public TheCustFldsAR As String()
    Public TheItemFldsAR As String()
    ''' <summary>
    ''' Positions in CommFldsItemKWsAR: %itemfn% 0, %itemname% 1, %desc% 2, %qty% 3, %iteminventory%
    ''' 4, %itemdefaultqty% 5, %price% 6. TheItemMaxEn repeats the last index.
    ''' </summary>
    Public Const TheItemFNEn As Short = 0
    Public Const TheItemNameEN As Short = 1
    Public Const TheItemDescEn As Short = 2
    Public Const TheItemQtyEn As Short = 3
    Public Const TheItemInventoryEn As Short = 4
    Public Const TheItemDefaultQtyEn As Short = 5
    Public Const TheItemPriceEn As Short = 6
    Public Const TheItemMaxEn As Short = 6
    ''' <summary>
    ''' CommFldsHouseKeeper resets TheTransFldsLinesARNdx to 0 and allocates
    ''' TheTransFldsLinesArrayAR with upper bound 10, giving 11 slots.
    ''' </summary>
    Public TheTransFldsAR As String(), TheTransFldsLinesArrayAR As String()
    Public TheTransFldsLinesARNdx As Integer
    ''' <summary>
    ''' Built by CommFldsHouseKeeper in TheTrans...En order, indices 0 to 66, each trimmed.
    ''' </summary>
    Public CommTransFldsKWsAR As String()
    Public Const KWCurrDate As String = "%CurrDate%"
    ' Item Updates QTY
    Public Const KWFirstLimit As String = "%firstlimit%"
    Public Const KWLastLimit As String = "%lastlimit%"
    Public Const KWLastLimitSelect As String = "%lastlimitselect%"
    Public Const KWCo As String = "%co%"
    Public DBTabNameInventory As String
    Public DBNameQtyOH As String
    Public DBNamePrice As String
    Public DBNameQtyOnSO As String
    Public DBNameQtyOnPO As String
    Public Const KWDBTabNameInvCon As String = "%dbtabnameinventory%"
    Public Const KWDBNameQtyOH As String = "%dbnameqtyoh%"
    Public Const KWDBNamePrice As String = "%dbnameprice%"
    Public Const KWSize As String = "%size%"
    Public Const KWAttrb As String = "%attrb%"
    Public Const KWDBNameQtyOnPO As String = "%dbnameqtyonpo%"
    Public Const KWDBNameQtyOnSO As String = "%dbnameqtyonso%"
    Public Const KWDBNameProductID As String = "%dbnameproductid%"
    Public Const KWProductID As String = "%productid%"
    Public Const KWQtyOH As String = "%qtyoh%"
    Public Const KWQtyOnSO As String = "%qtyonso%"
    Public Const KWQtyOnPO As String = "%qtyonpo%"
    Public Const KWqtyAvail As String = "%qtyavail%"
    Public Const KWQtyOnAttr As String = "%qtyonattr%"
    Public Const KWDBNameInventoryProductID As String = "%dbnameinventoryproductid%"
    Public Const KWDBNameInventoryLinkID As String = "%dbnameinventorylinkid%"
    Public Const KWDBTABNameProducts As String = "%dbtabnameproducts%"
    Public Const KWDBNameProductCode As String = "%dbnameproductcode%"
    Public Const KWProductCode As String = "%productcode%"
    Public Const KWOrderTable As String = "%ordertable%"
    Public Const KWOrdersIdName As String = "%ordersidname%"
    Public Const KWDBPrefix As String = "%dbprefix%"
    '3 nov 2007'ManuFact  Sea constants

    Public Const KWOrderIDCon As String = "%OrderID%"
    Public Const KWTrnsNoCon As String = "%TrnsNo%"
    Public Const KWImportedFlagCon As String = "%qbimportedflag%"
    Public Const KWClientMarketPlaceOrderIdCon As String = "%ClientMarketPlaceOrderId%"
    Public Const DevlPwdKW As String = "%DevlPwdKW%"
    Public Const DevlKeyKW As String = "%DevlKeyKW%"
    Public Const AccntIdKW As String = "%AccntIdKW%"
    Public Const CreateDateTimeBeginKW As String = "%createDateTimeBegin%"
    Public Const StatusUpdateTimeBeginKW As String = "%statusUpdateTimeBegin%"
    Public Const CreateDateTimeEndKW As String = "%createDateTimeEnd%"
    Public Const StatusUpdateTimeEndKW As String = "%statusUpdateTimeEnd%"
    Public Const DetailLevelKW As String = "%detailLevel%"
    Public Const CAExportStateKW As String = "%exportstate%"
    Public Const CAProfileIDKW As String = "%profileid%"
    Public Const KWPageNoCon As String = "%pageNo%"
    Public Const KWPageSizeCon As String = "%pageSize%"
    Public Const KWTokenCon As String = "%token%"
    ''' <summary>
    ''' KWUserCon and KWUser both hold %user%, so they are one placeholder and a single Replace
    ''' fills both uses.
    ''' </summary>
    Public Const KWUserCon As String = "%user%"
    Public Const KWPasswordCon As String = "%password%"
    Public Const KWAuthCon As String = "%auth%"
    'ManuFeat sea constants

    ' TheCustFlds constants 
    Public Const CustIDKW As String = "%custid%"
    Public Const KWCustName As String = "%custname%"
    Public Const KWFName As String = "%fname%"
    Public Const KWLName As String = "%lname%"
    Public Const KWMName As String = "%mname%"
    Public Const KWAccountNo As String = "%accntno%"
    Public Const KWPhone As String = "%phone%"
    Public Const KWPhone2 As String = "%phone2%"
    Public Const KWPhoneMobile As String = "%phonem%"
    Public Const KWPhonePager As String = "%phonepager%"
    Public Const KWFAX As String = "%fax%"
    Public Const KWBAddr1 As String = "%baddr1%"
    Public Const KWBAddr2 As String = "%baddr2%"
    Public Const KWBAddr3 As String = "%baddr3%"
    Public Const KWBAddr4 As String = "%baddr4%"
    Public Const KWBCity As String = "%bcity%"
    Public Const KWBState As String = "%bstate%"
    Public Const KWBZip As String = "%bzip%"
    Public Const KWBCountry As String = "%bcountry%"
    Public Const KWBCounty As String = "%bcounty%"
    Public Const KWSAddr1 As String = "%saddr1%"
    Public Const KWSAddr2 As String = "%saddr2%"
    Public Const KWSAddr3 As String = "%saddr3%"
    Public Const KWSAddr4 As String = "%saddr4%"
    Public Const KWSCity As String = "%scity%"
    Public Const KWSState As String = "%sstate%"
    Public Const KWSZip As String = "%szip%"
    Public Const KWSCountry As String = "%scountry%"
    Public Const KWSCounty As String = "%scounty%"
    Public Const KWCompany As String = "%company%"
    Public Const KWEmail As String = "%email%"
    'means password
    Public Const KWPSWD As String = "%pswd%"

    Public Const KWUser As String = "%user%"
    Public Const KWCustNotes As String = "%custnotes%"
    Public Const KWCustContact As String = "%contact%"
    Public Const KWCustContact2 As String = "%contact2%"
    Public Const KWCustRep As String = "%rep%"
    Public Const KWRecurringID As String = "%recurringid%"
    ''' <summary>
    ''' Positions in CommFldsKWsAR, in the order CommFldsHouseKeeper joins them: name 0-3, phones
    ''' and fax 4-8, account number 9, billing address 10-18, shipping address 19-27, then company
    ''' through tax code 28-36.
    ''' </summary>
    Public Const TheCustNameEn As Short = 0
    Public Const TheCustFNameEn As Short = 1
    Public Const TheCustLNameEn As Short = 2
    ' last in name
    Public Const TheCustMNameEn As Short = 3
    Public Const TheCustEndNameEn As Short = 3
    Public Const TheCustPhoneEn As Short = 4
    Public Const TheCustPhone2En As Short = 5
    Public Const TheCustPhoneMEn As Short = 6
    Public Const TheCustPhonePEn As Short = 7
    Public Const TheCustFaxEn As Short = 8
    Public Const TheCustAccntNoEn As Short = 9
    Public Const TheCustBAddr1En As Short = 10
    Public Const TheCustBAddr2En As Short = 11
    Public Const TheCustBAddr3En As Short = 12
    Public Const TheCustBAddr4En As Short = 13
    Public Const TheCustBCityEn As Short = 14
    Public Const TheCustBStateEn As Short = 15
    Public Const TheCustBZipEn As Short = 16
    Public Const TheCustBCountryEn As Short = 17
    Public Const TheCustBCountyEn As Short = 18
    ' ship to add is next 
    Public Const TheCustSAddr1En As Short = 19
    Public Const TheCustSAddr2En As Short = 20
    Public Const TheCustSAddr3En As Short = 21
    Public Const TheCustSAddr4En As Short = 22
    Public Const TheCustSCityEn As Short = 23
    Public Const TheCustSStateEn As Short = 24
    Public Const TheCustSZipEn As Short = 25
    Public Const TheCustSCountryEn As Short = 26
    Public Const TheCustSCountyEn As Short = 27
    Public Const TheCustCompanyEn As Short = 28
    Public Const TheCustEmailEn As Short = 29
    Public Const TheCustNotesEn As Short = 30
    Public Const TheCustPSWDEn As Short = 31
    Public Const TheCustUserEn As Short = 32
    Public Const TheCustContactEn As Short = 33
    Public Const TheCustContact2En As Short = 34
    Public Const TheCustRepEn As Short = 35
    Public Const TheCustTaxCodeEn As Short = 36
    ''' <summary>
    ''' Equals TheCustTaxCodeEn, 36, which is the upper bound CommFldsHouseKeeper expects for
    ''' CommFldsKWsAR.
    ''' </summary>
    Public Const TheCustMaxEn As Short = 36
    ''  TransFlds kws

    Public Const KWTrnsType As String = "%trnstype%"
    Public Const KWRefNo As String = "%refno%"
    Public Const KWTrnDate As String = "%trnDate%"
    Public Const KWDueDate As String = "%duedate%"
    Public Const KWTerms As String = "%terms%"
    Public Const KWFOB As String = "%fob%"
    Public Const KWPO As String = "%po%"
    Public Const KWShipMethod As String = "%shipmethod%"
    ''' <summary>
    ''' CommFldsHouseKeeper puts this keyword into the customer list at index 36, not into
    ''' CommTransFldsKWsAR.
    ''' </summary>
    Public Const KWCustTaxCode As String = "%custtaxcode%"
    Public Const KWTrnsStatus As String = "%trnstatus%"
    Public Const KWClientID As String = "%clientid%"
    Public Const KWTransFunction As String = "%transfunction%"
    ''' <summary>
    ''' Sits at index 49 of CommTransFldsKWsAR, which is both TheTransLinesEn and
    ''' TheTransHeaderEndEN.
    ''' </summary>
    Public Const KWTransLines As String = "%translines%"
    Public Const KWItemFN As String = "%itemfn%"
    Public Const KWItemName As String = "%itemname%"
    Public Const KWQty As String = "%qty%"
    Public Const KWPrice As String = "%price%"
    Public Const KWCost As String = "%cost%"
    Public Const KWTax1Code As String = "%tax1code%"
    Public Const KWTax1PC As String = "%tax1pc%"
    Public Const KWTax2Code As String = "%tax2code%"
    Public Const KWTax2PC As String = "%tax2pc%"
    ' created 29 oct 2006
    Public Const KWDiscPC As String = "%discpc%"
    ' created 3 oct 2006
    Public Const KWServiceDate As String = "%servicedate%"
    ' created 10 Mar 2010
    Public Const KWLineClass As String = "%lineclass%"

    ' defaults
    Public Const KWClass As String = "%class%"
    Public Const KWTrnsNotes As String = "%trnsnotes%"

    Public Const KWMemo As String = "%memo%"
    Public Const KWTransRep As String = "%trnsrep%"
    Public Const KWAmt As String = "%amt%"
    Public Const KWAmtTax As String = "%amttax%"
    Public Const KWAmtPaid As String = "%amtpaid%"
    Public Const KWItemTax1Code As String = "%itemtax1code%"
    Public Const KWItemTax1PC As String = "%itemtax1pc%"
    Public Const KWitemTax2Code As String = "%itemtax2code%"
    Public Const KWItemTax2PC As String = "%itemtax2pc%"
    '09 oct 2006
    Public Const KWPayingRefNo As String = "%payingrefno%"
    '25 sept 2006
    Public Const KWPaymentMethod As String = "%paymethod%"
    ' Item constants
    Public Const KWDesc As String = "%desc%"
    'manufact price list
    Public Const KWItemInventory As String = "%iteminventory%"
    Public Const KWItemDefaultQty As String = "%itemdefaultqty%"
    'manufact price list
    ' Taxitem constants
    Public Const KWItem As String = "%item%"

    ' tax item constants 
    Public Const KWlocalid As String = "%localid%"
    Public Const KWTransFromOrderId As String = "%FromOrderID%"
    Public Const KWTransToOrderId As String = "%ToOrderID%"
    Public Const KWTransInvoiceNo As String = "%InvoiceNo%"
    Public Const KWTransFromDate As String = "%FromDate%"
    Public Const KWTransToDate As String = "%ToDate%"

    'TheTransFlds constants
    Public Const TheTransTypeEn As Short = 0
    Public Const TheTransNameEn As Short = 1
    Public Const TheTransFNameEn As Short = 2
    Public Const TheTransLNameEn As Short = 3
    Public Const TheTransMNameEn As Short = 4
    Public Const TheTransCompanyEn As Short = 5
    Public Const TheTransClientIDEn As Short = 6
    Public Const TheTransFunctionEn As Short = 7
    Public Const TheTransRefNoEn As Short = 8
    Public Const TheTransTrnDateEn As Short = 9
    Public Const TheTransDueDateEn As Short = 10
    Public Const TheTransTermsEn As Short = 11
    Public Const TheTransShipMethodEn As Short = 12
    Public Const TheTransFOBEn As Short = 13
    Public Const TheTransRepEn As Short = 14
    Public Const TheTransPOEn As Short = 15
    Public Const TheTransStatusEn As Short = 16
    Public Const TheTransDiscPCEn As Short = 17
    Public Const TheTransClassEn As Short = 18
    Public Const TheTransMemoEn As Short = 19
    Public Const TheTransNotesEn As Short = 20
    Public Const TheTransTax1CodeEn As Short = 21
    Public Const TheTransTax1PCEn As Short = 22
    Public Const TheTransTax2CodeEn As Short = 23
    Public Const TheTransTax2PCEn As Short = 24
    Public Const TheTransAmtEn As Short = 25
    Public Const TheTransTaxAmtEn As Short = 26
    Public Const TheTransAmtPaidEn As Short = 27
    Public Const TheTransPayingRefNoEn As Short = 28
    Public Const TheTransPaymentMethodEn As Short = 29
    Public Const TheTransBAddr1En As Short = 30
    Public Const TheTransBAddr2En As Short = 31
    Public Const TheTransBAddr3En As Short = 32
    Public Const TheTransBAddr4En As Short = 33
    Public Const TheTransBCityEn As Short = 34
    Public Const TheTransBStateEn As Short = 35
    Public Const TheTransBZipEn As Short = 36
    Public Const TheTransBCountryEn As Short = 37
    Public Const TheTransBCountyEn As Short = 38
    Public Const TheTransSAddr1En As Short = 39
    Public Const TheTransSAddr2En As Short = 40
    Public Const TheTransSAddr3En As Short = 41
    Public Const TheTransSAddr4En As Short = 42
    Public Const TheTransSCityEn As Short = 43
    Public Const TheTransSStateEn As Short = 44
    Public Const TheTransSZipEn As Short = 45
    Public Const TheTransSCountryEn As Short = 46
    Public Const TheTransSCountyEn As Short = 47
    Public Const TheTransRecurringIDEn As Short = 48
    Public Const TheTransLinesEn As Short = 49

    ''' <summary>
    ''' Equals TheTransLinesEn, 49. Calling CommFldsReplaceFun with pStart 0 and pEnd 49 touches
    ''' only header keywords, while pStart 50 and pEnd 61 touches only line keywords.
    ''' </summary>
    Public Const TheTransHeaderEndEN As Short = 49

    ''' <summary>
    ''' The line-level keywords from here to 61 use the same text as the item constants (%itemfn%,
    ''' %itemname%, %desc%, %qty%, %price%), which also appear in CommFldsItemKWsAR.
    ''' </summary>
    Public Const TheTransItemFullNameEn As Short = 50

    Public Const TheTransItemNameEn As Short = 51
    Public Const TheTransItemDescEn As Short = 52
    Public Const TheTransItemQtyEn As Short = 53

    Public Const TheTransItemPriceEn As Short = 54
    Public Const TheTransItemCostEn As Short = 55
    Public Const TheTransDateServicedEn As Short = 56
    Public Const TheTransLineClassEn As Short = 57
    Public Const TheTransItemTax1CodeEn As Short = 58
    Public Const TheTransItemTax1PCEn As Short = 59
    Public Const TheTransItemTax2CodeEn As Short = 60
    Public Const TheTransItemTax2PCEn As Short = 61


    ''' <summary>
    ''' Indices 62-66 carry the same text as the header keywords %FromOrderID%, %ToOrderID%,
    ''' %FromDate% and %ToDate%; only %InvoiceNo% is unique to this group.
    ''' </summary>
    Public Const TheTransFromOrderIDEn As Short = 62
    Public Const TheTransToOrderIDEn As Short = 63
    Public Const TheTransInvoiceNoEn As Short = 64
    Public Const TheTransFromDateEn As Short = 65
    Public Const TheTransToDateEn As Short = 66

    ''' <summary>
    ''' Upper bound that CommFldsHouseKeeper checks CommTransFldsKWsAR against, and the last index
    ''' its trim loop visits.
    ''' </summary>
    Public Const TheTransMaxEn As Short = 66

    ''' <summary>
    ''' Joins the keyword constants with commas and splits them into arrays, checks each array's
    ''' size against its MaxEn, trims the entries, and sizes the line and header buffers. Returns
    ''' True when it gets through; when an error reaches the handler it returns the default False.
    ''' </summary>
    Public Function CommFldsHouseKeeper() As Boolean
        Dim I, iCnt, iCnt2 As Integer
        Dim sCon, sMsg, sMsg2 As String
        On Error GoTo ErrHandler

        ' The item list has 7 keywords and is neither count-checked nor trimmed, so its order must
        ' be kept in step with TheItem...En by hand.
        sCon = KWItemFN & "," & KWItemName & "," & KWDesc & "," & KWQty & ","
        sCon = sCon & KWItemInventory & "," & KWItemDefaultQty & "," & KWPrice
        CommFldsItemKWsAR = Split(sCon, ",")
        I = I
        ' The order of this concatenation defines every TheTrans...En index. Inserting a keyword
        ' anywhere shifts all later positions, so the constants and TheTransMaxEn must be
        ' renumbered to match.
        sCon = KWTrnsType & "," & KWCustName & "," & KWFName & "," & KWLName & "," & KWMName & "," & KWCompany & "," & KWClientID & "," & KWTransFunction & "," & KWRefNo & "," & KWTrnDate & "," & KWDueDate & "," & KWTerms & "," & KWShipMethod & "," & KWFOB & "," & KWTransRep & "," & KWPO & "," & KWTrnsStatus
        sCon = sCon & "," & KWDiscPC & "," & KWClass & "," & KWMemo & "," & KWTrnsNotes
        sCon = sCon & "," & KWTax1Code & "," & KWTax1PC & "," & KWTax2Code & "," & KWTax2PC
        sCon = sCon & "," & KWAmt & "," & KWAmtTax & "," & KWAmtPaid & "," & KWPayingRefNo & "," & KWPaymentMethod
        sCon = sCon & "," & KWBAddr1 & "," & KWBAddr2 & "," & KWBAddr3 & "," & KWBAddr4 & "," & KWBCity & "," & KWBState & "," & KWBZip & "," & KWBCountry & "," & KWBCounty
        sCon = sCon & "," & KWSAddr1 & "," & KWSAddr2 & "," & KWSAddr3 & "," & KWSAddr4 & "," & KWSCity & "," & KWSState & "," & KWSZip & "," & KWSCountry & "," & KWSCounty
        sCon = sCon & "," & KWRecurringID & "," & KWTransLines
        sCon = sCon & "," & KWItemFN & "," & KWItemName & "," & KWDesc & "," & KWQty & "," & KWPrice & "," & KWCost & "," & KWServiceDate & "," & KWLineClass
        sCon = sCon & "," & KWItemTax1Code & "," & KWItemTax1PC & "," & KWitemTax2Code & "," & KWItemTax2PC

        sCon = sCon & "," & KWTransFromOrderId & "," & KWTransToOrderId & "," & KWTransInvoiceNo & "," & KWTransFromDate & "," & KWTransToDate

        CommTransFldsKWsAR = Split(sCon, ",")
        I = I
        ' A size mismatch only shows a message and the function carries on. If the list came out
        ' shorter than 67 entries, the trim loop reads past its end, the error goes to ErrHandler,
        ' and the function returns False.
        If TheTransMaxEn <> UBound(CommTransFldsKWsAR) Then
            If MyTesting Then
                Stop
            End If
            MsgBox("Comm Trans Flds KWsAR Kws AR incorrect")

        End If
        ' Trimming makes each keyword match template text exactly when Replace runs in
        ' CommFldsReplaceFun.
        For iCnt = 0 To TheTransMaxEn
            CommTransFldsKWsAR(iCnt) = Trim(CommTransFldsKWsAR(iCnt))

        Next

        ' The order here defines the TheCust...En indices. Billing and shipping blocks each take
        ' nine slots, from addr1 through county.
        sCon = KWCustName & "," & KWFName & "," & KWLName & "," & KWMName & "," & KWPhone & "," & KWPhone2
        sCon = sCon & "," & KWPhoneMobile & "," & KWPhonePager & "," & KWFAX & "," & KWAccountNo
        sCon = sCon & "," & KWBAddr1 & "," & KWBAddr2 & "," & KWBAddr3 & "," & KWBAddr4 & "," & KWBCity & "," & KWBState & "," & KWBZip & "," & KWBCountry & "," & KWBCounty
        sCon = sCon & "," & KWSAddr1 & "," & KWSAddr2 & "," & KWSAddr3 & "," & KWSAddr4 & "," & KWSCity & "," & KWSState & "," & KWSZip & "," & KWSCountry & "," & KWSCounty
        sCon = sCon & "," & KWCompany & "," & KWEmail & "," & KWCustNotes & "," & KWPSWD & "," & KWUser & "," & KWCustContact & "," & KWCustContact2 & "," & KWCustRep & "," & KWCustTaxCode
        CommFldsKWsAR = Split(sCon, ",")
        ' This is the same check as for transactions: 37 entries are expected, indices 0 to 36. A
        ' shorter array fails in the trim loop below and ends through ErrHandler.
        If TheCustTaxCodeEn <> UBound(CommFldsKWsAR) Then
            If MyTesting Then
                Stop
            End If
            MsgBox("CommFlds Kws AR incorrect")

        End If
        For iCnt = 0 To TheCustTaxCodeEn
            CommFldsKWsAR(iCnt) = Trim(CommFldsKWsAR(iCnt))
        Next
        TheTransFldsLinesARNdx = 0
        ReDim TheTransFldsLinesArrayAR(TheTransFldsLinesARNdx + 10)

        '02 Jan 2008
        TheHdrKWSAR = Split(TheHdrCon, ",")
        ' This is 12 with the current TheHdrCon, the same as TheHdrMaxEn when the check below
        ' passes.
        TheHdrNdx = UBound(TheHdrKWSAR)


        If TheHdrMaxEn <> UBound(TheHdrKWSAR) Then
            If MyTesting Then
                Stop
            End If

            MsgBox("CommFlds Kws AR incorrect")
        End If
        ' Gives 13 slots, each Nothing until assigned, aligned index for index with TheHdrKWSAR.
        ReDim TheHdrFldsAR(TheHdrMaxEn)
        CommFldsHouseKeeper = True
        Exit Function
' Saves the error number and description into the shared Ern, Erd and Msg. Under MyTesting it
' breaks, and Resume retries the failing statement. Otherwise it logs through fnDebug and exits,
' leaving the result False.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Comm Flds House Keeper Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

    End Function

    ''' <summary>
    ''' Fills a template. For each index from pStart to the last, it takes pFldsAR(I), runs it
    ''' through the cleaning calls, and replaces every occurrence of pKWAR(I) in the running text,
    ''' then returns the filled text. Any negative pEnd, including the default -3, means run to
    ''' UBound(pKWAR); a pEnd of 0 or more sets the last index explicitly.
    ''' </summary>
    Public Function CommFldsReplaceFun(ByVal pS As String, ByVal pKWAR As String(), ByVal pFldsAR As String(),
                                       Optional ByVal pStart As Integer = 0, Optional ByVal pEnd As Integer = -3,
                                       Optional ByVal pDoReplaceAll As Boolean = True, Optional ByVal pDoReplacePgm As Boolean = True,
                                       Optional ByVal pDoReplaceHTML As Boolean = True) As String

        Dim I, iCnt As Integer
        Dim sCon, sMsg, sMsg2 As String
        Dim sKW, sVal As String
        Dim iNdx As Integer
        On Error GoTo ErrHandler

        ' pFldsAR must have at least iNdx+1 entries. A shorter value array raises an index error,
        ' which goes to ErrHandler.
        iNdx = UBound(pKWAR)
        If pEnd > -1 Then
            iNdx = pEnd
        End If
        sCon = pS
        ' Replacements run in index order on text already partly filled, so a value that contains
        ' a later keyword is filled too. For example, if the value at index 1 is "%lname%" and
        ' index 2 holds "ABC", the result shows "ABC" in both places.
        For I = pStart To iNdx
            sVal = pFldsAR(I)
            ' With pDoReplaceAll True (the default) both cleaning steps run. To run just one, pass
            ' pDoReplaceAll False and set the other flag False. ReplaceHTMLChars2Norm always runs
            ' before ReplacePgmCharsHTM2Norm.
            If pDoReplaceAll Or pDoReplaceHTML Then
                sVal = ReplaceHTMLChars2Norm(sVal, False, "!")
            End If
            If pDoReplaceAll Or pDoReplacePgm Then
                sVal = ReplacePgmCharsHTM2Norm(sVal, False, "!")
            End If
            sKW = pKWAR(I)


            ' Replace replaces every occurrence, matching case-sensitively. Because keywords end
            ' in %, "%phone%" does not match inside "%phone2%".
            sCon = Replace(sCon, sKW, sVal)


            ' bill use low case for now
            iCnt = InStr(sCon, "<web:>")
            If iCnt > 0 Then
                I = I
            End If

        Next
        CommFldsReplaceFun = sCon

        Exit Function
' Outside MyTesting, the error is logged and the text is returned with the substitutions made
' before the failing index.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Comm Flds Replace Fun Err=" & Ern & " " & Erd
        If MyTesting Then

            Stop
            Exit Function
            Resume
        End If

        Call fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        ' Returns the partly filled text rather than nothing, so callers still get a string after
        ' a failure.
        CommFldsReplaceFun = sCon
    End Function


End Module
