' Plain stand-in of the QuickBooks Point of Sale host and its SDK (Interop.qbposfc4): the enumerations.
' Every spelling the program's code uses for one value is a member with that value. Where the code
' itself compares with a number (ItemType 0 = inventory, response type 1039, receipt type 1 = return,
' tender 1 = cash, ...) that number is used; other numbers only keep the values apart.
Namespace Interop.qbposfc4

    Public Enum ENItemType
        itInventory = 0 : iitInventory = 0 : iit_Inventory = 0
        itNonInventory = 1 : iitNonInventory = 1 : itNON_INVENTORY = 1
        itService = 2
        itAssembly = 3 : iitInventoryAssembly = 3 : iit_InventoryAssembly = 3
        itGroup = 4
        itSpecialOrder = 5 : itSPECIAL_ORDER = 5
        itNone = -1
    End Enum

    Public Enum ENSalesReceiptType
        srtSales = 0 : stSale = 0
        srtReturn = 1 : stReturn = 1 : QBPOSXMLRPLib_ENSalesReceiptType_Return = 1
        srtRefundDeposit = 3 : srtRefund = 3 : QBPOSXMLRPLib_ENSalesReceiptType_Refund = 3
        stExchange = 4
        srtSalesOrder = 5
    End Enum

    Public Enum ENSalesOrderType
        srtsOr = 0
        sotLayaway = 1 : srtsLaO = 1 : stSalesOrderTypeLayAway = 1
        sotWorkOrder = 2 : srtsWO = 2 : stSalesOrderTypeWorkOrder = 2
    End Enum

    Public Enum ENTenderType
        qbPOSENoTender = 0
        qbPOSETenderCash = 1 : ttCash = 1 : qbposFCCash = 1
        qbPOSETenderCheck = 2 : qbposFCCheck = 2
        qbPOSETenderCreditCard = 3 : qbposFCCreditCard = 3
        qbPOSETenderGiftCertificate = 4
        qbPOSETenderGiftCard = 5
        qbPOSETenderAccount = 6 : qbposFCOtherTender = 6
        qbPOSEnoTenderCustDeposit = 7
    End Enum

    Public Enum ENListDataExtType
        ldetSalesReceipt = 1 : ListDataExtTypeSalesReceipt = 1
        ListDataExtTypeBill = 2
        ListDataExtTypeSalesOrder = 3
        ldeInvItem = 4 : ldxtItem = 4
        ListDataExtTypeCheck = 6
        ListDataExtTypePurchaseOrder = 11
    End Enum

    Public Enum ENMatchStringCriterion
        msEqual = 0 : mscEqual = 0 : msEqualTo = 0
        mscStartsWith = 1
        msContains = 2 : mscContains = 2
        msWildCardSearch = 3
    End Enum

    Public Enum ENMatchNumericCriterion
        mncEqual = 0 : mncEqualTo = 0 : mnEqualTo = 0 : mnmnEqual = 0 : emc_EqualTo = 0
        mncGreaterThanEqual = 1 : mnGreaterThanEqual = 1 : mnmnGreaterThanEqual = 1 : emc_GreaterThanEqualTo = 1
        mncLessThanEqual = 2
    End Enum

    Public Enum ENiterator
        itStart = 0 : itrStart = 0 : it_Start = 0
        itContinue = 1 : itrContinue = 1 : it_Continue = 1
    End Enum

    Public Enum ENRqOnError
        roeContinue = 0
        roeStop = 1
    End Enum

    ' The lookup index that QBPOSGetItemLookUPValue hands back: 0 ALU, 2 UPC, 3 Desc1, 4 Desc2.
    Public Enum ENPOSIL
        enOLItemNumber = 0
        enOLUPC = 2
        enOLOtherSKU = 3
        enOLOtherSKU4 = 4
    End Enum

    ' Response.Type.GetValue: one value for each kind of request the stand-in answers.
    Public Enum ENResponseType
        rtCompanyQueryRs = 1001
        rtCustomerAddRs = 1002
        rtCustomerModRs = 1003
        rtCustomerQueryRs = 1004
        rtDataExtAddRs = 1005
        rtDataExtModRs = 1006
        rtDataExtDelRs = 1007
        rtDataExtDefQueryRs = 1008 : ortDataExtDefQueryRs = 1008
        rtDepartmentQueryRs = 1009
        rtInventoryQtyAdjustmentQueryRs = 1010
        rtItemInventoryAddRs = 1011
        rtItemInventoryModRs = 1012
        rtItemInventoryQueryRs = 1039
        rtListDelRs = 1013
        rtPurchaseOrderAddRs = 1014
        rtPurchaseOrderModRs = 1015
        rtPurchaseOrderQueryRs = 1016
        rtSalesOrderAddRs = 1017
        rtSalesOrderQueryRs = 1018
        rtSalesReceiptAddRs = 1019
        rtSalesReceiptQueryRs = 1020
        rtVendorQueryRs = 1021
        rtVoucherQueryRs = 1022
    End Enum

    ' Detail.Type.GetValue of the custom-field definition list, the one the code compares.
    Public Enum ENObjectType
        otDataExtDefRet = 1
    End Enum

    ' Named by the code only as types of variables.
    Public Enum ENDataExtType
        None = 0
    End Enum

    Public Enum ENListDelType
        None = 0
    End Enum

    Public Enum ENSerialFlag
        None = 0
    End Enum

    Public Enum ENStoreExchangeStatus
        None = 0
    End Enum

    Public Enum ENTxnState
        None = 0
    End Enum

End Namespace
