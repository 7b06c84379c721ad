Imports VelmeLor.CommonHeadingsM


Partial Module QBPOSCommon

    ''' <summary>
    ''' Finds the first receipt line whose item, keyed by the lookup option on FormMain, equals
    ''' pItem. The quantity is that line's extended price divided by the stored item price, rounded
    ''' to a whole number. It returns 0 with a reason when the receipt is Nothing, the item is
    ''' blank, the amount is not positive, the price is zero, or no line matches.
    ''' </summary>
    Function GetQtyFromSalesReceipt(pSalesReceiptRet As Interop.qbposfc4.ISalesReceiptRet, pItem As String,
                                    pLineAmtDbl As Double, Optional ByRef pOutReason As String = "") As Double             '03-18-20
        ' Setting the result to zero first means every early exit returns 0 unless a quantity was
        ' computed.
        GetQtyFromSalesReceipt = 0
        Dim DebugStr As String = ""                         '04-02-20

        ' Any runtime error goes to the handler, which reports it and resumes at the exit label,
        ' so the exit debug line is still written.
        On Error GoTo GetQtyFromSalesReceiptError
        If pSalesReceiptRet Is Nothing Then
            pOutReason = "Sales Receipt is nothing"
            GoTo GetQtyFromSalesReceiptExit
        End If

        Dim pI As Integer
        Dim Item As String = UCase(Trim(pItem))
        If Item = "" Then
            pOutReason = "Item is blank"
            GoTo GetQtyFromSalesReceiptExit
        End If

        ' The line amount is only required to be positive here. It does not enter the quantity
        ' calculation.
        If pLineAmtDbl <= 0 Then
            pOutReason = "pLineAmtDbl is <= 0 Amt=" & pLineAmtDbl
            GoTo GetQtyFromSalesReceiptExit
        End If

        Dim TItem As String = ""
        Dim ItemNo As String = ""
        ' These locals hide the module-level ThisItemNdx and ItemNo, so this function never
        ' changes the shared index.
        Dim ThisItemNdx As Integer = -3
        Dim pSalesReceiptItemRet As Interop.qbposfc4.ISalesReceiptItemRet = Nothing
        Dim pItemInventoryRet As Interop.qbposfc4.IItemInventoryRet = Nothing
        Dim ItemListID As String = ""
        Dim LineQty As Double

        Dim TCount As Integer = pSalesReceiptRet.SalesReceiptItemRetList.Count
        For pI = 0 To pSalesReceiptRet.SalesReceiptItemRetList.Count - 1
            pSalesReceiptItemRet = pSalesReceiptRet.SalesReceiptItemRetList.GetAt(pI)
            ' An empty item number makes CLng below raise an error, which lands in the handler and
            ' ends the search with 0.
            QBPOSGetVal(pSalesReceiptItemRet.ItemNumber, ItemNo)

            ' Receipt lines without a ListID are skipped without setting a reason.
            If pSalesReceiptItemRet.ListID Is Nothing = False Then
                ItemListID = pSalesReceiptItemRet.ListID.GetValue
                ThisItemNdx = GetThisItemNdx("", "", "", True, True, pItemInventoryRet, ItemListID,
                                        False, CLng(ItemNo), pOutReason)
                ' A negative index from GetThisItemNdx counts as not found. The loop moves on, but
                ' the reason is kept unless a later line overwrites it.
                If ThisItemNdx < 0 Then
                    pOutReason = "Item no " & ItemNo & " not found in QBPOS "
                    Continue For
                End If

                '03-18-20
                'Item name lookup
                If FormMain.optItemNameLookupALU.Checked = True Then
                    ' If none of the four options is checked, TItem keeps its value from the
                    ' previous line, or "" on the first.
                    TItem = UCase(ItemXALUAR(ThisItemNdx))
                ElseIf FormMain.optItemNameLookupItemNo.Checked = True Then
                    TItem = UCase(ItemXNoAR(ThisItemNdx))
                ElseIf FormMain.optItemNameLookupItemDesc1.Checked = True Then
                    TItem = UCase(ItemXNameAR(ThisItemNdx))
                ElseIf FormMain.optItemNameLookupItemDesc2.Checked = True Then
                    TItem = UCase(ItemXDesc2AR(ThisItemNdx))
                End If

                '04-02-20 Qty could be nothing
                QBPOSGetVal(pSalesReceiptItemRet.Qty, DebugStr)
                ' A missing Qty reads as an empty string and is treated as one unit.
                If DebugStr = "" Then
                    LineQty = 1
                Else
                    LineQty = Val(DebugStr)
                End If

                'Now get and or correct QTY
                If Item = UCase(TItem) Then
                    'Get and or correct Qty
                    Dim SalesReceiptTotal As Double = pSalesReceiptItemRet.ExtendedPrice.GetValue
                    D = SalesReceiptTotal - pLineAmtDbl
                    D3 = ItemXPriceAR(ThisItemNdx)
                    ' A zero price would make the division below meaningless. The function returns
                    ' 0 and logs a warning that carries the order, name, date and record number.
                    If D3 = 0 Then
                        pOutReason = "QBPOS Item Price is 0 using no qty order=" & OrderIDStr & " name=" & TheName & " date=" & TheDate & " Record#=" & InCntWorkingOn
                        DebugStr = "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & pOutReason    'Warning logged
                        WriteLog(DebugStr)
                        GoTo GetQtyFromSalesReceiptExit
                    End If

                    ' D2 keeps two decimals and the result is rounded to whole units with the
                    ' default banker's rounding. For example, 59.97 / 20.00 = 2.9985 gives D2 3.00
                    ' and quantity 3, off by 0. A total of 50.00 / 20.00 = 2.5 gives D2 2.5 and
                    ' quantity 2.
                    D2 = Math.Round((SalesReceiptTotal) / (D3), 2)
                    GetQtyFromSalesReceipt = Math.Round((SalesReceiptTotal) / (D3), 0)

                    D1 = D2 - GetQtyFromSalesReceipt
                    ' Continuing that example, 2.5 - 2 = 0.5 is above the 0.1 tolerance. A warning
                    ' is logged, but the rounded quantity is still returned.
                    If Math.Abs(D1) > 0.1 Then
                        pOutReason = "QBPOS Item qty is off by " & D1 & " order=" & OrderIDStr & " name=" & TheName & " date=" & TheDate & " Record#=" & InCntWorkingOn
                        DebugStr = "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & pOutReason    'Warning logged
                        WriteLog(DebugStr)
                    End If
                    ' The first matching line decides the result, and later lines are not
                    ' examined.
                    GoTo GetQtyFromSalesReceiptExit
                End If
            End If
        Next pI

        ' This is reached only when the loop ends without a matching line.
        pOutReason = "Not Found - fall thru"

' All paths, including the error handler, end here and log the result at debug level 5.
GetQtyFromSalesReceiptExit:
        DebugStr = "Get Qty from Sales Receipt Exit " & GetQtyFromSalesReceipt & " " & pOutReason &
                   " ItemNo=" & ItemNo & " Item=" & TItem
        fnDebug(DebugStr, 5)
        Exit Function

GetQtyFromSalesReceiptError:    '03-18-20
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Qty from Sales Receipt Err=" & Ern & " " & Erd & " " & WhereAT
        ' In testing mode the debugger breaks and the failing statement is retried. Otherwise the
        ' error is shown and execution resumes at the exit label.
        If MyTesting = True Then Stop
        If MyTesting = True Then Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate")
        Resume GetQtyFromSalesReceiptExit

    End Function

    ''' <summary>
    ''' Appends TimeZoneSuffix to timestamps that lack it. A string with no colon is treated as
    ''' date-only and gets midnight plus the suffix. A string with a colon and fewer than 20
    ''' characters, such as the 19-character yyyy-MM-ddTHH:mm:ss form, gets just the suffix. Strings
    ''' of 20 or more characters pass through unchanged.
    ''' </summary>
    Function TimeGMTAdjust(s As String) As String       '02-12-24
        If s.Contains(":") = False Then
            s = s & " 00:00:00" & TimeZoneSuffix            '02-20-24 was " 00:00:00"
        ElseIf s.Length < 20 Then
            s = s & TimeZoneSuffix                          '02-20-24 was " 00:00:00"
        End If
        Return s
    End Function

    ''' <summary>
    ''' Compares each item custom field from the current input record with the stored value for the
    ''' item at the module-level ThisItemNdx. It flags every slot that differs and returns True if
    ''' any differ. bCFItemDiffAny is passed by value, so the caller sees the outcome only through
    ''' the return value and bCFItemDiffAR.
    ''' </summary>
    Function DidItemCFsChange(ByRef bCFItemDiffAR() As Boolean, bCFItemDiffAny As Boolean, Optional ByRef pOutReason As String = "") As Boolean
        Dim ThisFld As String = ""
        Dim TName As String = ""
        Dim TVal As String = ""
        pOutReason = ""
        bCFItemDiffAny = False
        Try
            ' A new flag array is sized to the names array only when the caller passes Nothing. An
            ' existing array is reused without being cleared, so earlier True flags remain.
            If bCFItemDiffAR Is Nothing Then
                ReDim bCFItemDiffAR(UBound(CustomFldNames4ItemsCboAR))
            End If

            Dim I As Integer
            Dim I2 As Integer
            Dim ErrStr As String
            WhereAT = "CAUI, Check if price "

            I = UBound(CustomFldNames4ItemsCboAR)
            WhereAT = "CAUI, Check if price 222 "
            For I = 0 To UBound(CustomFldNames4ItemsCboAR) - 1
                WhereAT = "CAUI, after UBOUND "
                GetFldIfThere(ThisFld, CInt(pgmFCustomFldItem01 + I))
                TName = CustomFldNames4ItemsCboAR(I)
                If Len(TName) > 0 Then
                    ' The slot's name is matched against CustFld4ItemsAR to find I2, the column of
                    ' ItemXCustomFldValuesAR that holds the stored value.
                    For I2 = 0 To cf4Indx - 1
                        TVal = CustFld4ItemsAR(I2)
                        If Len(TVal) = 0 Then Exit For
                        If TVal = TName Then
                            ' An empty input value never counts as a change, so a blank field
                            ' cannot flag a stored value.
                            If Len(ThisFld) > 0 Then
                                If ThisFld <> ItemXCustomFldValuesAR(I2, ThisItemNdx) Then
                                    bCFItemDiffAR(I) = True
                                    bCFItemDiffAny = True
                                    DidItemCFsChange = True
                                End If
                            End If
                            ' Once the name is found, the jump skips the not-found report and
                            ' moves to the next slot.
                            GoTo TryAgainNext
                        End If
                    Next I2
                    ' A name with no match is reported, but the loop still checks the remaining
                    ' slots.
                    pOutReason = "Item Custom Flds (" & TName & ") was not found"
                    ErrStr = pOutReason
                    DoErrorsNoReturn(ErrStr, "ERROR" & vbTab & InCntWorkingOn & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate")
                End If
TryAgainNext:
            Next I
        Catch ex As Exception
            pOutReason = "Did Item CFs Change Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If

            If MyTesting = True Then Stop
            Dim ErrStr As String = pOutReason
            DoErrorsNoReturn(ErrStr, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate")
        End Try

        ' The result is never set to False explicitly, so it stays False when nothing differed or
        ' an exception was caught.
        fnDebug("Did Item CF Change Exit " & DidItemCFsChange & " Reason=" & pOutReason)

    End Function

    Enum ItemNameLU
        ALU
        No
        UPC
        Desc1
        Desc2
        SKU
    End Enum

    ''' <summary>
    ''' Returns "" and sets pOutNdx to -1 when the code is absent. A Nothing code raises an
    ''' exception at ToUpper.
    ''' </summary>
    Function DepartmentGetName(pCode As String, Optional ByRef pOutNdx As Integer = -3) As String     '01-04-23
        DepartmentGetName = ""
        pOutNdx = DepartmentCodeUCLO.IndexOf(pCode.ToUpper)
        If pOutNdx > -1 Then
            DepartmentGetName = DepartmentNameLO(pOutNdx)
        End If
    End Function

    ''' <summary>
    ''' Builds one inventory item modify request for pListID and sends it through QBPOSDoRequest. It
    ''' differs from ItemInventoryModSub in three ways: ALU is blanked for suffixed item names, UPCs
    ''' are validated first, and errors go through On Error. Price and cost are sent only when
    ''' non-empty.
    ''' </summary>
    Function ItemInventoryModSub_2020_04_12(ByRef pListID As String, Optional pEditSequence As String = "",
            Optional pDesc1 As String = "", Optional pDesc2 As String = "", Optional pParent As String = "", Optional pPrice As String = "",
            Optional pAccnt As String = "", Optional pAccntCOGS As String = "", Optional pAccntAsset As String = "",
            Optional pTax As String = "", Optional pALU As String = "", Optional pUPC As String = "", Optional pCost As String = "",
            Optional pManufacturer As String = "", Optional ByRef pOutReason As String = "") As Boolean

        ItemInventoryModSub_2020_04_12 = False
        Dim SplitLen As Integer = 0
        Dim TItemCustomization As String = ""
        ModName = "Item Inventory Mod Sub"
        On Error GoTo ItemInventoryModSub_2020Err

        retB = 0    'was false but I needed to return retcodes
        pOutReason = ""
        Dim DebugStr As String = "Item Inventory Mod Sub Entered Desc1=" & pDesc1 & " Desc2=" & pDesc2 & "  Price=" & pPrice & " Cost=" & pCost & " Tax=" & pTax
        fnDebug(DebugStr)  '09-23-21

        ' The shared request set is cleared after opening, so no earlier request goes out with
        ' this one.
        QBPOSOpen("")
        RequestMsgSetI.ClearRequests()
        RequestMsgSetI.Attributes.OnError = 0

        ItemInventoryMod = RequestMsgSetI.AppendItemInventoryModRq()
        ItemInventoryMod.ListID.SetValue(pListID)               '01/09/20 don't think we want to change the listid
        ' With suffix customization on, Desc1 is split on the configured separator, with "~"
        ' standing for a space. For example, option "~-~" gives " - ", and "SHIRT - XL" splits
        ' into "SHIRT" and "XL". If "XL" sits at index 2 of ItemSuffixesAR, SplitLen is 2 and the
        ' ALU is blanked. At index 0 or when absent (-1), the ALU is kept.
        If FormSettings.cboItemNameCustomization.Text = ItemCustomizationLocationSuffixCon AndAlso
                                ItemCustomizationItemSuffixesAR IsNot Nothing AndAlso ItemCustomizationItemSuffixesAR.Length > 0 Then
            ItemCustomizationSplitValue = Replace(FormSettings.txtItemCustomizationOpt1.Text, "~", " ")
            sAR3 = Split(ItemXDesc1AR(ItemXndx), ItemCustomizationSplitValue)
            If sAR3.Length > 0 Then
                ' ItemSuffixesAR is copied from the customization list only while it is still
                ' Nothing, and later calls reuse that copy.
                If ItemSuffixesAR Is Nothing OrElse ItemSuffixesAR.Length < 0 Then
                    ItemSuffixesAR = Microsoft.VisualBasic.Compatibility.VB6.Support.CopyArray(ItemCustomizationItemSuffixesAR)
                End If

                SplitLen = Array.IndexOf(ItemSuffixesAR, sAR3(sAR3.Length - 1))
                If SplitLen > 0 Then
                    pALU = ""
                End If
            End If
        End If

        QBPOSSetVal(ItemInventoryMod.ALU, pALU)                      '07-16-25

        QBPOSSetVal(ItemInventoryMod.Desc1, pDesc1)
        QBPOSSetVal(ItemInventoryMod.Desc2, pDesc2)
        QBPOSSetVal(ItemInventoryMod.Manufacturer, pManufacturer)
        ' Val reads leading numeric text, so "12.50x" becomes 12.5 and non-numeric text becomes 0
        ' before FormatAmt is applied.
        If pPrice <> "" Then
            QBPOSSetVal(ItemInventoryMod.Price1, Format(Val(pPrice), FormatAmt))
        End If

        If pCost <> "" Then
            QBPOSSetVal(ItemInventoryMod.OrderCost, Format(Val(pCost), FormatAmt))
        End If

        If pUPC <> "" Then
            DebugStr = ""
            ' An invalid UPC is only logged, and the rest of the request is still sent without a
            ' UPC.
            If isUPCValid(pUPC, DebugStr) = True Then
                ItemInventoryMod.UPC.SetValue(pUPC)
            Else
                DebugStr = "Inventory Mod Sub Invalid UPC " & pUPC
                fnDebug(DebugStr)  '09-23-21
            End If
        End If

        DebugStr = "Item Inventory Mod Sub "
        ItemInventoryModSub_2020_04_12 = QBPOSDoRequest(DebugStr, False, RequestMsgSetI, ResponseMsgSetI, )    '01-31-23 added MyT arg
        DebugStr = "Item Inventory Mod sub exit " & ItemInventoryModSub_2020_04_12 & " " & pOutReason & " listid=" & pListID
        fnDebug(DebugStr)  '09-23-21
        Exit Function

ItemInventoryModSub_2020Err:        '03-21-21
        Ern = Err.Number
        Erd = Err.Description
        Msg = ModName & " err=" & Ern & " " & Erd
        ' For this one error number, execution resumes at the statement after the failing one, and
        ' request building continues.
        If Err.Number = -2147220725 Then Resume Next        '11-15-24
        ' In testing mode, execution breaks and then leaves through the exit label, so the retry
        ' below runs only when this branch is not taken.
        If MyTesting = True Then Stop : GoTo ItemInventoryModSubExit
        If MyTesting = True Then Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        GoTo ItemInventoryModSubExit

ItemInventoryModSubExit:
        Exit Function

    End Function

    ''' <summary>
    ''' Sends the same modify request as ItemInventoryModSub_2020_04_12, but always sends the given
    ''' ALU and sets any non-empty UPC without validation. Exceptions are reported as CRITICAL, and
    ''' the result stays False.
    ''' </summary>
    Function ItemInventoryModSub(ByRef pListID As String, Optional pEditSequence As String = "",
            Optional pDesc1 As String = "", Optional pDesc2 As String = "", Optional pParent As String = "", Optional pPrice As String = "",
            Optional pAccnt As String = "", Optional pAccntCOGS As String = "", Optional pAccntAsset As String = "",
            Optional pTax As String = "", Optional pALU As String = "", Optional pUPC As String = "", Optional pCost As String = "",
            Optional pManufacturer As String = "", Optional ByRef pOutReason As String = "") As Boolean

        Dim SplitLen As Integer = 0
        Dim TItemCustomization As String = ""
        ModName = "Item Inventory Mod Sub"
        retB = 0    'was false but I needed to return retcodes
        pOutReason = ""
        Try

            Dim DebugStr As String = "Item Inventory Mod Sub Entered Desc1=" & pDesc1 & " Desc2=" & pDesc2 & "  Price=" & pPrice & " Cost=" & pCost & " Tax=" & pTax
            fnDebug(DebugStr)  '09-23-21

            QBPOSOpen("")
            RequestMsgSetI.ClearRequests()
            RequestMsgSetI.Attributes.OnError = 0

            ItemInventoryMod = RequestMsgSetI.AppendItemInventoryModRq()
            ItemInventoryMod.ListID.SetValue(pListID)               '01/09/20 don't think we want to change the listid
            ' The ALU is passed through unchanged here, with no suffix rule applied.
            QBPOSSetVal(ItemInventoryMod.ALU, pALU)                      '07-16-25

            QBPOSSetVal(ItemInventoryMod.Desc1, pDesc1)
            QBPOSSetVal(ItemInventoryMod.Desc2, pDesc2)
            QBPOSSetVal(ItemInventoryMod.Manufacturer, pManufacturer)
            If pPrice <> "" Then
                QBPOSSetVal(ItemInventoryMod.Price1, Format(Val(pPrice), FormatAmt))
            End If

            If pCost <> "" Then
                QBPOSSetVal(ItemInventoryMod.OrderCost, Format(Val(pCost), FormatAmt))
            End If

            If pUPC <> "" Then
                ItemInventoryMod.UPC.SetValue(pUPC)
            End If

            DebugStr = "Item Inventory Mod Sub "
            ItemInventoryModSub = QBPOSDoRequest(DebugStr, False, RequestMsgSetI, ResponseMsgSetI, )
        Catch ex As Exception
            pOutReason = "Item Inventory Mod sub Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason &= " " & ex.InnerException.Message
            End If
            If MyTesting = True Then Stop
            Dim ErrStr As String = pOutReason
            DoErrorsNoReturn(ErrStr, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate")
        End Try
        ' This exit line is written after both success and a caught exception.
        fnDebug("Item Inventory Mod sub exit " & ItemInventoryModSub & " " & pOutReason & " listid=" & pListID)  '09-23-21

    End Function


End Module
