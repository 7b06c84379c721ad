' Plain stand-in of the QuickBooks Point of Sale host and its SDK (Interop.qbposfc4): the field, list and
' record objects. Each stands over one element of the request XML (or of a record the host returns), so the
' requests the program builds are qbposXML text and the records are kept as that same XML.
Imports System.Dynamic
Imports System.Globalization
Imports System.Reflection
Imports System.Xml.Linq

Namespace Interop.qbposfc4

    ''' <summary>
    ''' A member of a request or record: a field (GetValue, SetValue...), a group whose members are reached
    ''' by name (late-bound, through TryGetMember), or a list (Count, GetAt, Append, Add) of the elements
    ''' named after it without "List". Its element is made only when something is written to it. In a
    ''' record handed back by the host (pIsRet) a member the record lacks is Nothing.
    ''' </summary>
    Public Class QBPOSObject
        Inherits DynamicObject
        Implements IQBStringType, IQBPOSListBase
        Implements IAvailableQtyList, ICustomerRetList, IDataExtDefRetList, IDepartmentRetList, _
            IENAssignToObjectList, IInventoryQtyAdjustmentItemAddList, IInventoryQtyAdjustmentItemRetList, _
            IInventoryQtyAdjustmentRetList, IItemInventoryRetList, IPurchaseOrderRetList, _
            ISalesOrderItemRetList, ISalesOrderRetList, ISalesReceiptItemRetList, ISalesReceiptRetList, _
            IStoreList, ITenderAccountAddList, ITenderAccountRetList, ITenderCashAddList, ITenderCashRetList, _
            ITenderCheckAddList, ITenderCheckRetList, ITenderCreditCardAddList, ITenderCreditCardRetList, _
            ITenderDebitCardAddList, ITenderDebitCardRetList, ITenderDepositAddList, ITenderDepositRetList, _
            ITenderGiftAddList, ITenderGiftRetList, IVendorRetList, IVoucherItemAddList, IVoucherItemRetList, _
            IVoucherRetList

        Private ReadOnly mParent As QBPOSObject
        Private ReadOnly mName As String
        Private ReadOnly mIsList As Boolean
        Private ReadOnly mIsRet As Boolean
        Private ReadOnly mTypeName As String
        Private mElem As XElement

        ' Over an existing element, or a list over the pListOf elements in it.
        Friend Sub New(pElem As XElement, pIsRet As Boolean, Optional pListOf As String = Nothing)
            mElem = pElem : mIsRet = pIsRet : mIsList = pListOf IsNot Nothing : mName = If(pListOf, pElem.Name.LocalName)
        End Sub

        Private Sub New(pParent As QBPOSObject, pName As String)
            mParent = pParent : mIsRet = pParent.mIsRet : mIsList = pName.EndsWith("List")
            mName = If(mIsList, pName.Substring(0, pName.Length - 4), pName)
        End Sub

        ' The Type of an object: its type name, e.g. "SalesReceiptAdd" or "ItemInventoryQueryRs".
        Friend Sub New(pTypeName As String)
            mTypeName = pTypeName
        End Sub

        Friend Function Element() As XElement
            If mElem Is Nothing AndAlso mParent IsNot Nothing Then
                Dim p = mParent.Element()
                mElem = If(mIsList, p, p?.Element(mName))
            End If
            Return mElem
        End Function

        Private Function Ensure() As XElement
            If Element() Is Nothing Then
                Dim p = mParent.Ensure()
                If mIsList Then
                    mElem = p
                Else
                    mElem = New XElement(mName)
                    p.Add(mElem)
                End If
            End If
            Return mElem
        End Function

        Friend Function Kid(pName As String) As Object
            Dim k As New QBPOSObject(Me, pName)
            If mIsRet AndAlso Element()?.Element(k.mName) Is Nothing Then Return Nothing
            Return k
        End Function

        Public Overrides Function TryGetMember(binder As GetMemberBinder, ByRef result As Object) As Boolean
            result = Kid(binder.Name)
            Return True
        End Function

        ' A late-bound property passed ByRef is written back with itself; nothing else is set by name.
        Public Overrides Function TrySetMember(binder As SetMemberBinder, value As Object) As Boolean
            Return TypeOf value Is QBPOSObject
        End Function

        Public ReadOnly Property [Type] As Object Implements IQBPOSBase.Type
            Get
                ' Each read builds a new object that holds only a type name. That name is the
                ' element's name, or, for a list or an element not yet written, the member name; a
                ' SalesReceiptItemAddList member, for one, gives SalesReceiptItemAdd. The SDK's
                ' Type object carries an enum value instead.
                Return New QBPOSObject(If(mIsList OrElse Element() Is Nothing, mName, mElem.Name.LocalName))
            End Get
        End Property

        Public Function GetValue() As Object Implements IQBStringType.GetValue
            ' A field gives its element's text as a String unless SetValue stored a type name in
            ' the "t" attribute. An element that never went through SetValue therefore reads as
            ' text even for amounts, dates or flags, where the SDK's field objects give a Double,
            ' Date or Boolean; an absent element gives Nothing.
            If mTypeName Is Nothing Then Return ValueOf(Element())
            Dim v As Object = Nothing
            ' Only names that become a member after the "rt" or "ot" prefix give an enum:
            ' ItemInventoryQueryRs gives rtItemInventoryQueryRs, value 1039. SalesReceiptAdd
            ' matches neither and comes back as that String, whereas the SDK's Type always gives
            ' an enum value.
            If TryEnum(GetType(ENResponseType), "rt" & mTypeName, v) OrElse TryEnum(GetType(ENObjectType), "ot" & mTypeName, v) Then Return v
            Return mTypeName
        End Function

        Public Sub SetValue(pValue As Object, Optional pFlag As Object = Nothing) Implements IQBStringType.SetValue
            Dim e = Ensure()
            If TypeOf pValue Is [Enum] Then
                e.Value = EnumName(pValue)
            ElseIf TypeOf pValue Is Date Then
                e.Value = CDate(pValue).ToString("yyyy-MM-ddTHH:mm:sszzz", CultureInfo.InvariantCulture)
            Else
                e.Value = Convert.ToString(pValue, CultureInfo.InvariantCulture)
            End If
            e.SetAttributeValue("t", If(pValue Is Nothing OrElse TypeOf pValue Is String, Nothing, pValue.GetType().Name))
        End Sub

        Public Function GetAsString() As String Implements IQBStringType.GetAsString
            Return If(mTypeName, Element()?.Value)
        End Function

        Public Sub SetAsString(pValue As String) Implements IQBStringType.SetAsString
            SetValue(pValue)
        End Sub

        ' The stand-in keeps text of any length.
        Public Function GetMaxLength() As Integer Implements IQBStringType.GetMaxLength
            ' Every field reports 0 here, where the SDK reports that field's own limit.
            Return 0
        End Function

        Public Function GetMaxValue() As Object
            ' Integer.MaxValue is reported for every field, where the SDK reports each field's own
            ' maximum.
            Return Integer.MaxValue
        End Function

        Public ReadOnly Property Count As Integer Implements IQBPOSListBase.Count
            Get
                Return If(Element()?.Elements(mName).Count(), 0)
            End Get
        End Property

        Public Function GetAt(pIndex As Integer) As Object Implements IQBPOSListBase.GetAt
            ' An index past the end, or a negative one, gives Nothing here through
            ' ElementAtOrDefault, where the SDK raises an error.
            Dim e = Element()?.Elements(mName).ElementAtOrDefault(pIndex)
            Return If(e Is Nothing, Nothing, New QBPOSRecord(e, mIsRet))
        End Function

        Public Function GetAtAsString(pIndex As Integer) As String Implements IQBPOSListBase.GetAtAsString
            Return Element()?.Elements(mName).ElementAtOrDefault(pIndex)?.Value
        End Function

        Public Function Append() As Object
            Dim e As New XElement(mName)
            Ensure().Add(e)
            Return New QBPOSRecord(e, False)
        End Function

        Public Sub Add(pValue As Object)
            Ensure().Add(New XElement(mName, pValue))
        End Sub

        ' The typed value of an element: its text, or converted to the type named in its "t" attribute.
        Friend Shared Function ValueOf(e As XElement) As Object
            If e Is Nothing Then Return Nothing
            Dim t = CStr(e.Attribute("t"))
            If t Is Nothing Then Return e.Value
            If t.StartsWith("EN") Then Return [Enum].Parse(GetType(QBPOSObject).Assembly.GetType("Interop.qbposfc4." & t), e.Value)
            Return Convert.ChangeType(e.Value, System.Type.GetType("System." & t), CultureInfo.InvariantCulture)
        End Function

        ' The first name declared for an enum value, so that every spelling is written the same way.
        Friend Shared Function EnumName(pValue As Object) As String
            For Each f In pValue.GetType().GetFields(BindingFlags.Public Or BindingFlags.Static)
                If f.GetValue(Nothing).Equals(pValue) Then Return f.Name
            Next
            Return Convert.ToInt64(pValue).ToString()
        End Function

        Private Shared Function TryEnum(pType As System.Type, pName As String, ByRef pOut As Object) As Boolean
            If Not [Enum].IsDefined(pType, pName) Then Return False
            pOut = [Enum].Parse(pType, pName)
            Return True
        End Function
    End Class

    ''' <summary>A request, record, filter group or list item, with every member the code names.</summary>
    Public Class QBPOSRecord
        Inherits QBPOSObject
        Implements IAvailableQty, ICompanyQuery, ICompanyRet, ICustomerAdd, ICustomerMod, ICustomerQuery, _
            ICustomerRet, IDataExtAdd, IDataExtDefQuery, IDataExtDel, IDataExtMod, IDataExtRet, IDepartmentAdd, _
            IDepartmentMod, IDepartmentQuery, IDepartmentRet, IInventoryQtyAdjustmentAdd, _
            IInventoryQtyAdjustmentItemRet, IInventoryQtyAdjustmentQuery, IInventoryQtyAdjustmentRet, _
            IItemInventoryAdd, IItemInventoryMod, IItemInventoryQuery, IItemInventoryRet, IListDel, _
            IORTxnDateFilters, IPurchaseOrderAdd, IPurchaseOrderItemAdd, IPurchaseOrderItemMod, _
            IPurchaseOrderItemRet, IPurchaseOrderMod, IPurchaseOrderQuery, IPurchaseOrderRet, ISalesOrderAdd, _
            ISalesOrderItemAdd, ISalesOrderItemRet, ISalesOrderMod, ISalesOrderQuery, ISalesOrderRet, _
            ISalesReceiptAdd, ISalesReceiptItemAdd, ISalesReceiptItemRet, ISalesReceiptQuery, ISalesReceiptRet, _
            IShipAddress, IStore, ITaxRate, ITaxRecord, ITenderAccountAdd, ITenderAccountRet, ITenderCashAdd, _
            ITenderCashRet, ITenderCheckAdd, ITenderCheckRet, ITenderCreditCardAdd, ITenderCreditCardRet, _
            ITenderDebitCardAdd, ITenderDebitCardRet, ITenderDepositAdd, ITenderDepositRet, ITenderGiftAdd, _
            ITenderGiftRet, ITxnDateFilter, IVendorAdd, IVendorMod, IVendorQuery, IVendorRet, IVoucherAdd, _
            IVoucherItemAdd, IVoucherItemRet, IVoucherNumberFilter, IVoucherNumberRangeFilter, IVoucherQuery, _
            IVoucherRet

        Friend Sub New(pElem As XElement, pIsRet As Boolean)
            MyBase.New(pElem, pIsRet)
        End Sub

        Public ReadOnly Property AccountBalance As Object = Kid("AccountBalance") Implements IQBPOSRecordBase.AccountBalance
        Public ReadOnly Property Address As Object = Kid("Address") Implements IQBPOSRecordBase.Address
        Public ReadOnly Property ALU As Object = Kid("ALU") Implements IQBPOSRecordBase.ALU
        Public ReadOnly Property Amount As Object = Kid("Amount") Implements IQBPOSRecordBase.Amount
        Public ReadOnly Property Associate As Object = Kid("Associate") Implements IQBPOSRecordBase.Associate
        Public ReadOnly Property Attribute As Object = Kid("Attribute") Implements IQBPOSRecordBase.Attribute
        Public ReadOnly Property AvailableQtyList As Object = Kid("AvailableQtyList") Implements IQBPOSRecordBase.AvailableQtyList
        Public ReadOnly Property BillAddress As Object = Kid("BillAddress") Implements IQBPOSRecordBase.BillAddress
        Public ReadOnly Property CardName As Object = Kid("CardName") Implements IQBPOSRecordBase.CardName
        Public ReadOnly Property CheckNumber As Object = Kid("CheckNumber") Implements IQBPOSRecordBase.CheckNumber
        Public ReadOnly Property City As Object = Kid("City") Implements IQBPOSRecordBase.City
        Public ReadOnly Property COGSAccount As Object = Kid("COGSAccount") Implements IQBPOSRecordBase.COGSAccount
        Public ReadOnly Property CompanyName As Object = Kid("CompanyName") Implements IQBPOSRecordBase.CompanyName
        Public ReadOnly Property Cost As Object = Kid("Cost") Implements IQBPOSRecordBase.Cost
        Public ReadOnly Property Country As Object = Kid("Country") Implements IQBPOSRecordBase.Country
        Public ReadOnly Property CustomerID As Object = Kid("CustomerID") Implements IQBPOSRecordBase.CustomerID
        Public ReadOnly Property CustomerListID As Object = Kid("CustomerListID") Implements IQBPOSRecordBase.CustomerListID
        Public ReadOnly Property CustomerRef As Object = Kid("CustomerRef") Implements IQBPOSRecordBase.CustomerRef
        Public ReadOnly Property CustomerType As Object = Kid("CustomerType") Implements IQBPOSRecordBase.CustomerType
        Public ReadOnly Property DataExtName As Object = Kid("DataExtName") Implements IQBPOSRecordBase.DataExtName
        Public ReadOnly Property DataExtRetList As Object = Kid("DataExtRetList") Implements IQBPOSRecordBase.DataExtRetList
        Public ReadOnly Property DataExtType As Object = Kid("DataExtType") Implements IQBPOSRecordBase.DataExtType
        Public ReadOnly Property DataExtValue As Object = Kid("DataExtValue") Implements IQBPOSRecordBase.DataExtValue
        Public ReadOnly Property DepartmentCode As Object = Kid("DepartmentCode") Implements IQBPOSRecordBase.DepartmentCode
        Public ReadOnly Property DepartmentListID As Object = Kid("DepartmentListID") Implements IQBPOSRecordBase.DepartmentListID
        Public ReadOnly Property DepartmentName As Object = Kid("DepartmentName") Implements IQBPOSRecordBase.DepartmentName
        Public ReadOnly Property Desc As Object = Kid("Desc") Implements IQBPOSRecordBase.Desc
        Public ReadOnly Property Desc1 As Object = Kid("Desc1") Implements IQBPOSRecordBase.Desc1
        Public ReadOnly Property Desc2 As Object = Kid("Desc2") Implements IQBPOSRecordBase.Desc2
        Public ReadOnly Property Discount As Object = Kid("Discount") Implements IQBPOSRecordBase.Discount
        Public ReadOnly Property DiscountPercent As Object = Kid("DiscountPercent") Implements IQBPOSRecordBase.DiscountPercent
        Public ReadOnly Property EMail As Object = Kid("EMail") Implements IQBPOSRecordBase.EMail
        Public ReadOnly Property ExtendedCost As Object = Kid("ExtendedCost") Implements IQBPOSRecordBase.ExtendedCost
        Public ReadOnly Property ExtendedPrice As Object = Kid("ExtendedPrice") Implements IQBPOSRecordBase.ExtendedPrice
        Public ReadOnly Property FirstName As Object = Kid("FirstName") Implements IQBPOSRecordBase.FirstName
        Public ReadOnly Property FullName As Object = Kid("FullName") Implements IQBPOSRecordBase.FullName
        Public ReadOnly Property IncludeRetElementList As Object = Kid("IncludeRetElementList") Implements IQBPOSRecordBase.IncludeRetElementList
        Public ReadOnly Property IncomeAccount As Object = Kid("IncomeAccount") Implements IQBPOSRecordBase.IncomeAccount
        Public ReadOnly Property InventoryQtyAdjustmentItemRetList As Object = Kid("InventoryQtyAdjustmentItemRetList") Implements IQBPOSRecordBase.InventoryQtyAdjustmentItemRetList
        Public ReadOnly Property IsBelowReorder As Object = Kid("IsBelowReorder") Implements IQBPOSRecordBase.IsBelowReorder
        Public ReadOnly Property IsEligibleForCommission As Object = Kid("IsEligibleForCommission") Implements IQBPOSRecordBase.IsEligibleForCommission
        Public ReadOnly Property IsPrintingTags As Object = Kid("IsPrintingTags") Implements IQBPOSRecordBase.IsPrintingTags
        Public ReadOnly Property IsSampleCompany As Object = Kid("IsSampleCompany") Implements IQBPOSRecordBase.IsSampleCompany
        Public ReadOnly Property IsUnorderable As Object = Kid("IsUnorderable") Implements IQBPOSRecordBase.IsUnorderable
        Public ReadOnly Property ItemNumber As Object = Kid("ItemNumber") Implements IQBPOSRecordBase.ItemNumber
        Public ReadOnly Property ItemRef As Object = Kid("ItemRef") Implements IQBPOSRecordBase.ItemRef
        Public ReadOnly Property ItemType As Object = Kid("ItemType") Implements IQBPOSRecordBase.ItemType
        Public ReadOnly Property iterator As Object = Kid("iterator") Implements IQBPOSRecordBase.iterator
        Public ReadOnly Property iteratorID As Object = Kid("iteratorID") Implements IQBPOSRecordBase.iteratorID
        Public ReadOnly Property LastName As Object = Kid("LastName") Implements IQBPOSRecordBase.LastName
        Public ReadOnly Property LastReceived As Object = Kid("LastReceived") Implements IQBPOSRecordBase.LastReceived
        Public ReadOnly Property ListDelType As Object = Kid("ListDelType") Implements IQBPOSRecordBase.ListDelType
        Public ReadOnly Property ListID As Object = Kid("ListID") Implements IQBPOSRecordBase.ListID
        Public ReadOnly Property Manufacturer As Object = Kid("Manufacturer") Implements IQBPOSRecordBase.Manufacturer
        Public ReadOnly Property MarginPercent As Object = Kid("MarginPercent") Implements IQBPOSRecordBase.MarginPercent
        Public ReadOnly Property MarkupPercent As Object = Kid("MarkupPercent") Implements IQBPOSRecordBase.MarkupPercent
        Public ReadOnly Property MaxReturned As Object = Kid("MaxReturned") Implements IQBPOSRecordBase.MaxReturned
        Public ReadOnly Property MSRP As Object = Kid("MSRP") Implements IQBPOSRecordBase.MSRP
        Public ReadOnly Property Name As Object = Kid("Name") Implements IQBPOSRecordBase.Name
        Public ReadOnly Property NumberOfBaseUnits As Object = Kid("NumberOfBaseUnits") Implements IQBPOSRecordBase.NumberOfBaseUnits
        Public ReadOnly Property OnHandStore01 As Object = Kid("OnHandStore01") Implements IQBPOSRecordBase.OnHandStore01
        Public ReadOnly Property OnHandStore02 As Object = Kid("OnHandStore02") Implements IQBPOSRecordBase.OnHandStore02
        Public ReadOnly Property OnHandStore03 As Object = Kid("OnHandStore03") Implements IQBPOSRecordBase.OnHandStore03
        Public ReadOnly Property OnHandStore04 As Object = Kid("OnHandStore04") Implements IQBPOSRecordBase.OnHandStore04
        Public ReadOnly Property OnHandStore05 As Object = Kid("OnHandStore05") Implements IQBPOSRecordBase.OnHandStore05
        Public ReadOnly Property OnHandStore06 As Object = Kid("OnHandStore06") Implements IQBPOSRecordBase.OnHandStore06
        Public ReadOnly Property OnHandStore07 As Object = Kid("OnHandStore07") Implements IQBPOSRecordBase.OnHandStore07
        Public ReadOnly Property OnHandStore08 As Object = Kid("OnHandStore08") Implements IQBPOSRecordBase.OnHandStore08
        Public ReadOnly Property OnHandStore09 As Object = Kid("OnHandStore09") Implements IQBPOSRecordBase.OnHandStore09
        Public ReadOnly Property OnHandStore10 As Object = Kid("OnHandStore10") Implements IQBPOSRecordBase.OnHandStore10
        Public ReadOnly Property OnHandStore11 As Object = Kid("OnHandStore11") Implements IQBPOSRecordBase.OnHandStore11
        Public ReadOnly Property OnHandStore12 As Object = Kid("OnHandStore12") Implements IQBPOSRecordBase.OnHandStore12
        Public ReadOnly Property OnHandStore13 As Object = Kid("OnHandStore13") Implements IQBPOSRecordBase.OnHandStore13
        Public ReadOnly Property OnHandStore14 As Object = Kid("OnHandStore14") Implements IQBPOSRecordBase.OnHandStore14
        Public ReadOnly Property OnHandStore15 As Object = Kid("OnHandStore15") Implements IQBPOSRecordBase.OnHandStore15
        Public ReadOnly Property OnHandStore16 As Object = Kid("OnHandStore16") Implements IQBPOSRecordBase.OnHandStore16
        Public ReadOnly Property OnHandStore17 As Object = Kid("OnHandStore17") Implements IQBPOSRecordBase.OnHandStore17
        Public ReadOnly Property OnHandStore18 As Object = Kid("OnHandStore18") Implements IQBPOSRecordBase.OnHandStore18
        Public ReadOnly Property OnHandStore19 As Object = Kid("OnHandStore19") Implements IQBPOSRecordBase.OnHandStore19
        Public ReadOnly Property OnHandStore20 As Object = Kid("OnHandStore20") Implements IQBPOSRecordBase.OnHandStore20
        Public ReadOnly Property ORALUFilters As Object = Kid("ORALUFilters") Implements IQBPOSRecordBase.ORALUFilters
        Public ReadOnly Property ORAttributeFilters As Object = Kid("ORAttributeFilters") Implements IQBPOSRecordBase.ORAttributeFilters
        Public ReadOnly Property ORCommentsFilters As Object = Kid("ORCommentsFilters") Implements IQBPOSRecordBase.ORCommentsFilters
        Public ReadOnly Property ORCompanyNameFilters As Object = Kid("ORCompanyNameFilters") Implements IQBPOSRecordBase.ORCompanyNameFilters
        Public ReadOnly Property ORCustomerListQuery As Object = Kid("ORCustomerListQuery") Implements IQBPOSRecordBase.ORCustomerListQuery
        Public ReadOnly Property ORCustomerTypeFilters As Object = Kid("ORCustomerTypeFilters") Implements IQBPOSRecordBase.ORCustomerTypeFilters
        Public ReadOnly Property ORDataExtDefQuery As Object = Kid("ORDataExtDefQuery") Implements IQBPOSRecordBase.ORDataExtDefQuery
        Public ReadOnly Property ORDataExtOwner As Object = Kid("ORDataExtOwner") Implements IQBPOSRecordBase.ORDataExtOwner
        Public ReadOnly Property ORDepartmentCodeFilters As Object = Kid("ORDepartmentCodeFilters") Implements IQBPOSRecordBase.ORDepartmentCodeFilters
        Public ReadOnly Property ORDepartmentNameFilters As Object = Kid("ORDepartmentNameFilters") Implements IQBPOSRecordBase.ORDepartmentNameFilters
        Public ReadOnly Property OrderCost As Object = Kid("OrderCost") Implements IQBPOSRecordBase.OrderCost
        Public ReadOnly Property ORDesc1Filters As Object = Kid("ORDesc1Filters") Implements IQBPOSRecordBase.ORDesc1Filters
        Public ReadOnly Property ORDesc2Filters As Object = Kid("ORDesc2Filters") Implements IQBPOSRecordBase.ORDesc2Filters
        Public ReadOnly Property OREMailFilters As Object = Kid("OREMailFilters") Implements IQBPOSRecordBase.OREMailFilters
        Public ReadOnly Property ORFirstNameFilters As Object = Kid("ORFirstNameFilters") Implements IQBPOSRecordBase.ORFirstNameFilters
        Public ReadOnly Property ORInventoryQtyAdjustmentNumberFilters As Object = Kid("ORInventoryQtyAdjustmentNumberFilters") Implements IQBPOSRecordBase.ORInventoryQtyAdjustmentNumberFilters
        Public ReadOnly Property ORItemNumberFilters As Object = Kid("ORItemNumberFilters") Implements IQBPOSRecordBase.ORItemNumberFilters
        Public ReadOnly Property ORLastNameFilters As Object = Kid("ORLastNameFilters") Implements IQBPOSRecordBase.ORLastNameFilters
        Public ReadOnly Property ORListTxn As Object = Kid("ORListTxn") Implements IQBPOSRecordBase.ORListTxn
        Public ReadOnly Property ORListTxnWithMacro As Object = Kid("ORListTxnWithMacro") Implements IQBPOSRecordBase.ORListTxnWithMacro
        Public ReadOnly Property ORNotesFilters As Object = Kid("ORNotesFilters") Implements IQBPOSRecordBase.ORNotesFilters
        Public ReadOnly Property OROnHandStore01Filters As Object = Kid("OROnHandStore01Filters") Implements IQBPOSRecordBase.OROnHandStore01Filters
        Public ReadOnly Property ORPhone2Filters As Object = Kid("ORPhone2Filters") Implements IQBPOSRecordBase.ORPhone2Filters
        Public ReadOnly Property ORPhone3Filters As Object = Kid("ORPhone3Filters") Implements IQBPOSRecordBase.ORPhone3Filters
        Public ReadOnly Property ORPhone4Filters As Object = Kid("ORPhone4Filters") Implements IQBPOSRecordBase.ORPhone4Filters
        Public ReadOnly Property ORPhoneFilters As Object = Kid("ORPhoneFilters") Implements IQBPOSRecordBase.ORPhoneFilters
        Public ReadOnly Property ORPurchaseOrderNumberFilters As Object = Kid("ORPurchaseOrderNumberFilters") Implements IQBPOSRecordBase.ORPurchaseOrderNumberFilters
        Public ReadOnly Property ORRatePriceLevel As Object = Kid("ORRatePriceLevel") Implements IQBPOSRecordBase.ORRatePriceLevel
        Public ReadOnly Property ORSalesOrderNumberFilters As Object = Kid("ORSalesOrderNumberFilters") Implements IQBPOSRecordBase.ORSalesOrderNumberFilters
        Public ReadOnly Property ORSalesReceiptNumberFilters As Object = Kid("ORSalesReceiptNumberFilters") Implements IQBPOSRecordBase.ORSalesReceiptNumberFilters
        Public ReadOnly Property ORSizeFilters As Object = Kid("ORSizeFilters") Implements IQBPOSRecordBase.ORSizeFilters
        Public ReadOnly Property ORTimeModifiedFilters As Object = Kid("ORTimeModifiedFilters") Implements IQBPOSRecordBase.ORTimeModifiedFilters
        Public ReadOnly Property ORTxnDateFilters As Object = Kid("ORTxnDateFilters") Implements IQBPOSRecordBase.ORTxnDateFilters
        Public ReadOnly Property ORUPCFilters As Object = Kid("ORUPCFilters") Implements IQBPOSRecordBase.ORUPCFilters
        Public ReadOnly Property ORVendorCodeFilters As Object = Kid("ORVendorCodeFilters") Implements IQBPOSRecordBase.ORVendorCodeFilters
        Public ReadOnly Property ORVoucherNumberFilters As Object = Kid("ORVoucherNumberFilters") Implements IQBPOSRecordBase.ORVoucherNumberFilters
        Public ReadOnly Property ORWebSKUFilters As Object = Kid("ORWebSKUFilters") Implements IQBPOSRecordBase.ORWebSKUFilters
        Public ReadOnly Property OwnerID As Object = Kid("OwnerID") Implements IQBPOSRecordBase.OwnerID
        Public ReadOnly Property OwnerIDList As Object = Kid("OwnerIDList") Implements IQBPOSRecordBase.OwnerIDList
        Public ReadOnly Property Phone As Object = Kid("Phone") Implements IQBPOSRecordBase.Phone
        Public ReadOnly Property Phone2 As Object = Kid("Phone2") Implements IQBPOSRecordBase.Phone2
        Public ReadOnly Property Phone3 As Object = Kid("Phone3") Implements IQBPOSRecordBase.Phone3
        Public ReadOnly Property Phone4 As Object = Kid("Phone4") Implements IQBPOSRecordBase.Phone4
        Public ReadOnly Property PostalCode As Object = Kid("PostalCode") Implements IQBPOSRecordBase.PostalCode
        Public ReadOnly Property POSTaxCode As Object = Kid("POSTaxCode") Implements IQBPOSRecordBase.POSTaxCode
        Public ReadOnly Property POSTaxCodeListID As Object = Kid("POSTaxCodeListID") Implements IQBPOSRecordBase.POSTaxCodeListID
        Public ReadOnly Property Price As Object = Kid("Price") Implements IQBPOSRecordBase.Price
        Public ReadOnly Property Price1 As Object = Kid("Price1") Implements IQBPOSRecordBase.Price1
        Public ReadOnly Property Price2 As Object = Kid("Price2") Implements IQBPOSRecordBase.Price2
        Public ReadOnly Property Price3 As Object = Kid("Price3") Implements IQBPOSRecordBase.Price3
        Public ReadOnly Property Price4 As Object = Kid("Price4") Implements IQBPOSRecordBase.Price4
        Public ReadOnly Property PurchaseOrderItemAddList As Object = Kid("PurchaseOrderItemAddList") Implements IQBPOSRecordBase.PurchaseOrderItemAddList
        Public ReadOnly Property PurchaseOrderItemModList As Object = Kid("PurchaseOrderItemModList") Implements IQBPOSRecordBase.PurchaseOrderItemModList
        Public ReadOnly Property PurchaseOrderItemRetList As Object = Kid("PurchaseOrderItemRetList") Implements IQBPOSRecordBase.PurchaseOrderItemRetList
        Public ReadOnly Property PurchaseOrderNumber As Object = Kid("PurchaseOrderNumber") Implements IQBPOSRecordBase.PurchaseOrderNumber
        Public ReadOnly Property PurchaseOrderStatusDesc As Object = Kid("PurchaseOrderStatusDesc") Implements IQBPOSRecordBase.PurchaseOrderStatusDesc
        Public ReadOnly Property QBTaxGroup As Object = Kid("QBTaxGroup") Implements IQBPOSRecordBase.QBTaxGroup
        Public ReadOnly Property Qty As Object = Kid("Qty") Implements IQBPOSRecordBase.Qty
        Public ReadOnly Property QtyReceived As Object = Kid("QtyReceived") Implements IQBPOSRecordBase.QtyReceived
        Public ReadOnly Property Quantity As Object = Kid("Quantity") Implements IQBPOSRecordBase.Quantity
        Public ReadOnly Property QuantityOnCustomerOrder As Object = Kid("QuantityOnCustomerOrder") Implements IQBPOSRecordBase.QuantityOnCustomerOrder
        Public ReadOnly Property QuantityOnHand As Object = Kid("QuantityOnHand") Implements IQBPOSRecordBase.QuantityOnHand
        Public ReadOnly Property QuantityOnOrder As Object = Kid("QuantityOnOrder") Implements IQBPOSRecordBase.QuantityOnOrder
        Public ReadOnly Property QuantityOnPendingOrder As Object = Kid("QuantityOnPendingOrder") Implements IQBPOSRecordBase.QuantityOnPendingOrder
        Public ReadOnly Property QuickBooksCompanyFile As Object = Kid("QuickBooksCompanyFile") Implements IQBPOSRecordBase.QuickBooksCompanyFile
        Public ReadOnly Property Rate As Object = Kid("Rate") Implements IQBPOSRecordBase.Rate
        Public ReadOnly Property ReorderPoint As Object = Kid("ReorderPoint") Implements IQBPOSRecordBase.ReorderPoint
        Public ReadOnly Property SalesOrderItemAddList As Object = Kid("SalesOrderItemAddList") Implements IQBPOSRecordBase.SalesOrderItemAddList
        Public ReadOnly Property SalesOrderItemRetList As Object = Kid("SalesOrderItemRetList") Implements IQBPOSRecordBase.SalesOrderItemRetList
        Public ReadOnly Property SalesOrderNumber As Object = Kid("SalesOrderNumber") Implements IQBPOSRecordBase.SalesOrderNumber
        Public ReadOnly Property SalesOrderStatusDesc As Object = Kid("SalesOrderStatusDesc") Implements IQBPOSRecordBase.SalesOrderStatusDesc
        Public ReadOnly Property SalesOrderTxnID As Object = Kid("SalesOrderTxnID") Implements IQBPOSRecordBase.SalesOrderTxnID
        Public ReadOnly Property SalesOrderType As Object = Kid("SalesOrderType") Implements IQBPOSRecordBase.SalesOrderType
        Public ReadOnly Property SalesReceiptItemAddList As Object = Kid("SalesReceiptItemAddList") Implements IQBPOSRecordBase.SalesReceiptItemAddList
        Public ReadOnly Property SalesReceiptItemRetList As Object = Kid("SalesReceiptItemRetList") Implements IQBPOSRecordBase.SalesReceiptItemRetList
        Public ReadOnly Property SalesReceiptNumber As Object = Kid("SalesReceiptNumber") Implements IQBPOSRecordBase.SalesReceiptNumber
        Public ReadOnly Property SalesReceiptType As Object = Kid("SalesReceiptType") Implements IQBPOSRecordBase.SalesReceiptType
        Public ReadOnly Property Salutation As Object = Kid("Salutation") Implements IQBPOSRecordBase.Salutation
        Public ReadOnly Property SerialFlag As Object = Kid("SerialFlag") Implements IQBPOSRecordBase.SerialFlag
        Public ReadOnly Property ShipAddressList As Object = Kid("ShipAddressList") Implements IQBPOSRecordBase.ShipAddressList
        Public ReadOnly Property ShippingInformation As Object = Kid("ShippingInformation") Implements IQBPOSRecordBase.ShippingInformation
        Public ReadOnly Property ShipToStoreNumber As Object = Kid("ShipToStoreNumber") Implements IQBPOSRecordBase.ShipToStoreNumber
        Public ReadOnly Property Size As Object = Kid("Size") Implements IQBPOSRecordBase.Size
        Public ReadOnly Property State As Object = Kid("State") Implements IQBPOSRecordBase.State
        Public ReadOnly Property StoreCode As Object = Kid("StoreCode") Implements IQBPOSRecordBase.StoreCode
        Public ReadOnly Property StoreExchangeStatus As Object = Kid("StoreExchangeStatus") Implements IQBPOSRecordBase.StoreExchangeStatus
        Public ReadOnly Property StoreList As Object = Kid("StoreList") Implements IQBPOSRecordBase.StoreList
        Public ReadOnly Property StoreName As Object = Kid("StoreName") Implements IQBPOSRecordBase.StoreName
        Public ReadOnly Property StoreNumber As Object = Kid("StoreNumber") Implements IQBPOSRecordBase.StoreNumber
        Public ReadOnly Property Street As Object = Kid("Street") Implements IQBPOSRecordBase.Street
        Public ReadOnly Property Street2 As Object = Kid("Street2") Implements IQBPOSRecordBase.Street2
        Public ReadOnly Property TaxCategory As Object = Kid("TaxCategory") Implements IQBPOSRecordBase.TaxCategory
        Public ReadOnly Property TaxCategoryListID As Object = Kid("TaxCategoryListID") Implements IQBPOSRecordBase.TaxCategoryListID
        Public ReadOnly Property TaxCode As Object = Kid("TaxCode") Implements IQBPOSRecordBase.TaxCode
        Public ReadOnly Property TaxHighRange As Object = Kid("TaxHighRange") Implements IQBPOSRecordBase.TaxHighRange
        Public ReadOnly Property TaxLowRange As Object = Kid("TaxLowRange") Implements IQBPOSRecordBase.TaxLowRange
        Public ReadOnly Property TaxPercent As Object = Kid("TaxPercent") Implements IQBPOSRecordBase.TaxPercent
        Public ReadOnly Property TaxRateList As Object = Kid("TaxRateList") Implements IQBPOSRecordBase.TaxRateList
        Public ReadOnly Property TaxRateName As Object = Kid("TaxRateName") Implements IQBPOSRecordBase.TaxRateName
        Public ReadOnly Property TaxRecordList As Object = Kid("TaxRecordList") Implements IQBPOSRecordBase.TaxRecordList
        Public ReadOnly Property TenderAccountAddList As Object = Kid("TenderAccountAddList") Implements IQBPOSRecordBase.TenderAccountAddList
        Public ReadOnly Property TenderAmount As Object = Kid("TenderAmount") Implements IQBPOSRecordBase.TenderAmount
        Public ReadOnly Property TenderCashAddList As Object = Kid("TenderCashAddList") Implements IQBPOSRecordBase.TenderCashAddList
        Public ReadOnly Property TenderCheckAddList As Object = Kid("TenderCheckAddList") Implements IQBPOSRecordBase.TenderCheckAddList
        Public ReadOnly Property TenderCreditCardAddList As Object = Kid("TenderCreditCardAddList") Implements IQBPOSRecordBase.TenderCreditCardAddList
        Public ReadOnly Property TenderDebitCardAddList As Object = Kid("TenderDebitCardAddList") Implements IQBPOSRecordBase.TenderDebitCardAddList
        Public ReadOnly Property TenderDepositAddList As Object = Kid("TenderDepositAddList") Implements IQBPOSRecordBase.TenderDepositAddList
        Public ReadOnly Property TenderGiftAddList As Object = Kid("TenderGiftAddList") Implements IQBPOSRecordBase.TenderGiftAddList
        Public ReadOnly Property TenderGiftCardAddList As Object = Kid("TenderGiftCardAddList") Implements IQBPOSRecordBase.TenderGiftCardAddList
        Public ReadOnly Property TimeModified As Object = Kid("TimeModified") Implements IQBPOSRecordBase.TimeModified
        Public ReadOnly Property TxnDate As Object = Kid("TxnDate") Implements IQBPOSRecordBase.TxnDate
        Public ReadOnly Property TxnID As Object = Kid("TxnID") Implements IQBPOSRecordBase.TxnID
        Public ReadOnly Property TxnLineID As Object = Kid("TxnLineID") Implements IQBPOSRecordBase.TxnLineID
        Public ReadOnly Property UnitOfMeasure As Object = Kid("UnitOfMeasure") Implements IQBPOSRecordBase.UnitOfMeasure
        Public ReadOnly Property UPC As Object = Kid("UPC") Implements IQBPOSRecordBase.UPC
        Public ReadOnly Property VendorCode As Object = Kid("VendorCode") Implements IQBPOSRecordBase.VendorCode
        Public ReadOnly Property VendorListID As Object = Kid("VendorListID") Implements IQBPOSRecordBase.VendorListID
        Public ReadOnly Property VoucherItemRetList As Object = Kid("VoucherItemRetList") Implements IQBPOSRecordBase.VoucherItemRetList
    End Class

End Namespace
