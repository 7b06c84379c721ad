Imports AaaStoreTelnet.aaaGblStoreInfoj
Imports AaaTeXAmazonSupportClass.AmazonSupportClass
Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Order-level charge totals read by the three charge methods below; each method adds a line
    ''' only when its total is above zero, so zero or negative totals add nothing.
    ''' </summary>
    Dim dTotalHandling, dTotalOther, dTotalAnother As Double

    '*****************************************************************
    Private Function DoHandling() As Boolean
        Dim bMultiTender As Boolean

        ' Starts as True, so no charge, or a missing item that the user chooses to skip, still
        ' counts as success.
        DoHandling = True
        If dTotalHandling > 0 Then
            If Trim(cboItemHandling.Text) = "" Then
                msg = "No Handling Item but there is a Handling charge - Handling ignored rec#=" & InCnt - 1
                fnDebug(("Do it " & msg), 5, False, True, True, False, False, 100000, 10000000)
                ErrorLogHandling.DoErrorsNoReturn(msg, ("WARNING" & Chr(9) & InCntWorkingOn & Chr(9) & msg), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' When retB is 2 after the warning, the method returns False so the caller can
                ' stop; any other value goes on with the handling charge dropped.
                If retB = MsgBoxResult.Cancel Then
                    Return False
                End If
            Else
                ' When the combine box is unchecked, no line is added here and the method still
                ' returns True.
                If chkCombineHandlingCharges.Checked AndAlso dTotalHandling > 0 Then
                    ' The combine box is checked at this point, so the first operand is always
                    ' False and the flag simply follows chkTendorForEachItem.
                    bMultiTender = Not chkCombineHandlingCharges.Checked OrElse chkTendorForEachItem.Checked

                    ' Unlike DoOther, this line is passed an empty description and an empty item
                    ' list ID, so the item is known to LineAdd only by its combo text.
                    DoHandling = LineAdd(useCustNm, "", cboItemHandling.Text, "", "", dTotalHandling, "", True, ShipMethod, Template, Associate, UseClass, "", mMarkPending, False, "", "", "", ARAccnt, _
                        TheCustomerListID, "", "", bMultiTender, "")
                    ' On a failed LineAdd, the method returns False at once and iAddedLines is not
                    ' incremented.
                    If Not DoHandling Then Exit Function

                    iAddedLines = iAddedLines + 1
                End If
            End If

        End If
TheEnd:

    End Function
    '*****************************************************************
    'pAddToTender True=using multi tender - and this is a normal line - no tender is involed
    Private Function DoOther(Optional pAddToTender As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean

        ' The return value stays False until it is assigned, so the abort path below returns False
        ' without setting it.
        If dTotalOther > 0 Then
            If Len(Trim(cboItemOther.Text)) = 0 Then
                msg = "No Other Item but there is a Other charge - Other ignored rec#=" & InCnt - 1
                fnDebug(("Do it " & msg), 5, False, True, True, False, False, 100000, 10000000)
                ErrorLogHandling.DoErrorsNoReturn(msg, ("WARNING" & Chr(9) & InCntWorkingOn & Chr(9) & msg), "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    ' The abort path sets the status label and calls SetCtls(True), then returns
                    ' False.
                    lblMsg.Text = "Operation aborted (838)"
                    SetCtls(True)
                    Exit Function
                End If
            Else

                If chkCombineOtherCharges.Checked AndAlso dTotalOther > 0 Then
                    ' The shared ThisItemListID is set before LineAdd, and the same list ID is
                    ' also passed as an argument.
                    ThisItemListID = TheItemOtherListID
                    DoOther = LineAdd(useCustNm, "", cboItemOther.Text, "", "", dTotalOther, TheItemOtherDesc, True, ShipMethod, Template, Associate, UseClass, "", mMarkPending, False, "", "", "", ARAccnt, _
                           TheCustomerListID, "", TheItemOtherListID, pAddToTender, pOutReason)
                    If Not DoOther Then Exit Function

                    iAddedLines = iAddedLines + 1
                End If
            End If
        End If
        ' Reached on no charge, on a skipped warning, when combining is off, or after a successful
        ' line, so all of these return True.
        DoOther = True
TheEnd:

    End Function
    'pAddToTender True=using multi tender - and this is a normal line - no tender is involed
    Private Function DoAnotherNotUSed(Optional pAddToTender As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean

        ' This follows the same steps as DoOther but uses GoTo TheEnd; the abort and failure paths
        ' return False because the result was never set to True.
        If dTotalAnother > 0 Then
            If Len(Trim(cboItemAnother.Text)) = 0 Then
                msg = "No Another Item but there is a Another charge - Another ignored rec#=" & InCnt - 1
                fnDebug(("Do it " & msg), 5, False, True, True, False, False, 100000, 10000000)
                ErrorLogHandling.DoErrorsNoReturn(msg, ("WARNING" & Chr(9) & InCntWorkingOn & Chr(9) & msg), "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    lblMsg.Text = "Operation aborted (838)"
                    SetCtls(True)
                    GoTo TheEnd
                End If
            Else
                If chkCombineAnotherCharges.Checked AndAlso dTotalAnother > 0 Then
                    ThisItemListID = TheItemAnotherListId

                    DoAnotherNotUSed = LineAdd(useCustNm, "", cboItemAnother.Text, "", "", dTotalAnother, TheItemAnotherDesc, True, ShipMethod, Template, Associate, UseClass, "", mMarkPending, False, "", "", "", ARAccnt, _
                           TheCustomerListID, "", TheItemAnotherListId, pAddToTender, pOutReason)
                    If Not DoAnotherNotUSed Then GoTo TheEnd

                    iAddedLines = iAddedLines + 1
                End If
            End If
        End If
        DoAnotherNotUSed = True
TheEnd:

    End Function
    '*****************************************************************
    Private Function DoTheBreakDoDiscounts(pDiscPerCentStr As String) As Boolean
        Dim DiscItemName, Sw As String
        Dim sDiscReason As String = ""

        On Error GoTo TheErr
        ' With no discount amount, no percent and no item amount, this jumps to the log and
        ' returns False. Val treats a non-numeric percent string as 0.
        If dTotalDiscount = 0 And Val(pDiscPerCentStr) = 0 And DiscountUseItemAmtDbl = 0 Then GoTo TheEnd
        Dim Objt
        Objt = Nothing
        ' DiscItemName is used only as a flag here and is overwritten below. A value starting with
        ' "T" makes the whole order discount the item amount.
        CommonHeadingsM.GetFldIfThere(DiscItemName, pgmfDiscountUseItemAmt, True, 0, False, Objt, True)
        If DiscItemName <> "" Then
            If DiscItemName.StartsWith("T") Then DiscountUseItemAmtDbl = dTotalDiscount
        End If
        ' A discount line is used only when there is a discount item ID or an item amount and
        ' store option 18 is checked; otherwise the discount goes on the document header.
        If (TheItemDiscountListID <> "" OrElse DiscountUseItemAmtDbl <> 0) AndAlso FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(18) Then
            ' A nonzero item amount takes priority over the order discount total.
            If DiscountUseItemAmtDbl <> 0 Then
                D = DiscountUseItemAmtDbl
            Else
                D = dTotalDiscount
            End If
            ' The sign is dropped so the line is always entered as -D. For example, a total of 5
            ' or -5 gives a line of -5.00 on a sale and +5.00 on a refund or return.
            D = Math.Abs(D)
            DiscItemName = cboDiscountItem.Text
            Sw = "Discount/Promo"
            ' The item's Desc1 and Desc2 replace the combo text and the default description when
            ' the discount item record is loaded.
            If Not ItemDiscountRet Is Nothing Then
                QBPOSGetVal(ItemDiscountRet.Desc1, DiscItemName, False, False)
                QBPOSGetVal(ItemDiscountRet.Desc2, Sw, False, False)
            End If
            ' The shared totals are negated as well, so after a refund or return dTotalDiscount
            ' and DiscountUseItemAmtDbl keep the flipped sign.
            If UseSalesReceiptType = ENSalesReceiptType.QBPOSXMLRPLib_ENSalesReceiptType_Refund Or UseSalesReceiptType = ENSalesReceiptType.QBPOSXMLRPLib_ENSalesReceiptType_Return Then
                D = -D
                dTotalDiscount = -dTotalDiscount
                DiscountUseItemAmtDbl = -DiscountUseItemAmtDbl
            End If
            ' The multi-tender argument is True only when no discount item is picked in the combo
            ' and tender per item is checked.
            DoTheBreakDoDiscounts = LineAdd("", "", DiscItemName, "", "", Format(-D, FormatAmt), Sw, True, "", "", "", "", "", "", False, "", "", "", "", _
                                 "", "", TheItemDiscountListID, cboDiscountItem.Text = "" AndAlso chkTendorForEachItem.Checked, "")
        Else
            If optTempSalesOrder.Checked Then
                Objt = SalesOrderAdd
                ' A percent string, when given, is used instead of the amount. The amount is made
                ' positive and rounded to 2 places, so -12.346 becomes 12.35.
                If pDiscPerCentStr = "" Then
                    D = Math.Abs(dTotalDiscount)
                    SalesOrderAdd.Discount.SetValue(Math.Round(Math.Abs(dTotalDiscount), 2))
                Else
                    ' A non-numeric percent string makes CSng raise an error, which is handled at
                    ' TheErr.
                    SalesOrderAdd.DiscountPercent.SetValue(CSng(pDiscPerCentStr))
                End If
            Else
                ' If neither template option is checked, no discount is applied, yet the method
                ' still returns True.
                If optTempSalesReceipt.Checked Then
                    If pDiscPerCentStr = "" Then
                        SalesReceiptAdd.Discount.SetValue(Math.Round(Math.Abs(dTotalDiscount), 2))
                    Else
                        SalesReceiptAdd.DiscountPercent.SetValue(CSng(pDiscPerCentStr))
                    End If
                End If
            End If
            DoTheBreakDoDiscounts = True
        End If
TheEnd:
        ' Every path ends here. The reason text is filled only by the error handler.
        fnDebug("Do The Break Do Discounts exit " & DoTheBreakDoDiscounts & " Reason=" & sDiscReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function

TheErr:
        ' In MyTesting mode the handler breaks into the debugger and Resume retries the line that
        ' failed.
        Ern = Err.Number
        Erd = Err.Description
        sDiscReason = "Do Discounts Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If

        ' The pending request XML is written to the debug log to help trace the failing request.
        If RequestMsgSet Is Nothing Then
            fnDebug("Do Discounts - Request Msg Set is nothing", 5, False, True, True, False, False, 100000, 10000000)
        Else
            fnDebug(RequestMsgSet.ToXMLString, 5, False, True, True, False, False, 100000, 10000000)
        End If

        ErrorLogHandling.DoErrorsNoReturn(sDiscReason, "INFO" & Chr(9) & InCntWorkingOn & Chr(9) & Chr(9) & sDiscReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Resume TheEnd clears the error and logs. It returns whatever the result held at the time
        ' of the error, which is False if no assignment had run.
        Resume TheEnd
    End Function

End Class
