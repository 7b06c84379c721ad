Imports VelmeLor.aaaBase.FormSettingsBase
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.CommonM
Imports VelmeLor.QBPOSCommon
Imports VelmeLor.QBCache

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    Public Function DoQBOpen() As Boolean

        fnDebug("Do QB Open Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        Dim ErrStr As String = ""

        'This call must ALWAYS be done first.  The QBC UI will not be shown again if done after
        'the call to Initialize the Session manager

        If Not QBInit(ErrStr) Then Exit Function

        ' This runs only after QBInit succeeds, because a failed init leaves with Exit
        ' Function, which returns the Boolean default False.
        AfterQBInit()


        '--Only if opened successfully
        LoadOtherForms("")
        Return True
    End Function
    Public Function GetItems() As Boolean

        On Error GoTo ErrHandler
        fnDebug("Get Items Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        Dim MyCnt As Integer
        Dim Strie As String
        Dim Kount As Short, Str3 As Object, Str2 As Object
        Dim i As Integer

        ' Rows are written from zero on every call, so a new load overwrites earlier rows
        ' rather than appending to them.
        ItemXndx = 0

        ' These lists and the cboItemNameIf lists are cleared here, like the shipping,
        ' other, subtotal and fees lists below.
        cboItemsParent.Items.Clear()
        cboItemsParent.Items.Add("")  'At top of list, so when subtotal taken it doesnt come out of main items
        cboItemsParentShipping.Items.Clear()
        cboItemsParentShipping.Items.Add("")  'At top of list, so when subtotal taken it doesnt come out of main items

        cboItemNameIf(0).Items.Clear()
        cboItemNameIf(0).Items.Add("")
        ' The first list offers the fixed choices "--USE ALU--" and "NoName" ahead of the real
        ' items. The second list starts with only a blank.
        cboItemNameIf(0).Items.Add("--USE ALU--")
        cboItemNameIf(0).Items.Add("NoName")
        cboItemNameIf(1).Items.Clear()
        cboItemNameIf(1).Items.Add("")


        cboItemDonations.Items.Clear()
        cboItemShipping.Items.Clear()
        cboItemOther.Items.Clear()
        cboItemOther.Items.Add("")
        cboItemSubtotal.Items.Clear()
        cboItemSubtotal.Items.Add("")


        cboItemShipping.Items.Add("")
        cboItemDonations.Items.Add("")
        cboItemHandling.Items.Clear()
        cboItemHandling.Items.Add("")
        cboDiscountItem.Items.Clear()
        cboDiscountItem.Items.Add("")
        cboItemFees.Items.Clear()
        cboItemFees.Items.Add("")

        WhereAT = "Get Items CC ISTC"

        fnDebug("Get Items doing items collection " & FormSettingsBase.chkBypassItemQuery.CheckState, 5, False, True, True, False, False, 100000, 10000000L)

        ' When the bypass box is checked, the lists keep only their blank entries, no arrays
        ' are filled, and the function returns False.
        If FormSettingsBase.chkBypassItemQuery.Checked Then Exit Function


        If FormSettingsBase.chkCachingEnabled.Checked Then

            WhereAT = "b4 BuildItem XFrom Cache"
            BuildListARsFromCache("")
        End If


        ' Index 1 is the first entry after the leading blank.
        If cboDiscountItem.Items.Count > 1 Then cboDiscountItem.SelectedIndex = 1

        ' If item name found at 0 then that is the Discount Item, 
        'If it's at 1 then DiscDept...ok

        CollectionClear(ItemSalesTaxCollection)

        CollectionClear(ItemSalesTaxGroupCollection)


        ' This count sizes the arrays before the loop writes rows.
        MyCnt = ItemCollection.Count

        CheckItemXBounds(True, MyCnt, 1000, -99, False)

        For Each ItemInventoryRet In ItemCollection
            Item = ""

            QBPOSGetVal(ItemInventoryRet.ALU, Item, False, False)

            On Error GoTo ErrHandler

            WhereAT = "Get Items CC ISTC 11111"

            'ALU's

            WhereAT = "Get Items CC ISTC 55555"
            cboItemNameIf(0).Items.Add(Item)
            cboItemNameIf(1).Items.Add(Item)

            Strie = ItemInventoryRet.ItemType.GetValue


            Item = ""
            Desc = ""

            Str2 = ""
            Str3 = ItemInventoryRet.ItemType.GetValue

            WhereAT = "Get Items CC ISTC 6666666"

            ' The ALU is read into Item first, and that value becomes the name, FN and
            ' pick-list text for this row.
            ItemXNoAR(ItemXndx) = ItemInventoryRet.ItemNumber.GetValue

            QBPOSGetVal(ItemInventoryRet.ALU, Item, False, False)

            QBPOSGetVal(ItemInventoryRet.Desc1, Desc, False, False)
            Desc2 = ""
            QBPOSGetVal(ItemInventoryRet.Desc2, Desc2, False, False)

            If Len(UPC) = 12 Then If IsNumeric(UPC) Then UPC = "0" & UPC  'Add leading zero
            QBPOSGetVal(ItemInventoryRet.UPC, UPC, False, False)

            cboItemShipping.Items.Add(Item)
            cboItemHandling.Items.Add(Item)

            cboItemOther.Items.Add(Item)
            cboItemFees.Items.Add(Item)
            cboItemDonations.Items.Add(Item)

            PriceStr = ""

            sCost = ""
            UsePriceStr = ""
            ' PriceStr was just blanked, so this always takes Price1.
            If Len(PriceStr) = 0 Then PriceStr = ItemInventoryRet.Price1.GetValue

            sCost = ItemInventoryRet.OrderCost.GetAsString

            ItemXNoAR(ItemXndx) = ItemInventoryRet.ItemNumber.GetValue
            ItemXNameAR(ItemXndx) = Item
            ItemXFNAR(ItemXndx) = Item
            ItemXALUAR(ItemXndx) = Item
            ItemXListIDAR(ItemXndx) = ItemInventoryRet.ListID.GetValue

            ItemXTypeAR(ItemXndx) = ItemInventoryRet.ItemType.GetValue


            ItemXTypeStrAR(ItemXndx) = ItemInventoryRet.ItemType.GetAsString
            ' The string from the line above is replaced by the one GetItemTypeStringFromOrir
            ' derives from the type value and ItemXTypeCodeAR.
            ItemXTypeStrAR(ItemXndx) = GetItemTypeStringFromOrir(ItemXTypeAR(ItemXndx), ItemXTypeCodeAR(ItemXndx))

            ' Stock quantities are copied only for type 0. Other types leave whatever these
            ' slots already held.
            If ItemInventoryRet.ItemType.GetValue = 0 Then 'Inventory
                ItemXQtyOnHandAR(ItemXndx) = ItemInventoryRet.QuantityOnHand.GetValue
                ItemxQtyOnPOAR(ItemXndx) = ItemInventoryRet.QuantityOnOrder.GetValue
                ItemXQtyPendingAR(ItemXndx) = ItemInventoryRet.QuantityOnPendingOrder.GetValue
                ItemXQtyOnCustomerOrderAR(ItemXndx) = ItemInventoryRet.QuantityOnCustomerOrder.GetValue
            End If

            ItemXConfirmedAR(ItemXndx) = True

            ItemXConfirmedRecentAR(ItemXndx) = True
            Strie = ""
            ' The vendor stays an empty string when the item has no VendorCode.
            If ItemInventoryRet.VendorCode IsNot Nothing Then QBPOSGetValFN(ItemInventoryRet.VendorCode, Strie)

            On Error GoTo ErrHandler

            ItemXVendorAR(ItemXndx) = Strie


            ItemXDesc1AR(ItemXndx) = Trim(Desc)

            ItemXDesc2AR(ItemXndx) = Trim(Desc2)

            If Len(UPC) = 12 Then If IsNumeric(UPC) Then UPC = "0" & UPC  'Add leading zero
            ItemXUPCAR(ItemXndx) = Trim(UPC)

            ItemXPriceAR(ItemXndx) = PriceStr

            If Item = "00ATEST1" OrElse Item = "00ATEST2" Then MyCnt = MyCnt


            ' Only a nonzero cost is stored. A zero or blank cost leaves the slot as it was.
            If Val(sCost) <> 0 Then
                ItemXOrderCostAR(ItemXndx) = sCost
            End If
            ' A price that reads as zero is blanked. For example, Price1 "0.00" gives Val 0,
            ' so the stored price becomes "".
            If Val(ItemXPriceAR(ItemXndx)) = 0 Then
                ItemXPriceAR(ItemXndx) = ""
            End If

            On Error GoTo ErrHandler

            WhereAT = "Get Items CC ISTC XXXXXXXXXX"

            If ItemInventoryRet.DataExtRetList IsNot Nothing Then

                MyCnt = ItemInventoryRet.DataExtRetList.Count

                WhereAT = "Get Items CC ISTC Item Cnt=" & MyCnt

                ' Each custom field on the item is checked against the configured names in
                ' CustFld4ItemsAR. MyCnt is reused here, so it no longer holds the item count.
                For Kount = 0 To ItemInventoryRet.DataExtRetList.Count - 1

                    DataExtRet = ItemInventoryRet.DataExtRetList.GetAt(Kount)

                    ' A missing entry stops reading the rest of this item's custom fields.
                    If DataExtRet Is Nothing Then
                        fnDebug("Get Items, Data Ext Ret is nothing, ptr=" & Kount, 5, False, True, True, False, False, 100000, 10000000L)
                        Exit For
                    End If

                    DataExtName = DataExtRet.DataExtName.GetValue

                    QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)


                    ' The first configured name that matches gives the column. For example, if
                    ' CustFld4ItemsAR(2) is "Color" and the field holds "Red", then value(2,
                    ' row) becomes "Red" and name(2, row) becomes "Color".
                    For i = 0 To cf4Indx - 1


                        WhereAT = "Get Items CC ISTC Looping i=" & i

                        If DataExtName = CustFld4ItemsAR(i) Then

                            WhereAT = "Get Items CC ISTC Looping A i=" & i
                            ItemXCustomFldValuesAR(i, ItemXndx) = DataExtValue
                            'Also put field name, so it can be moved to...for xml

                            WhereAT = "Get Items CC ISTC Looping B i=" & i
                            ItemXCustomFldNamesAR(i, ItemXndx) = DataExtName

                            Exit For

                        End If

                    Next i

                Next
            End If

            ' The FN value is the default SKU, so any setting not matched below keeps it.
            ItemXSKUAR(ItemXndx) = ItemXFNAR(ItemXndx)

            ' A blank setting, or one starting with "N" other than "Number", uses the name.
            ' For example, "Name" takes this branch, while "Number" falls through to the item
            ' number branch.
            If cboSKUis.Text = "" OrElse (cboSKUis.Text.StartsWith("N") AndAlso Not cboSKUis.Text.StartsWith("Number")) Then
                ItemXSKUAR(ItemXndx) = ItemXFNAR(ItemXndx) 'nm, name
            ElseIf cboSKUis.Text.StartsWith("ALU") Then
                ItemXSKUAR(ItemXndx) = ItemXALUAR(ItemXndx)
            ElseIf cboSKUis.Text.StartsWith("Desc") Then
                ItemXSKUAR(ItemXndx) = ItemXDesc2AR(ItemXndx)
            ElseIf cboSKUis.Text.StartsWith("Number") Then
                ItemXSKUAR(ItemXndx) = ItemXNoAR(ItemXndx)
            ElseIf cboSKUis.Text.StartsWith("UPC") Then
                ItemXSKUAR(ItemXndx) = ItemXUPCAR(ItemXndx)
            Else
                MyCnt = MyCnt
            End If

            ' The index moves on only after every array slot for this row is written.
            ItemXndx += 1
            cboItemsParent.Items.Add(Item)
            cboItemsParentShipping.Items.Add(Item)

        Next

        ' The list defaults are set again after the loop, now that the item entries are
        ' filled.
        If cboDiscountItem.Items.Count > 1 Then cboDiscountItem.SelectedIndex = 1

        If cboItemSubtotal.Items.Count > 1 Then cboItemSubtotal.SelectedIndex = 1

        WhereAT = "Get Items CC ISTC done"

        fnDebug("Get Items doing items collection Completed ", 5, False, True, True, False, False, 100000, 10000000L)

        Return True

' Err.Number and Err.Description are copied into Ern and Erd before the message is built from
' them.
ErrHandler:
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Get Items err=" & Ern & " " & Erd

        If MyTesting Then
            ' In testing mode, execution stops in the debugger and then resumes at the
            ' statement that failed.
            Stop : Resume
        End If


        Msg = "Error occurred trying to get items" & vbCrLf & Msg
        ' The error is logged and the user gets a Yes/No prompt. Afterwards the function ends
        ' without Return True, so it gives False.
        ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        If MyTesting Then Stop : Resume

    End Function


End Class
