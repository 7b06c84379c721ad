Partial Module CommonHeadingsM

    ''' <summary>
    ''' Declared with no bounds, so this array and OthNamesCntAR stay Nothing until code ReDims
    ''' them. Indexing either one before that throws a NullReferenceException rather than returning
    ''' an empty slot.
    ''' </summary>
    Public OthNamesAR() As String
    Public OthNamesCntAR() As Int16
    ''' <summary>
    ''' Int16 is the same type as Short. This index starts at 0 and wraps with an OverflowException
    ''' past 32767 when integer overflow checks are on.
    ''' </summary>
    Public oNmNdx As Int16

    ''' <summary>
    ''' Also unbounded, so it is Nothing until it is ReDimmed; check it before any indexing or For
    ''' Each.
    ''' </summary>
    Public OthOptsAR() As String

    ''' <summary>
    ''' A Const, so the value is compiled into every use and cannot be changed at runtime. It is
    ''' five characters long including the opening bracket, so code that strips this prefix from
    ''' text must skip five characters, not four.
    ''' </summary>
    Public Const OptsUseItemCon As String = "ITEM("
    ''' <summary>
    ''' A one-character Const marker, fixed at compile time like OptsUseItemCon.
    ''' </summary>
    Public Const OptsUseItemMoreCon As String = "+"
    ''' <summary>
    ''' Each pgmF name from here on is a Short that holds one field position. None has an
    ''' initialiser, so each starts at 0 when the module is first used, and an unassigned lookup
    ''' therefore reads as position 0. Module members are shared, so a value set by one import stays
    ''' until it is overwritten. A Short limits any position to -32768 through 32767.
    ''' </summary>
    Public pgmFDocNum As Short
    ''' <summary>
    ''' There are fifteen inventory-item slots. The first has no suffix, the next run 2 to 9, and
    ''' the tenth to fifteenth use A to F. That gives 1 + 8 + 6 = 15, the count kept in
    ''' pgmFInvItemNoOf.
    ''' </summary>
    Public pgmFInvItem As Short
    Public pgmFInvItem2 As Short
    Public pgmFInvItem3 As Short
    Public pgmFInvItem4 As Short
    Public pgmFInvItem5 As Short
    Public pgmFInvItem6 As Short
    Public pgmFInvItem7 As Short
    Public pgmFInvItem8 As Short
    Public pgmFInvItem9 As Short
    Public pgmFInvItemA As Short
    Public pgmFInvItemB As Short
    Public pgmFInvItemC As Short
    Public pgmFInvItemD As Short
    Public pgmFInvItemE As Short
    Public pgmFInvItemF As Short
    ''' <summary>
    ''' Nothing ties this number to the fields above, so adding a slot beyond pgmFInvItemF means
    ''' adding a new name and raising this constant by hand.
    ''' </summary>
    Public Const pgmFInvItemNoOf As Short = 15
    Public pgmFItemModel As Short
    ''' <summary>
    ''' These follow the same 1–9 then A–F lettering as the item slots, but the first slot carries
    ''' the suffix 1. OP1 to OP9 plus OPA to OPF gives 9 + 6 = 15, matching pgmFItemOPsCntEn.
    ''' </summary>
    Public pgmFItemOP1 As Short
    Public pgmFItemOP2 As Short
    Public pgmFItemOP3 As Short
    Public pgmFItemOP4 As Short
    Public pgmFItemOP5 As Short
    Public pgmFItemOP6 As Short
    Public pgmFItemOP7 As Short
    Public pgmFItemOP8 As Short
    Public pgmFItemOP9 As Short
    Public pgmFItemOPA As Short
    Public pgmFItemOPB As Short
    Public pgmFItemOPC As Short
    Public pgmFItemOPD As Short
    Public pgmFItemOPE As Short
    Public pgmFItemOPF As Short
    ''' <summary>
    ''' This is the count of the OP1 to OPF slots, 15. It is spelled CntEn where most other count
    ''' constants here end in NoOf.
    ''' </summary>
    Public Const pgmFItemOPsCntEn As Short = 15
    Public pgmFMName As Short
    Public pgmFName As Short
    Public pgmFFname As Short
    Public pgmFLname As Short
    Public pgmFBADDR1 As Short
    Public pgmFBADDR2 As Short
    Public pgmFBADDR3 As Short
    Public pgmFBADDR4 As Short
    Public pgmFBAddr5 As Short
    Public pgmFBCITY As Short
    Public pgmFBSTATE As Short
    Public pgmFBPOSTALCODE As Short
    Public pgmFBCOUNTRY As Short
    Public pgmfBAddrNote As Short
    Public pgmFBCounty As Short
    Public pgmfBAddr12 As Short
    Public pgmfBAddr13 As Short
    ''' <summary>
    ''' The shipping set mirrors the billing set and adds pgmFSCompany at its end.
    ''' </summary>
    Public pgmFSADDR1 As Short
    Public pgmFSADDR2 As Short
    Public pgmFSADDR3 As Short
    Public pgmFSADDR4 As Short
    Public pgmFSAddr5 As Short
    Public pgmFSCITY As Short
    Public pgmFSSTATE As Short
    Public pgmFSPOSTALCODE As Short
    Public pgmFSCOUNTRY As Short
    Public pgmFSAddrNote As Short
    Public pgmFSCounty As Short
    Public pgmFSAddr12 As Short
    Public pgmFSAddr13 As Short
    Public pgmFSCompany As Short
    ''' <summary>
    ''' Two e-mail and two phone positions. Further phone positions, pgmFPhone3, pgmFPhone4 and the
    ''' pgmFSPhone set, are declared much further down.
    ''' </summary>
    Public pgmFEMAIL As Short
    Public pgmFEMAIL2 As Short
    Public pgmFPHONE As Short
    Public pgmFPHONE2 As Short
    Public pgmFTrnsDate As Short
    ''' <summary>
    ''' The card data has both a single date position, pgmFCCDATE, and separate month and year
    ''' positions, pgmFCCDateMM and pgmfCCDateYY. Each is an independent Short, so setting one does
    ''' not fill the others.
    ''' </summary>
    Public pgmFCCCompanyName As Short
    Public pgmFCCAddr As Short
    Public pgmFCCDATE As Short
    Public pgmFCC As Short
    Public pgmFCCName As Short
    Public pgmFCCPostalCode As Short
    Public pgmFCCCVS As Short
    Public pgmFLineTrackingNo As Short
    Public pgmFCCDateMM As Short
    Public pgmfCCDateYY As Short
    Public pgmfTrackingNo As Short
    Public pgmFDueDate As Short
    Public pgmFServiceDate As Short
    ''' <summary>
    ''' pgmFDesc plus pgmFDesc2 through pgmFDesc50 gives the 50 positions counted by pgmFDescNoOf.
    ''' This set is numbered in decimal, not with the A–F lettering used for items.
    ''' </summary>
    Public pgmFDesc As Short
    Public pgmFDesc2 As Short
    Public pgmFDesc3 As Short
    Public pgmFDesc4 As Short
    Public pgmFDesc5 As Short
    Public pgmFDesc6 As Short
    Public pgmFDesc7 As Short
    Public pgmFDesc8 As Short
    Public pgmFDesc9 As Short
    Public pgmFDesc10 As Short
    Public pgmFDesc11 As Short
    Public pgmFDesc12 As Short
    Public pgmFDesc13 As Short
    Public pgmFDesc14 As Short
    Public pgmFDesc15 As Short
    Public pgmFDesc16 As Short
    Public pgmFDesc17 As Short
    Public pgmFDesc18 As Short
    Public pgmFDesc19 As Short
    Public pgmFDesc20 As Short
    Public pgmFDesc21 As Short
    Public pgmFDesc22 As Short
    Public pgmFDesc23 As Short
    Public pgmFDesc24 As Short
    Public pgmFDesc25 As Short
    Public pgmFDesc26 As Short
    Public pgmFDesc27 As Short
    Public pgmFDesc28 As Short
    Public pgmFDesc29 As Short
    Public pgmFDesc30 As Short
    Public pgmFDesc31 As Short
    Public pgmFDesc32 As Short
    Public pgmFDesc33 As Short
    Public pgmFDesc34 As Short
    Public pgmFDesc35 As Short
    Public pgmFDesc36 As Short
    Public pgmFDesc37 As Short
    Public pgmFDesc38 As Short
    Public pgmFDesc39 As Short
    Public pgmFDesc40 As Short
    Public pgmFDesc41 As Short
    Public pgmFDesc42 As Short
    Public pgmFDesc43 As Short
    Public pgmFDesc44 As Short
    Public pgmFDesc45 As Short
    Public pgmFDesc46 As Short
    Public pgmFDesc47 As Short
    Public pgmFDesc48 As Short
    Public pgmFDesc49 As Short
    Public pgmFDesc50 As Short
    ''' <summary>
    ''' Keep this equal to the highest Desc suffix, currently 50, if descriptions are added or
    ''' removed.
    ''' </summary>
    Public Const pgmFDescNoOf As Short = 50
    ''' <summary>
    ''' Three ship-method positions: the unsuffixed one, then 2 and 3.
    ''' </summary>
    Public pgmFShipMethod As Short
    Public pgmFShipMethod2 As Short
    Public pgmFShipMethod3 As Short
    Public pgmFAmt As Short
    ''' <summary>
    ''' Nine memo positions, pgmFMemo and pgmFMemo2 through pgmFMemo9; no count constant is declared
    ''' for them in this module.
    ''' </summary>
    Public pgmFMemo As Short
    Public pgmFMemo2 As Short
    Public pgmFMemo3 As Short
    Public pgmFMemo4 As Short
    Public pgmFMemo5 As Short
    Public pgmFMemo6 As Short
    Public pgmFMemo7 As Short
    Public pgmFMemo8 As Short
    Public pgmFMemo9 As Short
    Public pgmFLineQty As Short
    Public pgmFShipDate As Short
    Public pgmFFOB As Short
    Public pgmFDescShort As Short
    Public pgmFDescAuction As Short
    Public pgmFOther1 As Short
    Public pgmFLinePrice As Short
    Public pgmFLineAmt As Short
    Public pgmFOther2 As Short
    Public pgmFFax As Short
    ''' <summary>
    ''' Three order-level sales-tax positions, followed by line-tax and each-tax sets of three. Each
    ''' of those two sets has its own count constant, so resizing one set does not change the other.
    ''' </summary>
    Public pgmFSalesTax As Short
    Public pgmFSalesTax2 As Short
    Public pgmFSalesTax3 As Short
    Public pgmfLineTax As Short
    Public pgmfLineTax2 As Short
    Public pgmfLineTax3 As Short
    Public Const pgmfLineTaxNoOf As Short = 3
    Public pgmfLineEachTax As Short
    Public pgmfLineEachTax2 As Short
    Public pgmfLineEachTax3 As Short
    Public Const pgmfLineEachTaxNoOf As Short = 3
    Public pgmFTaxLocation As Short
    Public pgmFTaxLocationDefault As Short
    Public pgmfTaxCode As Short
    Public pgmfTaxItem As Short
    ''' <summary>
    ''' pgmFPaymentMethod3 is declared before pgmFPaymentMethod. Declaration order in a module has
    ''' no effect on these fields, since every one starts at 0 and gets its value only by
    ''' assignment.
    ''' </summary>
    Public pgmFPaymentResult As Short
    Public pgmFPaymentMethod3 As Short
    Public pgmFPaymentMethod As Short
    Public pgmFPaymentMethod2 As Short
    Public pgmFPaymentType As Short
    Public pgmFIsPaid As Short
    Public pgmFAddToEachPrice1 As Short
    Public pgmFDuplicatePayment As Short
    Public pgmFAddToEachPrice2 As Short
    Public pgmFAddToEachPrice3 As Object
    Public pgmFAddToExtPrice2 As Short
    Public pgmFAddToExtPrice1 As Short
    Public pgmFAddToExtPrice3 As Short
    ''' <summary>
    ''' Shipping and handling are built the same way. Each has a line amount, a by-order-size
    ''' position, a method-extra position and three order amounts (unsuffixed, 2 and 3).
    ''' </summary>
    Public pgmFLineShippingAmt As Short
    Public pgmFShippingAmt2 As Short
    Public pgmFLineShipByOrderSize As Short
    Public pgmFLineShipMethodExtra As Short
    Public pgmFShippingAmt As Short
    Public pgmFShippingAmt3 As Short
    Public pgmFLineHandlingAmt As Short
    Public pgmFHandlingAmt2 As Short
    Public pgmFLineHandlingByOrderSize As Short
    Public pgmFLineHandlingMethodExtra As Short
    Public pgmFHandlingAmt As Short
    Public pgmFHandlingAmt3 As Short
    Public pgmFClass As Short
    Public pgmFLineClass As Short
    Public pgmFPaymentAmt As Short
    Public pgmFItemIsTaxable As Short
    Public pgmFPONum As Short
    Public pgmFPayAmt As Short
    Public pgmFCompany As Short
    Public pgmFCustomerIsTaxable As Short
    Public pgmFDetails As Short
    Public pgmFSName As Int32
    Public pgmFSMName As Short
    Public pgmFSFName As Short
    Public pgmFSLName As Short
    ''' <summary>
    ''' Separate billing and shipping address-type positions, matching the B and S prefixes of the
    ''' address blocks above.
    ''' </summary>
    Public pgmFBAddrType As Short
    Public pgmFSAddrType As Short
    ''' <summary>
    ''' Five order-status positions: the unsuffixed one, then 2 to 5.
    ''' </summary>
    Public pgmFOrderStatus As Short
    Public pgmFOrderStatus2 As Short
    Public pgmFOrderStatus3 As Short
    Public pgmFOrderStatus4 As Short
    Public pgmFOrderStatus5 As Short
    Public pgmFItemStatus As Short
    Public pgmFItemType As Short
    ''' <summary>
    ''' Five discount sets follow, each numbered from the unsuffixed name up to 20: order amounts,
    ''' order codes, line amounts, line codes and use-item amounts. Only the order-amount and
    ''' use-item sets have count constants, and both equal 20.
    ''' </summary>
    Public pgmFDiscountAmt As Short
    Public pgmFDiscountAmt2 As Short
    Public pgmFDiscountAmt3 As Short
    Public pgmFDiscountAmt4 As Short
    Public pgmFDiscountAmt5 As Short
    Public pgmFDiscountAmt6 As Short
    Public pgmFDiscountAmt7 As Short
    Public pgmFDiscountAmt8 As Short
    Public pgmFDiscountAmt9 As Short
    Public pgmFDiscountAmt10 As Short
    Public pgmFDiscountAmt11 As Short
    Public pgmFDiscountAmt12 As Short
    Public pgmFDiscountAmt13 As Short
    Public pgmFDiscountAmt14 As Short
    Public pgmFDiscountAmt15 As Short
    Public pgmFDiscountAmt16 As Short
    Public pgmFDiscountAmt17 As Short
    Public pgmFDiscountAmt18 As Short
    Public pgmFDiscountAmt19 As Short
    Public pgmFDiscountAmt20 As Short
    ''' <summary>
    ''' An Int32 constant. Comparing it with a Short position widens the Short, so the comparison
    ''' never overflows. The value 20 matches pgmFDiscountAmt through pgmFDiscountAmt20.
    ''' </summary>
    Public Const pgmFDiscountAmtNoOf As Int32 = 20
    ''' <summary>
    ''' Twenty order discount codes, the same count as the amounts above but with no constant of
    ''' their own.
    ''' </summary>
    Public pgmFDiscountCode As Short
    Public pgmFDiscountCode2 As Short
    Public pgmFDiscountCode3 As Short
    Public pgmFDiscountCode4 As Short
    Public pgmFDiscountCode5 As Short
    Public pgmFDiscountCode6 As Short
    Public pgmFDiscountCode7 As Short
    Public pgmFDiscountCode8 As Short
    Public pgmFDiscountCode9 As Short
    Public pgmFDiscountCode10 As Short
    Public pgmFDiscountCode11 As Short
    Public pgmFDiscountCode12 As Short
    Public pgmFDiscountCode13 As Short
    Public pgmFDiscountCode14 As Short
    Public pgmFDiscountCode15 As Short
    Public pgmFDiscountCode16 As Short
    Public pgmFDiscountCode17 As Short
    Public pgmFDiscountCode18 As Short
    Public pgmFDiscountCode19 As Short
    Public pgmFDiscountCode20 As Short
    ''' <summary>
    ''' Twenty line-level discount amounts, followed by twenty line-level codes, numbered like the
    ''' order-level sets.
    ''' </summary>
    Public pgmFLineDiscountAmt As Short
    Public pgmFLineDiscountAmt2 As Short
    Public pgmFLineDiscountAmt3 As Short
    Public pgmFLineDiscountAmt4 As Short
    Public pgmFLineDiscountAmt5 As Short
    Public pgmFLineDiscountAmt6 As Short
    Public pgmFLineDiscountAmt7 As Short
    Public pgmFLineDiscountAmt8 As Short
    Public pgmFLineDiscountAmt9 As Short
    Public pgmFLineDiscountAmt10 As Short
    Public pgmFLineDiscountAmt11 As Short
    Public pgmFLineDiscountAmt12 As Short
    Public pgmFLineDiscountAmt13 As Short
    Public pgmFLineDiscountAmt14 As Short
    Public pgmFLineDiscountAmt15 As Short
    Public pgmFLineDiscountAmt16 As Short
    Public pgmFLineDiscountAmt17 As Short
    Public pgmFLineDiscountAmt18 As Short
    Public pgmFLineDiscountAmt19 As Short
    Public pgmFLineDiscountAmt20 As Short
    Public pgmFLineDiscountCode As Short
    Public pgmFLineDiscountCode2 As Short
    Public pgmFLineDiscountCode3 As Short
    Public pgmFLineDiscountCode4 As Short
    Public pgmFLineDiscountCode5 As Short
    Public pgmFLineDiscountCode6 As Short
    Public pgmFLineDiscountCode7 As Short
    Public pgmFLineDiscountCode8 As Short
    Public pgmFLineDiscountCode9 As Short
    Public pgmFLineDiscountCode10 As Short
    Public pgmFLineDiscountCode11 As Short
    Public pgmFLineDiscountCode12 As Short
    Public pgmFLineDiscountCode13 As Short
    Public pgmFLineDiscountCode14 As Short
    Public pgmFLineDiscountCode15 As Short
    Public pgmFLineDiscountCode16 As Short
    Public pgmFLineDiscountCode17 As Short
    Public pgmFLineDiscountCode18 As Short
    Public pgmFLineDiscountCode19 As Short
    Public pgmFLineDiscountCode20 As Short
    ''' <summary>
    ''' Twenty use-item discount positions, counted by pgmfDiscountUseItemAmtNoOf.
    ''' </summary>
    Public pgmfDiscountUseItemAmt As Short
    Public pgmfDiscountUseItemAmt2 As Short
    Public pgmfDiscountUseItemAmt3 As Short
    Public pgmfDiscountUseItemAmt4 As Short
    Public pgmfDiscountUseItemAmt5 As Short
    Public pgmfDiscountUseItemAmt6 As Short
    Public pgmfDiscountUseItemAmt7 As Short
    Public pgmfDiscountUseItemAmt8 As Short
    Public pgmfDiscountUseItemAmt9 As Short
    Public pgmfDiscountUseItemAmt10 As Short
    Public pgmfDiscountUseItemAmt11 As Short
    Public pgmfDiscountUseItemAmt12 As Short
    Public pgmfDiscountUseItemAmt13 As Short
    Public pgmfDiscountUseItemAmt14 As Short
    Public pgmfDiscountUseItemAmt15 As Short
    Public pgmfDiscountUseItemAmt16 As Short
    Public pgmfDiscountUseItemAmt17 As Short
    Public pgmfDiscountUseItemAmt18 As Short
    Public pgmfDiscountUseItemAmt19 As Short
    Public pgmfDiscountUseItemAmt20 As Short
    ''' <summary>
    ''' Declared Integer, the same type as the Int32 used for pgmFDiscountAmtNoOf, and also 20.
    ''' </summary>
    Public Const pgmfDiscountUseItemAmtNoOf As Integer = 20
    ''' <summary>
    ''' Three donation positions: the unsuffixed one, then 2 and 3.
    ''' </summary>
    Public pgmFDonationAmt As Short
    Public pgmFDonationAmt2 As Short
    Public pgmFDonationAmt3 As Short
    Public pgmFTerms As Short
    Public pgmFCCApprovalCode As Short
    ''' <summary>
    ''' The custom-field positions use two-digit suffixes, 01 to 09 for items and 01 to 15 for
    ''' customers. Code that builds these names from a number must zero-pad it, so 7 becomes 07.
    ''' </summary>
    Public pgmFCustomFldItem01 As Short
    Public pgmFCustomFldItem02 As Short
    Public pgmFCustomFldItem03 As Short
    Public pgmFCustomFldItem04 As Short
    Public pgmFCustomFldItem05 As Short
    Public pgmFCustomFldItem06 As Short
    Public pgmFCustomFldItem07 As Short
    Public pgmFCustomFldItem08 As Short
    Public pgmFCustomFldItem09 As Short
    Public pgmFCustomFldCust01 As Short
    Public pgmFCustomFldCust02 As Short
    Public pgmFCustomFldCust03 As Short
    Public pgmFCustomFldCust04 As Short
    Public pgmFCustomFldCust05 As Short
    Public pgmFCustomFldCust06 As Short
    Public pgmFCustomFldCust07 As Short
    Public pgmFCustomFldCust08 As Short
    Public pgmFCustomFldCust09 As Short
    Public pgmFCustomFldCust10 As Short
    Public pgmFCustomFldCust11 As Short
    Public pgmFCustomFldCust12 As Short
    Public pgmFCustomFldCust13 As Short
    Public pgmFCustomFldCust14 As Short
    Public pgmFCustomFldCust15 As Short
    Public pgmFItemRetailPrice As Short
    ''' <summary>
    ''' Five transaction-type positions: the unsuffixed one, then 2 to 5.
    ''' </summary>
    Public pgmFTrnsType As Short
    Public pgmFTrnsType2 As Short
    Public pgmFTrnsType3 As Short
    Public pgmFTrnsType4 As Short
    Public pgmFTrnsType5 As Short
    Public pgmFCheckNum As Short
    ''' <summary>
    ''' Three other-amount positions. Their count, pgmFOtherAmtNoOf, is declared at the end of the
    ''' module as a Public variable set to 3, not as a Const.
    ''' </summary>
    Public pgmFOtherAmt As Short
    Public pgmFOtherAmt2 As Short
    Public pgmFOtherAmt3 As Short
    ''' <summary>
    ''' Three positions counted by pgmFAnotherAmtNoOf, a Const of 3.
    ''' </summary>
    Public pgmFAnotherAmt As Short
    Public pgmFAnotherAmt2 As Short
    Public pgmFAnotherAmt3 As Short
    Public Const pgmFAnotherAmtNoOf As Integer = 3
    ''' <summary>
    ''' Three line-cost-amount positions. Their count constant is declared after pgmFVendor, and
    ''' that placement has no effect on its value.
    ''' </summary>
    Public pgmFLineCostAmt As Short
    Public pgmFLineCostAmt2 As Short
    Public pgmFLineCostAmt3 As Short
    Public pgmFVendor As Short
    Public Const pgmFLineCostAmtNoOf As Short = 3
    ''' <summary>
    ''' A separate line-cost set of three with its own constant, pgmFLineCostNoOf.
    ''' </summary>
    Public pgmFLineCost As Short
    Public pgmFLineCost2 As Short
    Public pgmFLineCost3 As Short
    Public Const pgmFLineCostNoOf As Short = 3
    ''' <summary>
    ''' The pgmFDB… members here and below are Shorts like every other position. They can hold only
    ''' numbers, never table or column names.
    ''' </summary>
    Public pgmFOrderID As Short
    Public pgmFOrderRealID As Short
    Public pgmFClientMarketPlaceOrderID As Short
    Public pgmFSysDateTime As Short
    Public pgmFOrderTableName As Short
    Public pgmFDBTabNameOrders As Short
    Public pgmFDBTabNameOrderDate As Short
    Public pgmFOrderDate As Short
    Public pgmFItemCategory As Short
    Public pgmfDBDateTime As Short
    Public pgmFDBOrderDate As Short
    Public pgmFDBOrderID As Short
    Public pgmFDBOrderNo As Short
    Public pgmFShippingDetails As Short
    Public pgmFGiftMsg As Short
    Public pgmFShipItemAppend As Short
    Public pgmFPaymentDetails As Short
    Public pgmFDiscountDetails As Short
    ''' <summary>
    ''' The card-result positions sit beside the earlier card-entry positions such as
    ''' pgmFCCApprovalCode. Each name is its own field, so filling pgmFCCRApprovalCode does not fill
    ''' pgmFCCApprovalCode.
    ''' </summary>
    Public pgmFCCRAuthStamp As Short
    Public pgmFCCResultCode As Short
    Public pgmFCCRPayStatus As Short
    Public pgmFCCRMAC As Short
    Public pgmFCCRAVSPostalCode As Short
    Public pgmFCCRApprovalCode As Short
    Public pgmFCCRAVSStreet As Short
    Public pgmFCCRTrnsID As Short
    Public pgmFCCRPayGrpCode As Short
    Public pgmFCCReconBatchID As Short
    Public pgmFCCResultMsg As Short
    Public pgmFCCRAuthTime As Short
    Public pgmFPriceType As Short
    ''' <summary>
    ''' The ten pgmFCX positions, 0 to 9, are declared out of numeric order. Order does not matter;
    ''' each is an independent Short that starts at 0.
    ''' </summary>
    Public pgmFCX0 As Short
    Public pgmFCX8 As Short
    Public pgmFCX6 As Short
    Public pgmFCX4 As Short
    Public pgmFCX2 As Short
    Public pgmFCX1 As Short
    Public pgmFCX3 As Short
    Public pgmFCX5 As Short
    Public pgmFCX7 As Short
    Public pgmFCX9 As Short
    Public pgmFCCkey As Short
    Public pgmfDBPrefix As Short
    Public pgmFResaleNo As Short
    Public pgmFHorizontalLineFlds As Short
    Public pgmfCustType As Short
    Public pgmFItemsStart As Short
    Public pgmFSalutation As Short
    Public pgmfDBNameQBImportedFlag As Short
    Public pgmfSpecialProcess As Short
    Public pgmfCustAccntNo As Short
    Public pgmFDBType As Short
    Public pgmfMobile As Short
    Public pgmfPager As Short
    Public pgmFDBOrderTime As Short
    Public pgmFOrderTime As Short
    ''' <summary>
    ''' Five line-fee and five order-fee positions, also declared out of order.
    ''' </summary>
    Public pgmFLineFeeAmt4 As Short
    Public pgmFLineFeeAmt2 As Short
    Public pgmFLineFeeAmt As Short
    Public pgmFLineFeeAmt3 As Short
    Public pgmFLineFeeAmt5 As Short
    Public pgmFFeeAmt4 As Short
    Public pgmFFeeAmt2 As Short
    Public pgmFFeeAmt As Short
    Public pgmFFeeAmt3 As Short
    Public pgmFFeeAmt5 As Short

    ''' <summary>
    ''' The option sub-positions pair each OP suffix (1–9, then A–F, as in pgmFItemOP1 to
    ''' pgmFItemOPF) with a second digit 1 to 6. That gives 15 × 6 = 90 fields. Within each option
    ''' they are declared in the order 5, 3, 1, 2, 4, 6, which has no effect.
    ''' </summary>
    Public pgmFItemOP15 As Short
    Public pgmFItemOP13 As Short
    Public pgmFItemOP11 As Short
    Public pgmFItemOP12 As Short
    Public pgmFItemOP14 As Short
    Public pgmFItemOP16 As Short
    Public pgmFItemOP25 As Short
    Public pgmFItemOP23 As Short
    Public pgmFItemOP21 As Short
    Public pgmFItemOP22 As Short
    Public pgmFItemOP24 As Short
    Public pgmFItemOP26 As Short
    Public pgmFItemOP35 As Short
    Public pgmFItemOP33 As Short
    Public pgmFItemOP31 As Short
    Public pgmFItemOP32 As Short
    Public pgmFItemOP34 As Short
    Public pgmFItemOP36 As Short
    Public pgmFItemOP45 As Short
    Public pgmFItemOP43 As Short
    Public pgmFItemOP41 As Short
    Public pgmFItemOP42 As Short
    Public pgmFItemOP44 As Short
    Public pgmFItemOP46 As Short
    Public pgmFItemOP55 As Short
    Public pgmFItemOP53 As Short
    Public pgmFItemOP51 As Short
    Public pgmFItemOP52 As Short
    Public pgmFItemOP54 As Short
    Public pgmFItemOP56 As Short
    Public pgmFItemOP65 As Short
    Public pgmFItemOP63 As Short
    Public pgmFItemOP61 As Short
    Public pgmFItemOP62 As Short
    Public pgmFItemOP64 As Short
    Public pgmFItemOP66 As Short
    Public pgmFItemOP75 As Short
    Public pgmFItemOP73 As Short
    Public pgmFItemOP71 As Short
    Public pgmFItemOP72 As Short
    Public pgmFItemOP74 As Short
    Public pgmFItemOP76 As Short
    Public pgmFItemOP85 As Short
    Public pgmFItemOP83 As Short
    Public pgmFItemOP81 As Short
    Public pgmFItemOP82 As Short
    Public pgmFItemOP84 As Short
    Public pgmFItemOP86 As Short
    Public pgmFItemOP95 As Short
    Public pgmFItemOP93 As Short
    Public pgmFItemOP91 As Short
    Public pgmFItemOP92 As Short
    Public pgmFItemOP94 As Short
    Public pgmFItemOP96 As Short
    Public pgmFItemOPA5 As Short
    Public pgmFItemOPA3 As Short
    Public pgmFItemOPA1 As Short
    Public pgmFItemOPA2 As Short
    Public pgmFItemOPA4 As Short
    Public pgmFItemOPA6 As Short
    Public pgmFItemOPB5 As Short
    Public pgmFItemOPB3 As Short
    Public pgmFItemOPB1 As Short
    Public pgmFItemOPB2 As Short
    Public pgmFItemOPB4 As Short
    Public pgmFItemOPB6 As Short
    Public pgmFItemOPC5 As Short
    Public pgmFItemOPC3 As Short
    Public pgmFItemOPC1 As Short
    Public pgmFItemOPC2 As Short
    Public pgmFItemOPC4 As Short
    Public pgmFItemOPC6 As Short
    Public pgmFItemOPD5 As Short
    Public pgmFItemOPD3 As Short
    Public pgmFItemOPD1 As Short
    Public pgmFItemOPD2 As Short
    Public pgmFItemOPD4 As Short
    Public pgmFItemOPD6 As Short
    Public pgmFItemOPE5 As Short
    Public pgmFItemOPE3 As Short
    Public pgmFItemOPE1 As Short
    Public pgmFItemOPE2 As Short
    Public pgmFItemOPE4 As Short
    Public pgmFItemOPE6 As Short
    Public pgmFItemOPF5 As Short
    Public pgmFItemOPF3 As Short
    Public pgmFItemOPF1 As Short
    Public pgmFItemOPF2 As Short
    Public pgmFItemOPF4 As Short
    Public pgmFItemOPF6 As Short
    ''' <summary>
    ''' Weight positions at item, extended-line and order level, plus a unit-of-measure position.
    ''' </summary>
    Public pgmFLineWeightExt As Short
    Public pgmFLineWeightItem As Short
    Public pgmFWeightOrder As Short
    Public pgmfWeightUOM As Short
    ''' <summary>
    ''' Three currency positions: the currency itself, a code and a name.
    ''' </summary>
    Public pgmFCurrency As Short
    Public pgmFCurrencyCode As Short
    Public pgmfCurrencyName As Short
    ''' <summary>
    ''' Quantity and price positions for item slots 2 to F, fourteen pairs declared from F downward.
    ''' An F suffix stands for the fifteenth slot, in line with pgmFInvItemF.
    ''' </summary>
    Public pgmFItemQtyF As Short
    Public pgmFItemPriceF As Short
    Public pgmFItemQtyE As Short
    Public pgmFItemPriceE As Short
    Public pgmFItemQtyD As Short
    Public pgmFItemPriceD As Short
    Public pgmFItemQtyC As Short
    Public pgmFItemPriceC As Short
    Public pgmFItemQtyB As Short
    Public pgmFItemPriceB As Short
    Public pgmFItemQtyA As Short
    Public pgmFItemPriceA As Short
    Public pgmFItemQty9 As Short
    Public pgmFItemPrice9 As Short
    Public pgmFItemQty8 As Short
    Public pgmFItemPrice8 As Short
    Public pgmFItemQty7 As Short
    Public pgmFItemPrice7 As Short
    Public pgmFItemQty6 As Short
    Public pgmFItemPrice6 As Short
    Public pgmFItemQty5 As Short
    Public pgmFItemPrice5 As Short
    Public pgmFItemQty4 As Short
    Public pgmFItemPrice4 As Short
    Public pgmFItemQty3 As Short
    Public pgmFItemPrice3 As Short
    Public pgmFItemQty2 As Short
    Public pgmFItemPrice2 As Short
    ''' <summary>
    ''' Amount and description positions for the same fourteen slots, 2 to F, here declared in
    ''' ascending order.
    ''' </summary>
    Public pgmFItemAmt2 As Short
    Public pgmFItemDesc2 As Short
    Public pgmFItemAmt3 As Short
    Public pgmFItemDesc3 As Short
    Public pgmFItemAmt4 As Short
    Public pgmFItemDesc4 As Short
    Public pgmFItemAmt5 As Short
    Public pgmFItemDesc5 As Short
    Public pgmFItemAmt6 As Short
    Public pgmFItemDesc6 As Short
    Public pgmFItemAmt7 As Short
    Public pgmFItemDesc7 As Short
    Public pgmFItemAmt8 As Short
    Public pgmFItemDesc8 As Short
    Public pgmFItemAmt9 As Short
    Public pgmFItemDesc9 As Short
    Public pgmFItemAmtA As Short
    Public pgmFItemDescA As Short
    Public pgmFItemAmtB As Short
    Public pgmFItemDescB As Short
    Public pgmFItemAmtC As Short
    Public pgmFItemDescC As Short
    Public pgmFItemAmtD As Short
    Public pgmFItemDescD As Short
    Public pgmFItemAmtE As Short
    Public pgmFItemDescE As Short
    Public pgmFItemAmtF As Short
    Public pgmFItemDescF As Short
    Public pgmFUPC As Short
    Public pgmfItemTitle As Short
    Public pgmFAssociate As Short
    Public pgmFCashier As Short
    Public pgmFInstructions As Object
    Public pgmFInstructions2 As Object
    Public pgmFInstructions3 As Object
    Public pgmFInstructions4 As Object
    Public pgmFInstructions5 As Object
    Public pgmFInstructions6 As Object
    Public pgmFInstructions7 As Object
    Public pgmFInstructions8 As Object
    Public pgmFInstructions9 As Object
    ''' <summary>
    ''' Phones 3 and 4 continue pgmFPHONE and pgmFPHONE2; the pgmFSPhone set adds four shipping-side
    ''' phone positions.
    ''' </summary>
    Public pgmFPhone3 As Short
    Public pgmFPhone4 As Short
    Public pgmFSPhone As Short
    Public pgmFSPhone2 As Short
    Public pgmFSPhone3 As Short
    Public pgmFSPhone4 As Short
    Public pgmFPromoCode As Short
    Public pgmFPaymentMethodOther As Short
    Public pgmFDepositTo As Short
    Public pgmFDepositToOther As Short
    Public pgmFCheckDetails As Short
    ''' <summary>
    ''' More pgmFDB… positions for product, option, supplier and inventory lookups. Each is again a
    ''' Short index, not a name.
    ''' </summary>
    Public pgmFDBTABNameProductOptionVariants As Short
    Public pgmFDBTABNameProductOptionsDesc As Short
    Public pgmFDBNameProductOptionVariantID As Short
    Public pgmFDBNameProductOptionID As Short
    Public pgmFDBTabNameSuppliers As Short
    Public pgmfDBNameSuppliersID As Short
    Public pgmFDBTabNameInventory As Short
    Public pgmFDBNameQtyOH As Short
    Public pgmFDBNamePrice As Short
    Public pgmFDBNameQtyONSO As Short
    Public pgmFDBNameQtyPO As Short
    Public pgmFDBNameProductID As Short
    Public pgmFDBProductID As Short
    Public pgmFDBNameInventoryProductID As Short
    Public pgmFDBNameInventoryLinkID As Short
    Public pgmFDBTABNameProducts As Short
    Public pgmFDBNameProductCode As Short
    Public pgmFProductCode As Short
    Public pgmfDBNameLineID As Short
    Public pgmFExtrasCtl As Short
    Public pgmFLineExtras As Short
    Public pgmFAttribute As Short
    Public pgmFSize As Short
    Public pgmFOrderType As Short
    Public pgmFDepartment As Short
    Public pgmFDepartmentCode As Short
    Public pgmFSOStatus As Short
    Public pgmFTaxGenericLookupFld As Short
    Public pgmFLength As Short
    Public pgmFWidth As Short
    Public pgmFHeight As Short
    Public pgmFItemActive As Short
    ''' <summary>
    ''' Image positions: pgmFImage plus pgmFImage2 through pgmFImage29.
    ''' </summary>
    Public pgmFImage As Short
    Public pgmFImage2 As Short
    Public pgmFImage3 As Short
    Public pgmFImage4 As Short
    Public pgmFImage5 As Short
    Public pgmFImage6 As Short
    Public pgmFImage7 As Short
    Public pgmFImage8 As Short
    Public pgmFImage9 As Short
    Public pgmFImage10 As Short
    Public pgmFImage11 As Short
    Public pgmFImage12 As Short
    Public pgmFImage13 As Short
    Public pgmFImage14 As Short
    Public pgmFImage15 As Short
    Public pgmFImage16 As Short
    Public pgmFImage17 As Short
    Public pgmFImage18 As Short
    Public pgmFImage19 As Short
    Public pgmFImage20 As Short
    Public pgmFImage21 As Short
    Public pgmFImage22 As Short
    Public pgmFImage23 As Short
    Public pgmFImage24 As Short
    Public pgmFImage25 As Short
    Public pgmFImage26 As Short
    Public pgmFImage27 As Short
    Public pgmFImage28 As Short
    Public pgmFImage29 As Short
    ''' <summary>
    ''' The count 29 covers pgmFImage through pgmFImage29. The pgmFImageIndex set below has the same
    ''' 29 members and no constant of its own.
    ''' </summary>
    Public Const pgmFImagesNoOf As Short = 29
    ''' <summary>
    ''' One index position per image slot, numbered the same way as the images, from the unsuffixed
    ''' name to 29.
    ''' </summary>
    Public pgmFImageIndex As Short
    Public pgmFImageIndex2 As Short
    Public pgmFImageIndex3 As Short
    Public pgmFImageIndex4 As Short
    Public pgmFImageIndex5 As Short
    Public pgmFImageIndex6 As Short
    Public pgmFImageIndex7 As Short
    Public pgmFImageIndex8 As Short
    Public pgmFImageIndex9 As Short
    Public pgmFImageIndex10 As Short
    Public pgmFImageIndex11 As Short
    Public pgmFImageIndex12 As Short
    Public pgmFImageIndex13 As Short
    Public pgmFImageIndex14 As Short
    Public pgmFImageIndex15 As Short
    Public pgmFImageIndex16 As Short
    Public pgmFImageIndex17 As Short
    Public pgmFImageIndex18 As Short
    Public pgmFImageIndex19 As Short
    Public pgmFImageIndex20 As Short
    Public pgmFImageIndex21 As Short
    Public pgmFImageIndex22 As Short
    Public pgmFImageIndex23 As Short
    Public pgmFImageIndex24 As Short
    Public pgmFImageIndex25 As Short
    Public pgmFImageIndex26 As Short
    Public pgmFImageIndex27 As Short
    Public pgmFImageIndex28 As Short
    Public pgmFImageIndex29 As Short

    Public pgmFMPN As Short
    Public pgmFSerialNo As Short
    Public pgmfQTYonHand As Short
    Public pgmFWareHouse As Short
    Public pgmFUOM As Short
    Public pgmFPaymentDate As Short
    Public pgmFOrderStateStatus As Short
    Public pgmFCheckOutStatus As Short
    Public pgmFPaymentStatus As Short
    Public pgmFShippingStatus As Short
    Public pgmFLineRetailPrice As Short
    Public pgmFItemTakeItPrice As Short
    Public pgmFItemStartingPrice As Short
    Public pgmFItemBuyItNowPrice As Short
    Public pgmFAuctionTitle As Short
    Public pgmFAuctionSubTitle As Short
    Public pgmFDescInStore As Short
    Public pgmFIsComponent As Short
    Public pgmFComponentParentID As Short
    Public pgmFDBCustId As Short
    Public pgmFCustId As Short
    Public pgmFStoreNo As Short
    Public pgmFPaymentID As Short
    Public pgmFItemCond As Short
    ''' <summary>
    ''' Nine comment positions, numbered like the memo and instruction sets.
    ''' </summary>
    Public pgmFComments As Short
    Public pgmFComments2 As Short
    Public pgmFComments3 As Short
    Public pgmFComments4 As Short
    Public pgmFComments5 As Short
    Public pgmFComments6 As Short
    Public pgmFComments7 As Short
    Public pgmFComments8 As Short
    Public pgmFComments9 As Short
    Public pgmFLinePriceIfNotBlank As Short
    Public pgmFProductParentID As Short
    Public pgmFSource As Short
    Public pgmfAddressTypeId As Short
    Public pgmfAddressTypeId2 As Short
    Public pgmFAmountType As Short
    Public pgmFAmountDesc As Short
    Public pgmFSettlementID As Short
    Public pgmFReportID As Short
    Public pgmFFulFillMentSource As Short
    Public pgmFEndDate As Short
    Public pgmFDepDate As Short
    Public pgmFStartDate As Short
    Public pgmFBatchAmt As Short
    Public pgmFDepAmt As Short
    Public pgmFCopyToPrevIfThere As Short
    Public pgmFSKU As Short
    Public pgmFALU As Short
    Public pgmFMarketPlace As Short
    Public pgmFContact As Short
    Public pgmFContact2 As Short
    Public pgmFStoreCreditAmt As Short
    Public pgmFStoreVersion As Short
    Public pgmfDoneCtlOtherFld As Short
    Public pgmfStatusCode As Short
    Public pgmfShipToStoreNo As Short
    Public pgmfManufacturer As Short


    ''' <summary>
    ''' The map arrays are declared unbounded and stay Nothing until they are ReDimmed. MapKeyMax is
    ''' a separate Short that starts at 0, so it must be set whenever this array is sized.
    ''' </summary>
    Public MapKeyWordAR() As String
    Public MapKeyMax As Short

    ''' <summary>
    ''' MapMax is the shared index length for this array, MapKeyWordAR and PgmMapNmAR, so all three
    ''' must be ReDimmed together. Growing one alone leaves an index that is valid there but throws
    ''' an IndexOutOfRangeException in the others.
    ''' </summary>
    Public MapKeyValAR() As String
    Public PgmMapNmAR() As String
    Public PgmNamesNMax As Short
    Public MapMax As Short  ' index length for  Map arrays   MapKeyWordAR(  MapKeyValAR(  PgmMapNmAR(
    Public PgmNamesFmax As Short
    ''' <summary>
    ''' other Names in Map
    ''' </summary>
    Public othMapNmAR() As String

    ''' <summary>
    ''' Unbounded until ReDimmed, like the arrays above.
    ''' </summary>
    Public PgmNamesAR() As String

    ''' <summary>
    ''' TheNdxAR holds Shorts and TheLitsAR holds Strings. Both are Nothing until they are sized.
    ''' </summary>
    Public TheNdxAR() As Short

    Public TheLitsAR() As String

    ''' <summary>
    ''' These names start as "" instead of Nothing, so Len, Trim and equality tests on them work
    ''' before any map has been loaded.
    ''' </summary>
    Public sMapORderDateName As String = ""
    Public MapName As String = ""
    Public sMapOrderNoName As String = ""
    Public sMapOrderIDNameNotUsed As String = ""

    Public FMapName As String = ""

    ''' <summary>
    ''' A Public variable, not a Const, set to 1000. NameTabMaxEn and the upper bound of OthNdxAR
    ''' copy this value once, when the module's fields are initialised in declaration order. That is
    ''' why this line must stay above them: moved below, they would read 0. Assigning FldsMax later
    ''' changes neither of them.
    ''' </summary>
    Public FldsMax As Short = 1000

    ''' <summary>
    ''' Holds 1000, captured from FldsMax at initialisation.
    ''' </summary>
    Public NameTabMaxEn As Short = FldsMax

    ''' <summary>
    ''' In Visual Basic the number in the declaration is the upper bound, so this allocates 1001
    ''' Int16 slots, 0 to 1000, all starting at 0. It is the only array in the module that exists
    ''' before any ReDim.
    ''' </summary>
    Public OthNdxAR(FldsMax) As Int16

    ''' <summary>
    ''' Counts pgmFOtherAmt, pgmFOtherAmt2 and pgmFOtherAmt3. Being a variable, it can be reassigned
    ''' at runtime, unlike the Const counts.
    ''' </summary>
    Public pgmFOtherAmtNoOf As Int32 = 3

    ''' <summary>
    ''' This is a Public variable, so any code can reassign it. The value fits in a Short and lies
    ''' far outside OthNdxAR's 0–1000 index range, so it never equals a valid index into that array.
    ''' </summary>
    Public TheLitNdxCon As Short = -29997 ' make distinctive 

End Module
