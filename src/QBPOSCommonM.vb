Imports Microsoft.VisualBasic.FileIO
Imports System.IO.Path
Imports Newtonsoft.Json
Imports Newtonsoft.Json.JsonSerializer
Imports VelmeLor.CommonM
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports VelmeLor.frmMain
Imports ADODB
Imports System.Security.Cryptography
Imports LorveTorAmazonSupportClass
Imports Scripting
Imports VelmeLor.OrdersM

Partial Module QBPOSCommon

''' <summary>
''' Adds up the tender amounts on a sales receipt by payment type into TenderDblAR and returns one
''' total. Each tender list is walked with GetAt, each amount is read into the shared D through
''' QBPOSGetVal, and the amount is added to that type's slot. Slot 7 then receives the sum of slots
''' 0 to 6.
''' </summary>
Public Function TenderSoFarNotUsed(ByVal pObj As Interop.qbposfc4.ISalesReceiptAdd, Optional ByVal pWhichNdx As Short = -9) As Double
    Dim tCnt As Short = 0
    Dim i As Short = 0
    Dim j As Short = 0
    Dim k As Short = 0
    Dim TenderCheckToUse As String = ""
    Dim TenderAcctToUse As String = ""
    Dim TenderCashToUse As String = ""
    Dim TenderCCtoUse As String = ""
    Dim TenderDCToUse As String = ""
    Dim TenderDepToUse As String = ""
    Dim TenderGiftToUse As String = ""
    ' The default -9 fails the test below and keeps 7, the grand total; any index of 0 or more
    ' returns that single tender type instead.
    Dim WhichLastNdx As Short = 7
    If pWhichNdx > -1 Then
        WhichLastNdx = pWhichNdx
    End If
    On Error GoTo ErrorHandler

    tCnt = 0
    ' A tender list can be Nothing when the receipt has no tenders of that kind, so each list is
    ' tested before it is walked.
    If Not pObj.TenderCheckAddList Is Nothing Then
        For i = 0 To pObj.TenderCheckAddList.Count - 1 Step 1
            TenderCheckAdd = pObj.TenderCheckAddList.GetAt(i)
            QBPOSGetVal(TenderCheckAdd.TenderAmount, D, False, False)
            ' Checks are summed first but go to slot 2, so the loop order does not follow the slot
            ' order.
            TenderDblAR(2) += D
        Next i
    End If
    If Not pObj.TenderAccountAddList Is Nothing Then
        For i = 0 To pObj.TenderAccountAddList.Count - 1 Step 1
            TenderAccountAdd = pObj.TenderAccountAddList.GetAt(i)
            QBPOSGetVal(TenderAccountAdd.TenderAmount, D, False, False)
            TenderDblAR(0) += D
        Next i
    End If
    If Not pObj.TenderCashAddList Is Nothing Then
        For i = 0 To pObj.TenderCashAddList.Count - 1 Step 1
            TenderCashAdd = pObj.TenderCashAddList.GetAt(i)
            QBPOSGetVal(TenderCashAdd.TenderAmount, D, False, False)
            TenderDblAR(1) += D
        Next i
    End If
    If Not pObj.TenderCreditCardAddList Is Nothing Then
        For i = 0 To pObj.TenderCreditCardAddList.Count - 1 Step 1
            TenderCreditCardAdd = pObj.TenderCreditCardAddList.GetAt(i)
            QBPOSGetVal(TenderCreditCardAdd.TenderAmount, D, False, False)
            TenderDblAR(3) += D
        Next i
    End If
    If Not pObj.TenderDebitCardAddList Is Nothing Then
        For i = 0 To pObj.TenderDebitCardAddList.Count - 1 Step 1
            TenderDebitCardAdd = pObj.TenderDebitCardAddList.GetAt(i)
            QBPOSGetVal(TenderDebitCardAdd.TenderAmount, D, False, False)
            TenderDblAR(4) += D
        Next i
    End If
    If Not pObj.TenderDepositAddList Is Nothing Then
        For i = 0 To pObj.TenderDepositAddList.Count - 1 Step 1
            TenderDepositAdd = pObj.TenderDepositAddList.GetAt(i)
            QBPOSGetVal(TenderDepositAdd.TenderAmount, D, False, False)
            TenderDblAR(5) += D
        Next i
    End If
    If Not pObj.TenderGiftAddList Is Nothing Then
        For i = 0 To pObj.TenderGiftAddList.Count - 1 Step 1
            TenderGiftAdd = pObj.TenderGiftAddList.GetAt(i)
            QBPOSGetVal(TenderGiftAdd.TenderAmount, D, False, False)
            TenderDblAR(6) += D
        Next i
    End If
    ' The sums add to whatever the array already holds, so the caller decides when it starts from
    ' zero. For example, starting from zeros, cash 20 and a credit card 30 give slot 1 = 20, slot
    ' 3 = 30 and slot 7 = 50, and the default call returns 50.
    For i = 0 To 6 Step 1
        TenderDblAR(7) += TenderDblAR(i)
    Next i
    TenderSoFarNotUsed = TenderDblAR(WhichLastNdx)
    Exit Function
' With MyTesting set, the handler breaks into the debugger and retries the failing statement.
' Otherwise it shows a Yes/No/Cancel dialog and the function returns 0, because no result has been
' assigned.
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Tender So Far Err=" & Ern & " " & Erd
    If MyTesting = True Then
        Stop : Resume
    End If
    Msg = "An internal problem has prevented this order from being processed Tender So Far " & vbCrLf & vbCrLf & Msg
    DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    ' A Cancel answer only changes the status label; both paths leave the function the same way.
    If retB = MsgBoxResult.Cancel Then
        frmMain.lblMsg.Text = "Operation Canceled (XXXXX00000)"
        Exit Function
    End If
    Exit Function
End Function

''' <summary>
''' Copies one customer record into slot cNdx of the customer arrays and returns the advanced cNdx.
''' When pSetIndex is True it also records that slot in ThisCustomerNdx.
''' </summary>
Public Function CopyCustomerObjToAR(ByVal pCustRet As Interop.qbposfc4.ICustomerRet, Optional ByVal pCheckBounds As Boolean = True, Optional ByVal pSetIndex As Boolean = True) As Integer
    Dim tDataExtCnt As Integer = 0
    Dim DataExt As Short
    On Error GoTo ErrorHandler
    ' The bounds check runs before any write to slot cNdx; callers that pass False must already
    ' have sized the arrays past cNdx.
    If pCheckBounds = True Then
        'check to see if ar is to small before adding element
        CheckCustomerBounds(False, 500, 100, -99, False)
    End If
    ' WhereAT records the current step and is appended to the error message, so a failure report
    ' shows how far the copy got.
    WhereAT = "CCOTAR, Enter "
    QBPOSGetValFN(pCustRet, CustomerNameAR(cNdx))
    ' The full name stands as the first name until the FirstName field is read further down.
    CustomerFNameAR(cNdx) = CustomerNameAR(cNdx)
    CustomerListIDAR(cNdx) = pCustRet.ListID.GetValue
    QBPOSGetVal(pCustRet.TaxCategory, CustomerTaxCategoryAR(cNdx), False, False)
    QBPOSGetVal(pCustRet.CustomerType, CustomerTypeAR(cNdx), False, False)
    QBPOSGetVal(pCustRet.EMail, CustomerEmailAR(cNdx), False, False)
    ' City and postal code are read only when a bill address exists; otherwise those slots keep
    ' whatever they already held.
    If Not pCustRet.BillAddress Is Nothing Then
        QBPOSGetVal(pCustRet.BillAddress.City, CustomerCityAR(cNdx), False, False)
        QBPOSGetVal(pCustRet.BillAddress.PostalCode, CustomerZipAR(cNdx), False, False)
    End If
    QBPOSGetVal(pCustRet.CompanyName, CustomerCompanyAR(cNdx), False, False)
    QBPOSGetVal(pCustRet.FirstName, CustomerFNameAR(cNdx), False, False)
    QBPOSGetVal(pCustRet.LastName, CustomerLNameAR(cNdx), False, False)
    QBPOSGetVal(pCustRet.Phone, CustomerPhone1AR(cNdx), False, False)
    QBPOSGetVal(pCustRet.Phone2, CustomerPhone2AR(cNdx), False, False)
    QBPOSGetVal(pCustRet.Phone3, CustomerPhone3AR(cNdx), False, False)
    QBPOSGetVal(pCustRet.Phone4, CustomerPhone4AR(cNdx), False, False)
    WhereAT = "CCOTAR, CFS "
    'init
    DataExt = 0
    ' Each custom field keeps its list position as the first array index; for example, the third
    ' custom field of the customer in slot 5 is stored at (2, 5).
    If Not pCustRet.DataExtRetList Is Nothing Then
        tDataExtCnt = pCustRet.DataExtRetList.Count
        WhereAT = "CCOTAR, CFS Count=" & tDataExtCnt
        For DataExt = 0 To pCustRet.DataExtRetList.Count - 1 Step 1
            WhereAT = "CCOTAR, CFS #" & DataExt
            DataExtRet = pCustRet.DataExtRetList.GetAt(DataExt)
            DataExtName = DataExtRet.DataExtName.GetValue
            QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)
            CustomerCustomFldNamesAR(DataExt, cNdx) = DataExtName
            CustomerCustomFldValuesAR(DataExt, cNdx) = DataExtValue
        Next DataExt
    End If
    If pSetIndex = True Then
        ThisCustomerNdx = cNdx
    End If
    ' For example, with cNdx at 4 the record lands in slot 4, ThisCustomerNdx becomes 4, and the
    ' function returns 5.
    cNdx += 1
    WhereAT = "CCOTAR, Exit " & cNdx
    CopyCustomerObjToAR = cNdx
    Exit Function
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Copy Customer Obj To AR Err=" & Ern & " " & Erd & " " & WhereAT
    If MyTesting = True Then
        Stop : Resume
    End If
    Msg = "An internal problem has occured: " & vbCrLf & vbCrLf & Msg
    DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    If retB = MsgBoxResult.Cancel Then
        frmMain.lblMsg.Text = "Operation Canceled (XXXXX00000)"
        Exit Function
    End If
End Function

''' <summary>
''' Reads the item field selected by the main form's lookup option and returns it as text. pOutIndex
''' reports which field was used: 0 ALU, 1 item number, 2 UPC, 3 Desc1, 4 Desc2, or -9 when no
''' option is checked. Passing Nothing still sets pOutIndex and returns an empty string.
''' </summary>
Public Function QBPOSGetItemLookUPValue(Optional ByVal pItemInventoryRet As Interop.qbposfc4.IItemInventoryRet = Nothing, Optional ByRef pOutIndex As Integer = -9) As String
    Dim tIntVals As Integer
    Dim tstrvals As String = ""
    On Error GoTo ErrorHandler
    pOutIndex = -9
    If frmMain.optItemNameLookupALU.Checked = True Then
        If Not pItemInventoryRet Is Nothing Then QBPOSGetVal(pItemInventoryRet.ALU, tstrvals, False, False)
        pOutIndex = 0
    ElseIf frmMain.optItemNameLookupItemNo.Checked = True Then
        If Not pItemInventoryRet Is Nothing Then
            ' The item number is read as an Integer and converted implicitly to text, so 1042
            ' becomes "1042".
            QBPOSGetVal(pItemInventoryRet.ItemNumber, tIntVals, False, False)
            tstrvals = tIntVals
        End If
        pOutIndex = 1
    ElseIf frmMain.optItemNameLookupItemUPC.Checked = True Then
        If Not pItemInventoryRet Is Nothing Then QBPOSGetVal(pItemInventoryRet.UPC, tstrvals, False, False)
        pOutIndex = 2
    ElseIf frmMain.optItemNameLookupItemDesc1.Checked = True Then
        If Not pItemInventoryRet Is Nothing Then QBPOSGetVal(pItemInventoryRet.Desc1, tstrvals, False, False)
        pOutIndex = 3
    ElseIf frmMain.optItemNameLookupItemDesc2.Checked = True Then
        If Not pItemInventoryRet Is Nothing Then QBPOSGetVal(pItemInventoryRet.Desc2, tstrvals, False, False)
        pOutIndex = 4
    End If
    ' This Return keeps normal flow out of the handler below.
    Return tstrvals
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "QB POS Get Look Up Name Err=" & Ern & " " & Erd
    If MyTesting = True Then
        Stop : Resume
    End If
    Msg = "An internal problem has prevented this order from being processed (QBPGILUPVal) " & vbCrLf & vbCrLf & Msg
    DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    If retB = MsgBoxResult.Cancel Then
        frmMain.lblMsg.Text = "Operation Canceled (XXXXX00000)"
        Return ""
    End If
    Return ""
End Function

''' <summary>
''' Writes pVal into the item field chosen by the same lookup option that QBPOSGetItemLookUPValue
''' reads. Because pItemInventoryObj is typed Object, the property calls are late-bound. An empty
''' pVal returns False with nothing written; otherwise the function returns True, even when no
''' option is checked.
''' </summary>
Public Function QBPOSSetLookUPName(ByVal pItemInventoryObj As Object, ByVal pVal As String) As Boolean
    Dim tStrVals As String = ""
    On Error GoTo ErrorHandler
    If pVal = "" Then
        Return False
    End If
    tStrVals = pVal
    If frmMain.optItemNameLookupALU.Checked = True Then
        QBPOSSetVal(pItemInventoryObj.ALU, tStrVals, False, "", Nothing, 0, True)
    ElseIf frmMain.optItemNameLookupItemNo.Checked = True Then
        ' Val takes the leading number of the text, so "12abc" gives 12 and "abc" gives 0.
        QBPOSSetVal(pItemInventoryObj.ItemNumber, Val(tStrVals), False, "", Nothing, 0, True)
    ElseIf frmMain.optItemNameLookupItemUPC.Checked = True Then
        QBPOSSetVal(pItemInventoryObj.UPC, tStrVals, False, "", Nothing, 0, True)
    ElseIf frmMain.optItemNameLookupItemDesc1.Checked = True Then
        ' Desc1 and Desc2 also pass their XML arrays and indexes, and Desc2 adds the "desc2" name
        ' as well.
        QBPOSSetVal(pItemInventoryObj.Desc1, tStrVals, False, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
    ElseIf frmMain.optItemNameLookupItemDesc2.Checked = True Then
        QBPOSSetVal(pItemInventoryObj.Desc2, tStrVals, False, QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
    End If
    Return True
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "QB POS Set LookUP Name Err=" & Ern & " " & Erd
    If MyTesting = True Then
        ' With MyTesting set, error 438 resumes at once without stopping the debugger; any other
        ' error stops and then retries the statement.
        If Ern = ErrFunctionNotSupported438 Then Resume Next
        Stop
        If Ern = ErrFunctionNotSupported438 Then Resume Next
        Resume
    End If
    ' Error 438 arises when the late-bound object lacks the chosen property. It is logged through
    ' fnDebug and skipped, so the function can still reach Return True.
    If Ern = ErrFunctionNotSupported438 Then
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        Resume Next
    End If
    ' Any other error shows the critical dialog, and the function returns False because no result
    ' has been set.
    DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    If retB = MsgBoxResult.Cancel Then
        frmMain.lblMsg.Text = "Canceled (QPSLUN7429)"
    End If
    Exit Function
End Function

''' <summary>
''' Returns an item's ListID, taken from the in-memory item arrays when one is cached and otherwise
''' found by querying the point-of-sale system for pItem, optionally within department pDeptListID.
''' A queried ListID is stored in the item's slot, and an item with no slot is added to the arrays
''' and collection through frmMain.
''' </summary>
Public Function GetItemNdxAndListIDItemQuery(ByVal pItem As String, Optional ByVal pDeptListID As String = "") As String
    Dim itm As Interop.qbposfc4.IItemInventoryRet
    Dim ItemRet As Interop.qbposfc4.ENItemType
    Dim bl As Integer = 0
    Dim HowMany As Integer = 0
    Dim TestItem As String = ""
    Dim tstr1 As String = ""
    Dim tListID As String = ""
    On Error GoTo ErrorHandler
    TestItem = UCase(pItem)
    ThisItemNdx = GetThisItemNdx(pItem, "", "", False, False, Nothing, "", True, -4L, "")
    ' For a found slot above 1, the cached type and ListID are used; an empty cached ListID still
    ' falls through to the query.
    If ThisItemNdx > 1 Then
        ItemRet = ItemXTypeAR(ThisItemNdx)
        tListID = ItemXListIDAR(ThisItemNdx)
    End If
    'query the item if its listid is not stored in memory
    If tListID = "" Then
        ' After this call, tListID and itm are the values used below to cache the ListID and to
        ' add the item.
        If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "",
                                 False, True, 100, itm, Nothing, CType(0, Interop.qbposfc4.ENItemType), tListID, Nothing,
                                 False, False, -9999, True, pItem,
                                 CType(0, Interop.qbposfc4.ENMatchStringCriterion), CType(2, Interop.qbposfc4.ENMatchNumericCriterion),
                                 "", "", CType(-4, Interop.qbposfc4.ENItemType), "", pDeptListID, "0", "",
                                 "", "", "", "", "", "", "", False, Nothing, "") Then
            ' A failed query ends the function before any caching or adding happens.
            Return -1
        End If
        ' Caching the ListID in the slot lets the next lookup of the same item skip the query.
        If ThisItemNdx > -1 Then
            ItemXListIDAR(ThisItemNdx) = tListID
        End If
    End If
    ' A negative index means the item has no slot in memory, so it is added with the queried
    ' record and later calls can find it.
    If ThisItemNdx < 0 Then
        'Add the item to the AR and Collection
        frmMain.AddItemToARandCollection(pItem, itm, ItemRet, -4, True, Nothing, "", "")
    End If
    Return tListID
' The error handler adds WhereAT to the message and InCnt to the dialog title, then returns
' without a ListID.
ErrorHandler:
    Ern = Err.Number
    Erd = Err.Description
    Msg = "Get Item Ndx And ListID Err=" & Ern & " " & Erd & " " & WhereAT
    If MyTesting = True Then
        Stop : Resume
    End If
    If MyTesting = True Then
        Stop : Resume
    End If
    DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    Exit Function
End Function

End Module
