' Plain stand-in of the QuickBooks Point of Sale host and its SDK (Interop.qbposfc4): the interfaces.
' Each interface the program names is here. The record, request and filter interfaces share one member
' set (IQBPOSRecordBase, every member the code uses on any of them) and the list interfaces another
' (IQBPOSListBase); QBPOSRecord and QBPOSObject implement them over the XML of the request or record.
Namespace Interop.qbposfc4

    ''' <summary>
    ''' Type is declared as Object here; in the SDK it is an enum-typed object whose GetValue
    ''' returns the kind of request, response or record.
    ''' </summary>
    Public Interface IQBPOSBase
        ReadOnly Property [Type] As Object
    End Interface

    ''' <summary>
    ''' One string interface stands for every kind of field here, and its GetValue returns Object.
    ''' The SDK instead has separate field types for amounts, dates, booleans, integers and
    ''' enumerations, whose GetValue returns a Double, Date, Boolean, Integer or enum value.
    ''' </summary>
    Public Interface IQBStringType
        Function GetValue() As Object
        Sub SetValue(pValue As Object, Optional pFlag As Object = Nothing)
        Function GetAsString() As String
        Sub SetAsString(pValue As String)
        Function GetMaxLength() As Integer
    End Interface

    ''' <summary>
    ''' One list interface serves every list here, so GetAt returns Object rather than the list's
    ''' own record interface as in the SDK.
    ''' </summary>
    Public Interface IQBPOSListBase : Inherits IQBPOSBase
        ReadOnly Property Count As Integer
        Function GetAt(pIndex As Integer) As Object
        Function GetAtAsString(pIndex As Integer) As String
    End Interface

    ''' <summary>
    ''' Every record, request and filter interface below inherits this single member set, each
    ''' member read-only and typed Object. In the SDK each interface exposes only its own members,
    ''' each with its own field, list or filter type, so code can compile here against a member that
    ''' the matching SDK interface lacks.
    ''' </summary>
    Public Interface IQBPOSRecordBase : Inherits IQBPOSBase
        ReadOnly Property AccountBalance As Object
        ReadOnly Property Address As Object
        ReadOnly Property ALU As Object
        ReadOnly Property Amount As Object
        ReadOnly Property Associate As Object
        ReadOnly Property Attribute As Object
        ReadOnly Property AvailableQtyList As Object
        ReadOnly Property BillAddress As Object
        ReadOnly Property CardName As Object
        ReadOnly Property CheckNumber As Object
        ReadOnly Property City As Object
        ReadOnly Property COGSAccount As Object
        ReadOnly Property CompanyName As Object
        ReadOnly Property Cost As Object
        ReadOnly Property Country As Object
        ReadOnly Property CustomerID As Object
        ReadOnly Property CustomerListID As Object
        ReadOnly Property CustomerRef As Object
        ReadOnly Property CustomerType As Object
        ReadOnly Property DataExtName As Object
        ReadOnly Property DataExtRetList As Object
        ReadOnly Property DataExtType As Object
        ReadOnly Property DataExtValue As Object
        ReadOnly Property DepartmentCode As Object
        ReadOnly Property DepartmentListID As Object
        ReadOnly Property DepartmentName As Object
        ReadOnly Property Desc As Object
        ReadOnly Property Desc1 As Object
        ReadOnly Property Desc2 As Object
        ReadOnly Property Discount As Object
        ReadOnly Property DiscountPercent As Object
        ReadOnly Property EMail As Object
        ReadOnly Property ExtendedCost As Object
        ReadOnly Property ExtendedPrice As Object
        ReadOnly Property FirstName As Object
        ReadOnly Property FullName As Object
        ReadOnly Property IncludeRetElementList As Object
        ReadOnly Property IncomeAccount As Object
        ReadOnly Property InventoryQtyAdjustmentItemRetList As Object
        ReadOnly Property IsBelowReorder As Object
        ReadOnly Property IsEligibleForCommission As Object
        ReadOnly Property IsPrintingTags As Object
        ReadOnly Property IsSampleCompany As Object
        ReadOnly Property IsUnorderable As Object
        ReadOnly Property ItemNumber As Object
        ReadOnly Property ItemRef As Object
        ReadOnly Property ItemType As Object
        ReadOnly Property iterator As Object
        ReadOnly Property iteratorID As Object
        ReadOnly Property LastName As Object
        ReadOnly Property LastReceived As Object
        ReadOnly Property ListDelType As Object
        ReadOnly Property ListID As Object
        ReadOnly Property Manufacturer As Object
        ReadOnly Property MarginPercent As Object
        ReadOnly Property MarkupPercent As Object
        ReadOnly Property MaxReturned As Object
        ReadOnly Property MSRP As Object
        ReadOnly Property Name As Object
        ReadOnly Property NumberOfBaseUnits As Object
        ReadOnly Property OnHandStore01 As Object
        ReadOnly Property OnHandStore02 As Object
        ReadOnly Property OnHandStore03 As Object
        ReadOnly Property OnHandStore04 As Object
        ReadOnly Property OnHandStore05 As Object
        ReadOnly Property OnHandStore06 As Object
        ReadOnly Property OnHandStore07 As Object
        ReadOnly Property OnHandStore08 As Object
        ReadOnly Property OnHandStore09 As Object
        ReadOnly Property OnHandStore10 As Object
        ReadOnly Property OnHandStore11 As Object
        ReadOnly Property OnHandStore12 As Object
        ReadOnly Property OnHandStore13 As Object
        ReadOnly Property OnHandStore14 As Object
        ReadOnly Property OnHandStore15 As Object
        ReadOnly Property OnHandStore16 As Object
        ReadOnly Property OnHandStore17 As Object
        ReadOnly Property OnHandStore18 As Object
        ReadOnly Property OnHandStore19 As Object
        ReadOnly Property OnHandStore20 As Object
        ReadOnly Property ORALUFilters As Object
        ReadOnly Property ORAttributeFilters As Object
        ReadOnly Property ORCommentsFilters As Object
        ReadOnly Property ORCompanyNameFilters As Object
        ReadOnly Property ORCustomerListQuery As Object
        ReadOnly Property ORCustomerTypeFilters As Object
        ReadOnly Property ORDataExtDefQuery As Object
        ReadOnly Property ORDataExtOwner As Object
        ReadOnly Property ORDepartmentCodeFilters As Object
        ReadOnly Property ORDepartmentNameFilters As Object
        ReadOnly Property OrderCost As Object
        ReadOnly Property ORDesc1Filters As Object
        ReadOnly Property ORDesc2Filters As Object
        ReadOnly Property OREMailFilters As Object
        ReadOnly Property ORFirstNameFilters As Object
        ReadOnly Property ORInventoryQtyAdjustmentNumberFilters As Object
        ReadOnly Property ORItemNumberFilters As Object
        ReadOnly Property ORLastNameFilters As Object
        ReadOnly Property ORListTxn As Object
        ReadOnly Property ORListTxnWithMacro As Object
        ReadOnly Property ORNotesFilters As Object
        ReadOnly Property OROnHandStore01Filters As Object
        ReadOnly Property ORPhone2Filters As Object
        ReadOnly Property ORPhone3Filters As Object
        ReadOnly Property ORPhone4Filters As Object
        ReadOnly Property ORPhoneFilters As Object
        ReadOnly Property ORPurchaseOrderNumberFilters As Object
        ReadOnly Property ORRatePriceLevel As Object
        ReadOnly Property ORSalesOrderNumberFilters As Object
        ReadOnly Property ORSalesReceiptNumberFilters As Object
        ReadOnly Property ORSizeFilters As Object
        ReadOnly Property ORTimeModifiedFilters As Object
        ReadOnly Property ORTxnDateFilters As Object
        ReadOnly Property ORUPCFilters As Object
        ReadOnly Property ORVendorCodeFilters As Object
        ReadOnly Property ORVoucherNumberFilters As Object
        ReadOnly Property ORWebSKUFilters As Object
        ReadOnly Property OwnerID As Object
        ReadOnly Property OwnerIDList As Object
        ReadOnly Property Phone As Object
        ReadOnly Property Phone2 As Object
        ReadOnly Property Phone3 As Object
        ReadOnly Property Phone4 As Object
        ReadOnly Property PostalCode As Object
        ReadOnly Property POSTaxCode As Object
        ReadOnly Property POSTaxCodeListID As Object
        ReadOnly Property Price As Object
        ReadOnly Property Price1 As Object
        ReadOnly Property Price2 As Object
        ReadOnly Property Price3 As Object
        ReadOnly Property Price4 As Object
        ReadOnly Property PurchaseOrderItemAddList As Object
        ReadOnly Property PurchaseOrderItemModList As Object
        ReadOnly Property PurchaseOrderItemRetList As Object
        ReadOnly Property PurchaseOrderNumber As Object
        ReadOnly Property PurchaseOrderStatusDesc As Object
        ReadOnly Property QBTaxGroup As Object
        ReadOnly Property Qty As Object
        ReadOnly Property QtyReceived As Object
        ReadOnly Property Quantity As Object
        ReadOnly Property QuantityOnCustomerOrder As Object
        ReadOnly Property QuantityOnHand As Object
        ReadOnly Property QuantityOnOrder As Object
        ReadOnly Property QuantityOnPendingOrder As Object
        ReadOnly Property QuickBooksCompanyFile As Object
        ReadOnly Property Rate As Object
        ReadOnly Property ReorderPoint As Object
        ReadOnly Property SalesOrderItemAddList As Object
        ReadOnly Property SalesOrderItemRetList As Object
        ReadOnly Property SalesOrderNumber As Object
        ReadOnly Property SalesOrderStatusDesc As Object
        ReadOnly Property SalesOrderTxnID As Object
        ReadOnly Property SalesOrderType As Object
        ReadOnly Property SalesReceiptItemAddList As Object
        ReadOnly Property SalesReceiptItemRetList As Object
        ReadOnly Property SalesReceiptNumber As Object
        ReadOnly Property SalesReceiptType As Object
        ReadOnly Property Salutation As Object
        ReadOnly Property SerialFlag As Object
        ReadOnly Property ShipAddressList As Object
        ReadOnly Property ShippingInformation As Object
        ReadOnly Property ShipToStoreNumber As Object
        ReadOnly Property Size As Object
        ReadOnly Property State As Object
        ReadOnly Property StoreCode As Object
        ReadOnly Property StoreExchangeStatus As Object
        ReadOnly Property StoreList As Object
        ReadOnly Property StoreName As Object
        ReadOnly Property StoreNumber As Object
        ReadOnly Property Street As Object
        ReadOnly Property Street2 As Object
        ReadOnly Property TaxCategory As Object
        ReadOnly Property TaxCategoryListID As Object
        ReadOnly Property TaxCode As Object
        ReadOnly Property TaxHighRange As Object
        ReadOnly Property TaxLowRange As Object
        ReadOnly Property TaxPercent As Object
        ReadOnly Property TaxRateList As Object
        ReadOnly Property TaxRateName As Object
        ReadOnly Property TaxRecordList As Object
        ReadOnly Property TenderAccountAddList As Object
        ReadOnly Property TenderAmount As Object
        ReadOnly Property TenderCashAddList As Object
        ReadOnly Property TenderCheckAddList As Object
        ReadOnly Property TenderCreditCardAddList As Object
        ReadOnly Property TenderDebitCardAddList As Object
        ReadOnly Property TenderDepositAddList As Object
        ReadOnly Property TenderGiftAddList As Object
        ReadOnly Property TenderGiftCardAddList As Object
        ReadOnly Property TimeModified As Object
        ReadOnly Property TxnDate As Object
        ReadOnly Property TxnID As Object
        ReadOnly Property TxnLineID As Object
        ReadOnly Property UnitOfMeasure As Object
        ReadOnly Property UPC As Object
        ReadOnly Property VendorCode As Object
        ReadOnly Property VendorListID As Object
        ReadOnly Property VoucherItemRetList As Object
    End Interface

    Public Interface IAvailableQty : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICompanyQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICompanyRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICustomerAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICustomerMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICustomerQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface ICustomerRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDataExtAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDataExtDefQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDataExtDel : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDataExtMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDataExtRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDepartmentAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDepartmentMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDepartmentQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IDepartmentRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IInventoryQtyAdjustmentAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IInventoryQtyAdjustmentItemRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IInventoryQtyAdjustmentQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IInventoryQtyAdjustmentRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IItemInventoryAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IItemInventoryMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IItemInventoryQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IItemInventoryRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IListDel : Inherits IQBPOSRecordBase : End Interface
    Public Interface IORTxnDateFilters : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderItemAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderItemMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderItemRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IPurchaseOrderRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderItemAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderItemRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesOrderRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesReceiptAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesReceiptItemAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesReceiptItemRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesReceiptQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface ISalesReceiptRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IShipAddress : Inherits IQBPOSRecordBase : End Interface
    Public Interface IStore : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITaxRate : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITaxRecord : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderAccountAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderAccountRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCashAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCashRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCheckAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCheckRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCreditCardAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderCreditCardRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderDebitCardAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderDebitCardRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderDepositAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderDepositRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderGiftAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITenderGiftRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface ITxnDateFilter : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVendorAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVendorMod : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVendorQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVendorRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherItemAdd : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherItemRet : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherNumberFilter : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherNumberRangeFilter : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherQuery : Inherits IQBPOSRecordBase : End Interface
    Public Interface IVoucherRet : Inherits IQBPOSRecordBase : End Interface

    Public Interface IAvailableQtyList : Inherits IQBPOSListBase : End Interface
    Public Interface ICustomerRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IDataExtDefRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IDepartmentRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IENAssignToObjectList : Inherits IQBPOSListBase : End Interface
    Public Interface IInventoryQtyAdjustmentItemAddList : Inherits IQBPOSListBase : End Interface
    Public Interface IInventoryQtyAdjustmentItemRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IInventoryQtyAdjustmentRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IItemInventoryRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IPurchaseOrderRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ISalesOrderItemRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ISalesOrderRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ISalesReceiptItemRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ISalesReceiptRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IStoreList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderAccountAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderAccountRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCashAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCashRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCheckAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCheckRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCreditCardAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderCreditCardRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderDebitCardAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderDebitCardRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderDepositAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderDepositRetList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderGiftAddList : Inherits IQBPOSListBase : End Interface
    Public Interface ITenderGiftRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IVendorRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IVoucherItemAddList : Inherits IQBPOSListBase : End Interface
    Public Interface IVoucherItemRetList : Inherits IQBPOSListBase : End Interface
    Public Interface IVoucherRetList : Inherits IQBPOSListBase : End Interface

    ''' <summary>
    ''' Only these request kinds can be appended here, and each Append call returns Object rather
    ''' than the SDK's typed request interface. RequestList is typed as the response list, where the
    ''' SDK gives a request list of its own kind.
    ''' </summary>
    Public Interface IMsgSetRequest
        ReadOnly Property Attributes As Object
        ReadOnly Property RequestList As IResponseList
        Sub ClearRequests()
        Function ToXMLString() As String
        Function AppendCompanyQueryRq() As Object
        Function AppendCustomerAddRq() As Object
        Function AppendCustomerModRq() As Object
        Function AppendCustomerQueryRq() As Object
        Function AppendDataExtAddRq() As Object
        Function AppendDataExtModRq() As Object
        Function AppendDataExtDelRq() As Object
        Function AppendDataExtDefQueryRq() As Object
        Function AppendDepartmentQueryRq() As Object
        Function AppendInventoryQtyAdjustmentQueryRq() As Object
        Function AppendItemInventoryAddRq() As Object
        Function AppendItemInventoryModRq() As Object
        Function AppendItemInventoryQueryRq() As Object
        Function AppendListDelRq() As Object
        Function AppendPurchaseOrderAddRq() As Object
        Function AppendPurchaseOrderModRq() As Object
        Function AppendPurchaseOrderQueryRq() As Object
        Function AppendSalesOrderAddRq() As Object
        Function AppendSalesOrderQueryRq() As Object
        Function AppendSalesReceiptAddRq() As Object
        Function AppendSalesReceiptQueryRq() As Object
        Function AppendVendorQueryRq() As Object
        Function AppendVoucherQueryRq() As Object
    End Interface

    Public Interface IMsgSetResponse
        ReadOnly Property ResponseList As IResponseList
        Function ToXMLString() As String
    End Interface

    Public Interface IResponseList
        ReadOnly Property Count As Integer
        Function GetAt(pIndex As Integer) As IResponse
    End Interface

    Public Interface IResponse
        ReadOnly Property StatusCode As Integer
        ReadOnly Property StatusMessage As String
        ReadOnly Property StatusSeverity As String
        ReadOnly Property iteratorID As String
        ReadOnly Property iteratorRemainingCount As Integer
        ReadOnly Property [Type] As Object
        ReadOnly Property Detail As Object
    End Interface

End Namespace
