#Region "Imports"
Imports Interop.qbposfc4
#End Region

''' <summary>
''' Every member here is a module field, so VB treats it as Shared: one copy serves the whole
''' program, and a value written by one routine is the value the next reader sees until something
''' overwrites it. Object fields, arrays, lists and Collection objects all start as Nothing and must
''' be created or dimensioned before use; numeric fields start at 0 and Boolean fields at False.
''' </summary>
Module QBPOSCommon

#Region "Constants"

    ''' <summary>
    ''' Together with the minor constant below, this gives the highest request version as major 3,
    ''' minor 0; being Const, both are fixed at compile time and cannot be raised at run time.
    ''' </summary>
    Public Const qbXMLMaxVerMajorConSht As Short = 3
    Public Const qbXMLMaxVerMinorConSht As Short = 0
    ''' <summary>
    ''' Writable counterparts of the two constants above, both Short and starting at 0, so a reader
    ''' that checks them before they are assigned sees version 0.0.
    ''' </summary>
    Public qbMajSht As Short
    Public qbMinSht As Short
    ''' <summary>
    ''' Both flags start False until some routine assigns them.
    ''' </summary>
    Public ItIsQBOE As Boolean
    Public DoingQBOE As Boolean

    ''' <summary>
    ''' The text contains the ® character, so a comparison against this constant matches only input
    ''' that carries that same character.
    ''' </summary>
    Public Const AccntAP As String = "QuickBooks Point Of Sale®"
    ''' <summary>
    ''' Arrays declared without bounds are Nothing until ReDim, so indexing either of these before
    ''' that throws a NullReferenceException.
    ''' </summary>
    Public QBPOSXMLDesc1AR() As String
    Public QBPOSXMLDesc2AR() As String
    Public Const QBPOSXMLDesc1Con As String = ""
    Public Const QBPOSXMLDesc2Con As String = "desc2"

    'BEGIN:Store Constants
    Public Const MaxChannelsEn As Short = 15

    ''' <summary>
    ''' Each of these holds one SDK request or response object at a time, so building a second
    ''' receipt or order through the same field replaces the reference to the first.
    ''' </summary>
    Public tSRA As ISalesReceiptAdd
    Public tSOA As ISalesOrderAdd
    Public tSRR As ISalesReceiptRet
    Public tSOR As ISalesOrderRet
    Public tSRIR As ISalesReceiptItemRet

    ''' <summary>
    ''' Company and store objects from the SDK; they stay Nothing until code assigns them from a
    ''' response.
    ''' </summary>
    Public CompanyRet As ICompanyRet
    Public StoreList As IStoreList
    Public Store As IStore
    'END:Store Constants

#Region "Customer Constants"
    ''' <summary>
    ''' Caps customer custom fields at 20 as a Short; an array sized with ReDim x(MaxCustFldsEn)
    ''' gets 21 slots, 0 through 20, because VB upper bounds are inclusive.
    ''' </summary>
    Public Const MaxCustFldsEn As Short = 20
#End Region


#Region "Item Constants"
    Private QBPOS_bBeenHere As Boolean
    ''' <summary>
    ''' These strings start as Nothing rather than as text, so calling a method such as Trim on one
    ''' before it is assigned throws; the &amp; operator and Len treat Nothing as having no
    ''' characters.
    ''' </summary>
    Public UPC As String
    Public MPN As String
    Public ASin As String
    Public ISBN As String
    Public ProductTaxCode As String
#End Region

#Region "Tender constants "
    ''' <summary>
    ''' Tender kinds are numbered 0 to 6 in the order account, cash, check, credit card, debit card,
    ''' deposit and gift, and 7 names the total.
    ''' </summary>
    Public Const TenderAccntEn As Short = 0
    Public Const TenderCashEn As Short = 1
    Public Const TenderCheckEn As Short = 2
    Public Const TenderCreditCardEn As Short = 3
    Public Const TenderDebitCardEn As Short = 4
    Public Const TenderDepositEn As Short = 5
    Public Const TenderGiftEn As Short = 6
    Public Const TenderTotalEn As Short = 7
    ''' <summary>
    ''' TenderMaxEn equals TenderTotalEn, so a loop For i = TenderAccntEn To TenderMaxEn runs eight
    ''' times, covering the seven kinds and the total, and an array declared with upper bound
    ''' TenderMaxEn has eight slots, 0 through 7.
    ''' </summary>
    Public Const TenderMaxEn As Short = 7

    ''' <summary>
    ''' Each tender kind has four fields that follow the SDK's split between request and response
    ''' objects: an add list, a single add entry, a returned list and a single returned entry. Each
    ''' field holds one reference, so two tenders of the same kind handled at once need separate
    ''' variables.
    ''' </summary>
    Public TenderAccountAddList As ITenderAccountAddList
    Public TenderCashAddList As ITenderCashAddList
    Public TenderCheckAddList As ITenderCheckAddList
    Public TenderCreditCardAddList As ITenderCreditCardAddList
    Public TenderDebitCardAddList As ITenderDebitCardAddList
    Public TenderDepositAddList As ITenderDepositAddList
    Public TenderGiftAddList As ITenderGiftAddList

    Public TenderAccountAdd As ITenderAccountAdd
    Public TenderCashAdd As ITenderCashAdd
    Public TenderCheckAdd As ITenderCheckAdd
    Public TenderCreditCardAdd As ITenderCreditCardAdd
    Public TenderDebitCardAdd As ITenderDebitCardAdd
    Public TenderDepositAdd As ITenderDepositAdd
    Public TenderGiftAdd As ITenderGiftAdd

    Public TenderAccountRetList As ITenderAccountRetList
    Public TenderCashRetList As ITenderCashRetList
    Public TenderCheckRetList As ITenderCheckRetList
    Public TenderCreditCardRetList As ITenderCreditCardRetList
    Public TenderDebitCardRetList As ITenderDebitCardRetList
    Public TenderDepositRetList As ITenderDepositRetList
    Public TenderGiftRetList As ITenderGiftRetList

    Public TenderAccountRet As ITenderAccountRet
    Public TenderCashRet As ITenderCashRet
    Public TenderCheckRet As ITenderCheckRet
    Public TenderCreditCardRet As ITenderCreditCardRet
    Public TenderDebitCardRet As ITenderDebitCardRet
    Public TenderDepositRet As ITenderDepositRet
    Public TenderGiftRet As ITenderGiftRet
#End Region

#Region "InventoryAdjustment"
    ''' <summary>
    ''' Quantity adjustments use the same split as tenders: request objects for the add, its item
    ''' add list and the query, and response objects for the returned adjustment, its list and its
    ''' item lines.
    ''' </summary>
    Public InventoryQtyAdjustmentAdd As IInventoryQtyAdjustmentAdd
    Public InventoryQtyAdjustmentRet As IInventoryQtyAdjustmentRet
    Public InventoryQtyAdjustmentItemAddList As IInventoryQtyAdjustmentItemAddList
    Public InventoryQtyAdjustmentRetList As IInventoryQtyAdjustmentRetList
    Public InventoryQtyAdjustmentQuery As IInventoryQtyAdjustmentQuery

    Public InventoryQtyAdjustmentItemRetList As IInventoryQtyAdjustmentItemRetList
    Public InventoryQtyAdjustmentItemRet As IInventoryQtyAdjustmentItemRet
    ''' <summary>
    ''' Microsoft.VisualBasic.Collection indexes from 1, not 0, compares string keys without regard
    ''' to case, and throws if Add is given a key already present, so code filling these collections
    ''' has to skip or remove duplicates first.
    ''' </summary>
    Public InventoryQtyAdjustmentCollection As Microsoft.VisualBasic.Collection
    Public InventoryQtyAdjustmentLineCollection As Microsoft.VisualBasic.Collection


#End Region

#Region "Department"
    Public DepartmentRet As IDepartmentRet
    Public DepartmentRetList As IDepartmentRetList
    Public DepartmentQuery As IDepartmentQuery
    Public DepartmentAdd As IDepartmentAdd
    Public DepartmentMod As IDepartmentMod
    Public DepartmentCollection As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' These List(Of String) fields start as Nothing and nothing ties their lengths, so reading the
    ''' same index from each is only valid where every list was filled in the same order to the same
    ''' count.
    ''' </summary>
    Public DepartmentCodeLO As List(Of String)
    Public DepartmentCodeUCLO As List(Of String)
    Public DepartmentNameLO As List(Of String)
    Public DepartmentListIDLO As List(Of String)

#End Region

#Region "Data Extensions "
    ''' <summary>
    ''' DataExtAdd further down has the same interface type but is a separate field, so assigning
    ''' one leaves the other unchanged.
    ''' </summary>
    Public DataExt As IDataExtAdd
#End Region

#Region "Receive Payment"

    Public ReceivePaymentCollection As Microsoft.VisualBasic.Collection

#End Region

#Region "Sales Receipt"
    ''' <summary>
    ''' Transaction totals are kept twice, as text here and as Double below; nothing in this module
    ''' keeps the two forms in step, so the code that changes one has to update the other.
    ''' </summary>
    Public sQBRetTxnAmt As String
    Public sQBRetTxnTaxTotal As String
    Public sQBRetTxnTax1Total As String
    Public sQBRetTxnTax2Total As String
    Public sQBRetTxnSubSubTot As String

    ''' <summary>
    ''' Doubles hold binary fractions, so 0.1 + 0.2 gives 0.30000000000000004; an exact comparison
    ''' of these totals against amounts read from text can fail unless both sides are rounded to
    ''' cents, for example with Math.Round(x, 2).
    ''' </summary>
    Public dQBRetTxnAmt As Double
    Public dQBRetTxnTaxTotal As Double
    Public dQBRetTxnTax1Total As Double
    Public dQBRetTxnTax2Total As Double
    Public dQBRetTxnSubSubTot As Double
    Public CustomerTypeCollection As Microsoft.VisualBasic.Collection
    Public ShipMethodCollection As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Declared as Object, unlike the typed TheShippingItemObj further down, so it accepts any
    ''' value and member calls on it are late-bound and checked only at run time.
    ''' </summary>
    Public TheShippingItemOrObj As Object

    Public ClassCollection As Microsoft.VisualBasic.Collection
    Public TemplateCollection As Microsoft.VisualBasic.Collection
    Public CurrentVersion As Object
#End Region

#Region "PhoneNumber"
    Public PhoneNo As String
    Public PhoneNo2 As String
    Public nxtPhoneNo As String
    Public nxtPhoneNo2 As String
#End Region

#Region "DocNum"
    ''' <summary>
    ''' UseDocNum is a String, not a Boolean, so any test on it compares text; iDocNumMaxLen is an
    ''' Integer starting at 0.
    ''' </summary>
    Public UseDocNum As String
    Public iDocNumMaxLen As Integer
    Public DocNumWithPrefix As String
    Public UseDocNumPrefix As String
#End Region

#Region "Accounts"
    Public AccountCollection As Microsoft.VisualBasic.Collection

#End Region

#Region "Quantity Type"
    ''' <summary>
    ''' The name and initials arrays are sized separately, so an index such as SalesRepNdx that is
    ''' valid in one can still throw IndexOutOfRangeException in the other if their bounds differ.
    ''' </summary>
    Public SalesRepNamesAR() As String
    Public SalesRepInitialsAR() As String
    Public SalesRepNdx As Integer
    Public SalesRepCollection As Microsoft.VisualBasic.Collection

    Public PaymethMethodCollection As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Method names, list IDs and edit sequences sit in three separate arrays with PayMNdx as a
    ''' shared Integer starting at 0; keeping them the same length is left to the code that fills
    ''' them.
    ''' </summary>
    Public PayMethAR() As String
    Public PayMethListIDAR() As String
    Public PayMNdx As Integer

    Public PayMethEditSequenceAR() As String
#End Region

#Region "Payment Method"
    ''' <summary>
    ''' PaymentMethodCollection and PaymethMethodCollection above are separate fields, so filling
    ''' one leaves the other Nothing.
    ''' </summary>
    Public PaymentMethodCollection As Microsoft.VisualBasic.Collection
#End Region

    Public Cust1Ret As ICustomerRet
    Public bDoingListAR As Boolean

#Region "Common QBPOS variables used in many classes"
    'this is for foreground and background polling
    Public DoingPOSFun As String
    ' Using the QBPOS Object to send and receive messages
    Public QBPOSSessionManager As QBPOSSessionManager

    Public MinReqLen As Integer    ' Minimum string length as will be inserted into variables
#End Region

#Region "Countries"
    ''' <summary>
    ''' Country codes are plain strings, so under the default Option Compare Binary a test with = is
    ''' case-sensitive and "us" does not match US.
    ''' </summary>
    Public Const US As String = "US"
    Public Const AU As String = "AU"
    Public Const CA As String = "CA"
    ''' <summary>
    ''' Canadian and CA hold the same text, so a check against either matches the same input, and a
    ''' Select Case that lists both enters only the first one written.
    ''' </summary>
    Public Const Canadian As String = "CA"
    Public Const UK As String = "UK"
    Public Const NZ As String = "NZ"
    Public Const SN As String = "SN"
#End Region


    ''' <summary>
    ''' This is a Const True, so any If InstallQBFC test always takes its true branch.
    ''' </summary>
    Public Const InstallQBFC As Boolean = True

    ' Response is returned from QBPOS
    Public Response As IResponse

    ''' <summary>
    ''' This hold the type of the last request that was sent to QBPOS.
    ''' </summary>
    ''' <remarks></remarks>
    Public ResponseType As Short

    'Values set by reply
    Public ResponsePOsAR() As IResponse
    Public ResponsePOsExcpAR() As IResponse
    Public ItemCntAR() As UInteger

    Public SupQtyTypesAR() As ENItemType

    ''' <summary>
    ''' Same text as US, so a country that falls back to this default compares equal to US.
    ''' </summary>
    Public Const DefaultCountry As String = "US"

#Region "Error Numbers"
    ''' <summary>
    ''' Visual Basic run-time error numbers as read from Err.Number: 429 is raised when an ActiveX
    ''' object cannot be created and 438 when an object lacks the called property or method.
    ''' </summary>
    Public Const ErrActiveXNotInstalled As Integer = 429
    Public Const ErrFunctionNotSupported438 As Integer = 438
    ''' <summary>
    ''' Ends in a space so that an amount appended with &amp;, such as NotBalancedCon &amp; "1.25",
    ''' reads as one sentence.
    ''' </summary>
    Public Const NotBalancedCon As String = "The receipt is not balanced. Undefined amount is "
    Public Const QBStatusErrNotBalCon As Integer = 20004

    ''' <summary>
    ''' qbErrNotUp and qbErrNotStarted below hold the same value, so either name matches the same
    ''' error, and a Select Case that names both enters only the first matching case.
    ''' </summary>
    Public Const qbErrNotInVer As Integer = -2147220725
    Public Const qbErrCommErr As Integer = -2147220477
    Public Const qbErrIgnore As Integer = -999999
    Public Const qbErrNotAuth As Integer = -2147220460
    Public Const qbErrNotAuth2 As Integer = -2147220454

    Public Const qbErrNotOpen As Integer = -2147220457

    Public Const qbErrNotUp As Integer = -2147220458
    Public Const qbErrNotStarted As Integer = -2147220458
    Public Const qbErrNeedsConnector As Integer = -2147220433
    Public Const qbErrNotUp2 As Integer = -2147220472
    ''' <summary>
    ''' Positive, unlike the large negative codes around it.
    ''' </summary>
    Public Const qbErrNotsupported As Integer = 1030
    Public Const qbErrWrongVer As Integer = -2147220445
#End Region

    ''' <summary>
    ''' Each suffix gives a separate request set, so several requests can be built and held at once
    ''' without one overwriting another; the response sets below use the same suffixes.
    ''' </summary>
    Public RequestMsgSet As IMsgSetRequest
    Public RequestMsgSetC As IMsgSetRequest
    Public RequestMsgSetQ As IMsgSetRequest
    Public RequestMsgSetD As IMsgSetRequest
    Public RequestMsgSetE As IMsgSetRequest
    Public RequestMsgSetI As IMsgSetRequest
    Public RequestMsgSetV As IMsgSetRequest
    Public RequestMsgSetX As IMsgSetRequest
    Public RequestMsgSetPO As IMsgSetRequest
    Public RequestMsgSetTQ As IMsgSetRequest

    ''' <summary>
    ''' Batch arrays that stay Nothing until ReDim; nothing ties their lengths to the matching
    ''' response arrays ResponseMsgSetPOAR, ResponseMsgSetPOsExcpAR and ResponseMsgSetAR.
    ''' </summary>
    Public RequestMsgSetPOAR() As IMsgSetRequest
    Public RequestMsgSetPOsExcpAR() As IMsgSetRequest
    Public RequestMsgSetAR() As IMsgSetRequest

    Public ResponseMsgSet As IMsgSetResponse
    Public ResponseMsgSetC As IMsgSetResponse
    Public ResponseMsgSetE As IMsgSetResponse
    Public ResponseMsgSetQ As IMsgSetResponse
    Public ResponseMsgSetD As IMsgSetResponse
    Public ResponseMsgSetI As IMsgSetResponse
    Public ResponseMsgSetV As IMsgSetResponse
    Public ResponseMsgSetX As IMsgSetResponse
    Public ResponseMsgSetPO As IMsgSetResponse
    Public ResponseMsgSetTQ As IMsgSetResponse

    Public ResponseMsgSetPOAR() As IMsgSetResponse
    Public ResponseMsgSetPOsExcpAR() As IMsgSetResponse
    Public ResponseMsgSetAR() As IMsgSetResponse    ' Response messages for multiple rec batches

#Region "Item Inventory Assembly"
    Public ItemInventoryAssemblyCollection As Microsoft.VisualBasic.Collection
#End Region


#Region "Item Group"
    Public ItemGroupCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Items"
    Public ItemCollection As Microsoft.VisualBasic.Collection
    Public ItemInventoryUpdateCol As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' An enum field starts at whichever ENItemType member has the value 0, not at a chosen
    ''' default.
    ''' </summary>
    Public UseOrItemType As ENItemType
#End Region

#Region "Item Inventory"
    Public ItemInventoryCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Item NonInventory"
    Public ItemNonInventoryCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Item Service"
    Public ItemServiceCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Item OtherCharge"
    Public ItemOtherChargesCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Purchase Order"
    Public PoNum As String
    Public Contact As String

    ''' <summary>
    ''' Price and cost are each held as text and as Double; converting with CDbl follows the current
    ''' culture, so "1,50" and "1.50" parse differently under different regional settings.
    ''' </summary>
    Public PriceStr As String
    Public PriceStrSave As String   ''' DO NOT HIDE
    Public PriceDbl As Double
    Public CostStr As String
    Public CostDbl As Double
    Public CostAmtStr As String
    Public CostAmtDbl As Double

#End Region 'Purchase Order 


    'Define Common Vars Use By Many Classes
    Public SoNum As String
    ''' <summary>
    ''' General-purpose strings shared by many routines; each holds only the last value written, so
    ''' one routine filling cName or InvDate replaces whatever another routine left there.
    ''' </summary>
    Public cName As String
    Public InvDate As String
    Public Terms As String
    Public Vendor As String
    Public ItemDesc As String
    Public ItemTotAmt As String
    Public InvAmt As String

    ' Group is interchangable with Class if both are not active
    Public ItemGrp As String   ' the group to group adds items to 
    Public InvNo As String   ' the second reference number for the above invoice no

    Public CustNm As String ' The temp holding tank for custome name used for adds to lists. This is the generic one
    Public pEnding As String 'used to hold the payment term till written

#Region "Trns special section"
    ' Objects to defines items used in POSe to QBPOS transactions
    Public TrnsObj As Object


#End Region


#Region "Zero Tax"

    Public ZeroSalesTaxName As String
    Public ZeroSalesTaxListID As String

    ''' <summary>
    ''' All three are distinct negative Integers, below any array index, so a plain comparison tells
    ''' them apart from each other and from a zero-or-positive index.
    ''' </summary>
    Public Const PaySalesTaxDontKnowCon As Integer = -33
    Public Const PaySalesTaxDontKnow2Con As Integer = -22
    Public Const PaySalesTaxNone As Integer = -11

    Public SalesTaxCodeCollection As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Codes and taxable flags are separate arrays indexed through sTaxNdx; Boolean slots start
    ''' False after ReDim, so a code whose flag was never set reads as not taxable.
    ''' </summary>
    Public SalesTaxCodesAR() As String
    Public SalesTaxCodeIsTaxableAR() As Boolean
    Public SalesTaxCodeName As String
    Public sTaxNdx As Integer
    Public upItemTaxCode As String

#End Region

    ''' <summary>
    ''' SalesOrderAdd here and tSOA above share the ISalesOrderAdd type but are separate references,
    ''' so work built through one is not visible through the other.
    ''' </summary>
    Public SalesOrderItemAdd As ISalesOrderItemAdd
    Public SalesOrderCollection As Microsoft.VisualBasic.Collection
    Public SalesOrderAdd As ISalesOrderAdd

    Public SalesOrderItemRet As ISalesOrderItemRet
    Public SalesOrderRet As ISalesOrderRet
    Public SalesOrderRetList As ISalesOrderRetList
    Public SalesOrderMod As ISalesOrderMod

    Public SalesOrderQuery As ISalesOrderQuery
    Public SalesOrderLineCollection As Microsoft.VisualBasic.Collection



#Region "Sales Receipt"
    ''' <summary>
    ''' SalesReceiptAdd and tSRA share a type but are separate fields, as are SalesReceiptItemRet
    ''' and tSRIR; assigning one of a pair leaves the other unchanged.
    ''' </summary>
    Public SalesReceiptCollection As Microsoft.VisualBasic.Collection
    Public SalesReceiptAdd As ISalesReceiptAdd
    Public SalesReceiptItemAdd As ISalesReceiptItemAdd
    Public SalesReceiptItemRet As ISalesReceiptItemRet
    Public SalesReceiptRet As ISalesReceiptRet
    Public SalesReceiptRetList As ISalesReceiptRetList

    Public SalesReceiptLineCollection As Microsoft.VisualBasic.Collection
    Public SalesReceiptItemRetList As ISalesReceiptItemRetList
    Public SalesReceiptQuery As ISalesReceiptQuery
#End Region

#Region "Customer Common Variables"

    ''' <summary>
    ''' ThisCustomerRet, CustomerRet and Cust1Ret above all have the ICustomerRet type and are three
    ''' separate references.
    ''' </summary>
    Public ThisCustomerRet As ICustomerRet
    Public CustomerAdd As ICustomerAdd
    Public CustomerQuery As ICustomerQuery
    Public CustomerRet As ICustomerRet
    Public CustomerRetList As ICustomerRetList

    Public CustomerCollection As Microsoft.VisualBasic.Collection
    Public CustomerMod As ICustomerMod
    Public CustomerNm As String
    ''' <summary>
    ''' CustModCnt starts at 0 and bIsOrigCustNm at False.
    ''' </summary>
    Public CustModCnt As Integer
    Public bIsOrigCustNm As Boolean
    Public CustTaxCategory As String

    ' Customer local constant items
    Public CustomerTypeAR() As String
    Public CustomerNameAR() As String   ' must use whole name minus trimmed info
    ''' <summary>
    ''' These one-dimensional customer arrays start as Nothing and nothing ties their bounds, so an
    ''' index such as cNdx or ThisCustomerNdx is valid only in arrays sized to cover it; ReDim
    ''' Preserve keeps existing entries when one is grown, while a plain ReDim clears them.
    ''' </summary>
    Public CustomerFullNameAR() As String
    Public CustomerTaxCategoryAR() As String
    Public CustomerEmailAR() As String
    Public CustomerLNameAR() As String
    Public CustomerFNameAR() As String
    Public CustomerCompanyAR() As String
    Public CustomerStreetAR() As String
    Public CustomerCityAR() As String
    Public CustomerZipAR() As String
    Public CustomerPhone1AR() As String
    Public CustomerPhone2AR() As String
    Public CustomerPhone3AR() As String
    Public CustomerPhone4AR() As String

    ' Customer API variables passed back to program
    Public CustomerCustomFldValuesAR(,) As String
    ''' <summary>
    ''' For two-dimensional arrays like these, ReDim Preserve can change only the last dimension, so
    ''' growing the first dimension while keeping data needs a new array and a copy.
    ''' </summary>
    Public CustomerCustomFldNamesAR(,) As String
    Public CustomerListIDAR() As String
    Public CustomerEditSequenceAR() As String

    ''' <summary>
    ''' Boolean slots start False after ReDim, so a customer counts as unconfirmed until code sets
    ''' its flag.
    ''' </summary>
    Public CustomerConfirmedBolAR() As Boolean

    Public CustomFldNames4ItemsCboAR() As String
    Public CustomFldValues4ItemsCboAR() As String
    Public CustomFldNames4CustomersCboAR() As String
    Public CustomFldValues4CustomersCboAR() As String
    ''' <summary>
    ''' Both indexes are Integers starting at 0, which is a valid first slot once an array is
    ''' dimensioned, so an index never assigned reads the first customer rather than failing.
    ''' </summary>
    Public cNdx As Integer
    Public ThisCustomerNdx As Integer
#End Region


#Region "Vendor Variables"
    Public POVendorsAR() As String
    Public POVNdx As Integer
    Public ThisPOVendorNdx As Integer
    Public ThisPONdx As Integer
    Public VendorAdd As IVendorAdd
    Public VendorMod As IVendorMod
    Public VendorQuery As IVendorQuery
    Public VendorRet As IVendorRet
    Public VendorRetList As IVendorRetList
    Public VendorCollection As Microsoft.VisualBasic.Collection
#End Region

#Region "Purchase Order"
    Public PurchaseOrderItemCollection As Microsoft.VisualBasic.Collection
    Public PurchaseOrderCollection As Microsoft.VisualBasic.Collection
    Public PurchaseOrderItemRet As IPurchaseOrderItemRet
    Public PurchaseOrderItemAdd As IPurchaseOrderItemAdd

    Public PurchaseOrderQuery As IPurchaseOrderQuery
    Public PurchaseOrderRetList As IPurchaseOrderRetList
    Public PurchaseOrderRet As IPurchaseOrderRet
    Public PurchaseOrderMod As IPurchaseOrderMod
    Public PurchaseOrderAdd As IPurchaseOrderAdd
    ''' <summary>
    ''' Each filter field holds one SDK reference, so building a second query through the same field
    ''' replaces the earlier filter.
    ''' </summary>
    Public TxnFilter As ITxnDateFilter
    Public OrTxnDateRangeFilter As IORTxnDateFilters


    ''' <summary>
    ''' PurchaseOrderLineRet and PurchaseOrderItemRet above share a type but are separate fields.
    ''' </summary>
    Public PurchaseOrderLineRet As IPurchaseOrderItemRet
    ''' <summary>
    ''' The add and mod arrays each have an Excp companion; all start as Nothing until ReDim, and
    ''' nothing here keeps a pair the same length.
    ''' </summary>
    Public PurchaseOrderAddAR() As IPurchaseOrderAdd
    Public PurchaseOrderItemAddAR() As IPurchaseOrderItemAdd
    Public PurchaseOrderModAR() As IPurchaseOrderMod
    Public PurchaseOrderModExcpAR() As IPurchaseOrderMod
    Public PurchaseOrderItemModAR() As IPurchaseOrderItemMod
    Public PurchaseOrderItemModExcpAR() As IPurchaseOrderItemMod

    Public PurchaseOrderAddExcpAR() As IPurchaseOrderAdd
    Public PurchaseOrderItemAddExcpAR() As IPurchaseOrderItemAdd

#End Region

    'Used in Selling prices items
    Public theItemFeesRet As IItemInventoryRet
    ''' <summary>
    ''' These fields share the IItemInventoryRet type, so each can hold any returned inventory item.
    ''' </summary>
    Public ItemDonationsRet As IItemInventoryRet
    Public TheItemOtherRet As IItemInventoryRet
    Public TheItemAnotherRet As IItemInventoryRet
    Public TheItemHandlingRet As IItemInventoryRet
    Public TheItemShortageRet As IItemInventoryRet
    Public TheItemOverageRet As IItemInventoryRet
    ''' <summary>
    ''' Starts at the ENItemType member with value 0 until assigned.
    ''' </summary>
    Public TheShippingItemOrType As ENItemType
    Public TheShippingItemObj As IItemInventoryRet
    Public TheItemTaxRet As IItemInventoryRet

    ' To save it is not reteieved each time when doing an invoice
    Public SalesTaxItemsAR() As String
    ''' <summary>
    ''' Names and rates sit in separate arrays with SalesTaxNdx as a shared Integer index; rate
    ''' slots start at 0.0 after ReDim, so an unset rate adds no tax when multiplied into an amount.
    ''' </summary>
    Public dSalesTaxItemsRateAR() As Double
    Public SalesTaxNdx As Integer
    Public ItemSalesTaxCollection As Microsoft.VisualBasic.Collection
    Public ItemSalesTaxGroupCollection As Microsoft.VisualBasic.Collection
    Public ItemInventoryMod As IItemInventoryMod

#Region "Item Sub Total"
    Public ItemSubTotalCollection As Microsoft.VisualBasic.Collection
#End Region


#Region "Items"
    ''' <summary>
    ''' ItemObj and ItemInventoryAdd share a type, as do ItemQuery and ItemInventoryQuery;
    ''' ItemServiceRet has the same inventory return type as ItemInventoryRet. Each pair is two
    ''' separate references.
    ''' </summary>
    Public ItemInventoryAdd As IItemInventoryAdd
    Public ItemInventoryQuery As IItemInventoryQuery
    Public AvailableQtyList As IAvailableQtyList
    Public AvailableQty As IAvailableQty
    Public ItemObj As IItemInventoryAdd
    Public ItemQuery As IItemInventoryQuery
    Public ItemServiceRet As IItemInventoryRet
    Public ItemInventoryRet As IItemInventoryRet
    Public ItemInventoryRetList As IItemInventoryRetList
#End Region

#Region "Item Discount"
    Public ItemDiscountCollection As Microsoft.VisualBasic.Collection
#End Region

    Public Template As String

    ''' <summary>
    ''' TxnId and EditSequence hold a single transaction at a time; the arrays below hold several
    ''' under a common index.
    ''' </summary>
    Public TxnId As String
    Public EditSequence As String

    ' Used to the line id for credits and debits, especially on vendors.
    Public TxnLineID As String

    Public TxnIDAR() As String
    Public EditSequenceAR() As String

#Region "List"
    Public ListID As String
#End Region

    ''' <summary>
    ''' Declared with no As clause, so with Option Strict Off these are Object, and any member
    ''' reached through them is late-bound and checked only at run time.
    ''' </summary>
    Public QBMaxVer
    Public QBFCLatestVersion
    Public VersionSupportedAR
    Public EstimateTxnId
    Public EstimateEditSequence
    Public CustomerListIDfromEstimate
    Public EstimateLineCollection As Microsoft.VisualBasic.Collection

    Public VoucherCollection As Microsoft.VisualBasic.Collection
    Public VoucherItemCollection As Microsoft.VisualBasic.Collection


#Region "Bill"
    ''' <summary>
    ''' The field named IVoucherRetList and the field VoucherRetList below share the same interface
    ''' type but are separate references.
    ''' </summary>
    Public VoucherQuery As IVoucherQuery
    Public VoucherRet As IVoucherRet
    Public IVoucherRetList As IVoucherRetList
    Public VoucherAdd As IVoucherAdd
    Public VoucherItemAdd As IVoucherItemAdd
    Public VoucherItemAddList As IVoucherItemAddList
    Public VoucherItemRet As IVoucherItemRet
    Public VoucherItemRetList As IVoucherItemRetList
    Public VoucherNumberFilter As IVoucherNumberFilter
    Public VoucherNumberRangeFilter As IVoucherNumberRangeFilter
    Public VoucherRetList As IVoucherRetList
#End Region

    ''' <summary>
    ''' Status code and severity are held as String, so a numeric test needs a conversion such as
    ''' CInt first, which throws on text that is not a number.
    ''' </summary>
    Public StatusCode As String
    Public StatusMessage As String
    Public StatusSeverity As String

#Region "Vendors"
    Public VendorCompanyNameAR() As String
    Public VendorCodeAR() As String
    Public VendorListIDAR() As String
    Public VendorCurrencyNameAR() As String
    ''' <summary>
    ''' VendNdx and ThisVendorNdx are Integers starting at 0 and index the vendor arrays above,
    ''' which must be sized to cover them first.
    ''' </summary>
    Public VendNdx As Integer
    Public ThisVendorNdx As Integer
#End Region

    Public ItemsNeededCol As Microsoft.VisualBasic.Collection

#Region "Item Common Vars"
    Public Item As String
    Public ItemType As String
    Public ItemName As String
    Public ItemParentName As String
    ''' <summary>
    ''' Two-dimensional, so ReDim Preserve can grow only its last dimension.
    ''' </summary>
    Public ItemOptionsAR(,) As String

    'These used to store retrived Item Prices and QtyonHand, a cache of Invéntory Values
    Public ItemXNamePrevAR() As String
    Public ItemXFNPrevAR() As String   'Full Name plus Parent  If Avalible 
    ''' <summary>
    ''' The Prev arrays keep name, full name, list ID and four quantity figures, the same quantity
    ''' set as the current item arrays below, with ItemXPrevNdx as their own index; nothing here
    ''' copies values from one set to the other.
    ''' </summary>
    Public ItemXListIDPrevAR() As String
    Public ItemXQtyOnHandPrevAR() As Double
    ''' <summary>
    ''' VB identifiers ignore case, so the lowercase x here names the same identifier however it is
    ''' capitalised elsewhere.
    ''' </summary>
    Public ItemxQtyOnPOPrevAR() As Double
    Public ItemXQtyOnCustomerOrderPrevAR() As Double
    Public ItemXQtyPendingPrevAR() As Double
    Public ItemXQtyMyCalcAvailPrevAR() As Double
    Public ItemXPrevNdx As Integer

#End Region

    ' Item values for retrieved items, these remain open and active while program is running
    'this is the generic one that should be used for most Items
    Public ItemXNameAR() As String
    Public ItemXFNAR() As String   'Full Name plus Parent  If Avalible 
    ''' <summary>
    ''' The current item arrays share ItemXndx and ThisItemNdx as Integer indexes starting at 0;
    ''' each array has to be sized to cover an index before it is read, and a ReDim without Preserve
    ''' clears every entry of the array it resizes.
    ''' </summary>
    Public ItemXListIDAR() As String
    Public ItemXDesc1AR() As String
    Public ItemXDesc2AR() As String
    Public ItemXUPCAR() As String
    ' Just like UPC, but store SKU if no UPC
    Public ItemXSKUAR() As String
    Public ItemXEditSequenceAR() As String

    ''' <summary>
    ''' Price and order cost are kept as text; turning them into numbers with CDbl depends on the
    ''' current culture's decimal separator.
    ''' </summary>
    Public ItemXPriceAR() As String
    Public ItemXOrderCostAR() As String
    Public ItemXVendorAR() As String
    Public ItemXVendorListIDAR() As String
    Public ItemXTypeStrAR() As String
    Public ItemXTypeCodeAR() As String
    ''' <summary>
    ''' Two-dimensional, so growing the first dimension with data kept needs a new array and a copy,
    ''' since ReDim Preserve changes only the last.
    ''' </summary>
    Public ItemXCustomFldValuesAR(,) As String
    Public ItemXCustomFldNamesAR(,) As String
    Public ItemXUOMNmAR() As String
    Public ItemXUOMALUAR() As String
    Public ItemXUOMUPCAR() As String
    Public ItemXALUAR() As String
    Public ItemXDBProdIDAR() As String
    Public ItemXSizeAR() As String
    Public ItemXAttributeAR() As String
    ''' <summary>
    ''' Integer slots start at 0 after ReDim.
    ''' </summary>
    Public ItemXVendorNdxAR() As Integer
    Public ItemXNoAR() As Integer
    Public ItemXUOMNoOfAR() As Integer

    ''' <summary>
    ''' Boolean slots start False after ReDim, so an item counts as not a duplicate and not
    ''' confirmed until code sets the flag.
    ''' </summary>
    Public ItemXsalesAndPurchaseAR() As Boolean
    Public ItemXIsDupAR() As Boolean
    Public ItemXConfirmedAR() As Boolean
    Public ItemXConfirmedRecentAR() As Boolean

    ''' <summary>
    ''' Double slots start at 0.0 after ReDim; ItemXQtyMyCalcAvailAR is a separate array, and
    ''' nothing here derives it from the other four quantities.
    ''' </summary>
    Public ItemXQtyOnHandAR() As Double
    Public ItemxQtyOnPOAR() As Double
    Public ItemXQtyOnCustomerOrderAR() As Double
    Public ItemXQtyPendingAR() As Double
    Public ItemXQtyMyCalcAvailAR() As Double
    ''' <summary>
    ''' Each slot starts at the ENItemType member with value 0.
    ''' </summary>
    Public ItemXTypeAR() As ENItemType
    Public ThisItemNdx As Integer
    Public ItemXndx As Integer

#End Region

#Region "Data Extensions "
    ''' <summary>
    ''' DataExtAdd here and DataExt earlier share the IDataExtAdd type but are separate fields.
    ''' </summary>
    Public DataExtOwnerID As String
    Public DataExtName As String
    Public DataExtType As String
    Public DataExtValue As String
    Public DataExtRet As IDataExtRet
    Public DataExtAdd As IDataExtAdd
    Public DataExtDefRetList As IDataExtDefRetList
    Public DataExtMod As IDataExtMod
#End Region


    ' Connection Status Code '
    Public Const qbNoInVerErrNo As Integer = -2147220725
    ''' <summary>
    ''' qbNoInVerErrNo above holds the same value as qbErrNotInVer, so either constant matches the
    ''' same error; ResponseList and rsList further down share the IResponseList type but are
    ''' separate references.
    ''' </summary>
    Public ResponseList As IResponseList

    ' Company fields
    Public Const QBInvModVer As Double = 2.1
    ''' <summary>
    ''' QBInvModVer above is a Double Const, so a comparison such as x &gt;= QBInvModVer uses binary
    ''' floating point. The legal address set below mirrors the regular set field for field, with
    ''' CompanyLegalProvince beside the legacy CompanyProvince.
    ''' </summary>
    Public QBCompanyName As String
    Public CompanyLegalName As String
    Public CompanyAddr1 As String
    Public CompanyAddr2 As String
    Public CompanyAddr3 As String
    Public CompanyAddr4 As String
    Public CompanyCity As String
    Public CompanyState As String
    Public CompanyPostalCode As String
    Public CompanyCountry As String
    Public CompanyLegalAddr1 As String
    Public CompanyLegalAddr2 As String
    Public CompanyLegalAddr3 As String
    Public CompanyLegalAddr4 As String
    Public CompanyLegalCity As String
    Public CompanyLegalState As String
    Public CompanyLegalPostalCode As String
    Public CompanyLegalCountry As String
    Public CompanyProvince As String ' Legacy Variable
    Public CompanyWebSite As String 'Legacy Variable
    Public CompanyLegalProvince As String
    Public CompanyEmail As String
    Public CompanyPhone As String
    Public CompanyFax As String


    Public CompanyQuery As ICompanyQuery

    Public SalesOrderItemCollection As Microsoft.VisualBasic.Collection

#Region "Variables used throughout the Module"

    Public rsList As IResponseList


    ''' <summary>
    ''' Starts False until some routine assigns it.
    ''' </summary>
    Public QBPOSOpened As Boolean

    ''' <summary>
    ''' No As clause, so with Option Strict Off it is Object and can hold any value.
    ''' </summary>
    Public Vers
    Public CustFldAR() As String
    ''' <summary>
    ''' cfNdx, cf4Indx, cf4Cndx and cf4Vndx are Short, so each holds at most 32767 and raises an
    ''' overflow past that; each sits beside the custom field array it is declared after.
    ''' </summary>
    Public cfNdx As Short
    Public CustFldUserAR() As String 'User set Customizable Field Names
    Public CustFld4ItemsAR() As String  'These are customizable fields globally assigned to Items
    Public cf4Indx As Short
    Public CustFld4CustAR() As String 'These are customizable fields globally assigned to Customers
    Public cf4Cndx As Short
    Public CustFld4VendAR() As String 'These are customizable fields globally assigned to Vendors
    Public cf4Vndx As Short

#End Region


End Module
