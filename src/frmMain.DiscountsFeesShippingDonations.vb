#Region "Imports"
Imports Newtonsoft.Json
Imports Interop.qbposfc4
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#End Region

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Variables"
    ''' <summary>
    ''' Fee total that DoFees posts as one line when chkCombineFees is checked; a nonzero value with
    ''' no fee item and journals off raises a warning instead.
    ''' </summary>
    Dim dTotalFees As Double
    ''' <summary>
    ''' Donation total that DoDonations posts; only values above zero are ever posted.
    ''' </summary>
    Dim dTotalDonations As Double
#End Region

    ''' <summary>
    ''' Walks the 20 discount slots, reads each amount at field pgmFDiscountAmt plus the slot
    ''' number, and handles it by the store's discount mode. Returns True only when every slot was
    ''' processed; a Cancel answer or a runtime error returns False.
    ''' </summary>
    Private Function DoTheBreakDiscounts(ByRef sDiscPCHold As String, Optional ByRef pOutReason As String = "") As Boolean
        'ref'd discount %, when on form says it is %
        'we need to compute off SUBTOTAL, so
        'ignoring, wont figure it for DISCAMTAR or for tender amount

        On Error GoTo ErrorHandler

        Dim sDiscV As String
        Dim sDiscCodeHold As String
        Dim ThisDiscCode As Integer
        Dim dSum As Decimal
        Dim TCnt As Integer
        Dim sSave As String

        ' Running total of percentage-derived amounts across all slots, so each later slot sees
        ' the sum of every earlier one.
        Dim dTotalDiscPC As Double
        Dim dSlotDiscount As Double

        ' Cleared so that a successful run hands back an empty reason.
        pOutReason = ""


        'just incase assume is OK and change if needed

        For TCnt = 0 To UBound(sDiscountAmtAR)
            'if we are doing discounts with this code, 
            'EX: NO must do it only when doing breaking discount to wrong order
            GetFldIfThere(sDiscountCodeAR(TCnt), CShort(pgmFDiscountCode + TCnt), False, 0, False, Nothing, True)
            ' Refreshes the code and amount arrays from consecutive fields starting at
            ' pgmFDiscountCode and pgmFDiscountAmt; after the loop TCnt is one past
            ' UBound(sDiscountAmtAR).
            GetFldIfThere(sDiscountAmtAR(TCnt), CShort(pgmFDiscountAmt + TCnt), False, 0, False, Nothing, True)
            dSum += Val(sDiscountAmtAR(TCnt))
        Next

        sDiscV = ""
        ThisDiscCode = 0
        ' The body runs once for each slot number 0 through 19.
        Do
            ' Reset per slot; whatever it holds at the end of a non-empty slot is taken off
            ' TotalTransTenderAmt.
            DiscountUseItemAmtDbl = 0


            'we are doing a standard sales receipt with the sDiscount added
            sDiscV = GetAmt(CShort((ThisDiscCode + pgmFDiscountAmt)), Nothing, 0, B2, 0, "", sDiscCodeHold)

            If ThisDiscCode > 4 OrElse Val(sDiscV) <> 0 Then
                TCnt = TCnt
            End If

            ' A zero amount (GetAmt gives "0.00" for an unmapped slot) means the slot is unused, so it
            ' changes neither the discount nor the tender totals.
            If Val(sDiscV) <> 0 Then
                'these are the only 2 with amounts
                If FormStoresAdvanced.optDiscAreAmts(ThisStoreNdx).Checked = True AndAlso sDiscV.Contains("%") = False Then
                    TCnt = TCnt
                ElseIf FormStoresAdvanced.optDiscArePCButCalcAmt(ThisStoreNdx).Checked = True Then
                    '%count
                    sDiscV = Replace(sDiscV, "%", "")
                    ' The percent sign is stripped before Val, so "10%" gives D = 10.
                    D = Val(sDiscV)
                    ' Percentage of the order total rounded to cents, e.g. dTotalOrderAmt 200 and
                    ' D 10 adds 20.00.
                    dTotalDiscPC = dTotalDiscPC + System.Math.Round(dTotalOrderAmt * D / 100, 2)
                    ' sDiscV becomes this slot's percentage amount and flows into the amount block
                    ' below.
                    sDiscV = VB6.Format(System.Math.Round(dTotalOrderAmt * D / 100, 2), "0.00")
                ElseIf FormStoresAdvanced.optDiscArePCLetQBCalcSubtotal(ThisStoreNdx).Checked = True OrElse
                        FormStoresAdvanced.optDiscArePCLetQBCalcSubtotal(ThisStoreNdx).Checked = True Then
                    sSave = sDiscV
                    dTotalDiscPC = dTotalDiscPC + FixVal(sDiscV, B, True)
                    ' When the text is not numeric the message is shown and the user is asked to
                    ' continue or stop.
                    If B = False Then
                        pOutReason = "Discount Amount #" & ThisDiscCode & " (" & sSave & " ) is not numeric "
                        lblMsg.Text = pOutReason
                        lblMsg.Text &= " row=" & InCntWorkingOn & " name=" & TheName
                        DoErrorsNoReturnCancelStop(lblMsg.Text, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & Chr(9) & Chr(9) & lblMsg.Text,
                                         "Hit Yes to continue, ignoring discount and you can enter manually, No to terminate, Cancel to stop import",
                                         MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                        If retB = MsgBoxResult.Cancel Then GoTo ExitFunction
                        sDiscV = ""
                    Else
                        ' Passed back to the caller through the ByRef parameter as a two-decimal
                        ' string.
                        sDiscPCHold = VB6.Format(dTotalDiscPC, "0.00")
                        ' Clearing the value makes the amount block below skip this slot.
                        sDiscV = ""
                    End If
                Else
                    'let QB calc, we have nothing to do
                    TCnt = TCnt
                End If


                If sDiscV <> "" Then
                    'were doing amounts
                    sSave = sDiscV
                    ' B is tested right after this call to decide whether the text counted as
                    ' numeric.
                    sDiscV = FixAmt(sDiscV, B, True)
                    If B = False Then
                        pOutReason = "Discount Amount (" & sSave & " ) is not numeric "
                        lblMsg.Text = pOutReason
                        lblMsg.Text &= " row=" & InCntWorkingOn & " name=" & TheName
                        DoErrorsNoReturnCancelStop(lblMsg.Text, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & Chr(9) & Chr(9) & lblMsg.Text,
                                        "Hit Yes to continue, ignoring discount and you can enter manually, No to terminate, Cancel to stop import",
                                        MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then GoTo ExitFunction
                    End If

                    dSlotDiscount = dTotalDiscount
                    If Len(sDiscV) > 0 Then
                        ' dTotalDiscount is not reset in this function, so it keeps growing across
                        ' slots and keeps any value it held on entry.
                        dTotalDiscount = dTotalDiscount + FixVal(sDiscV, False, True)
                    End If


                    ' TCnt still holds the value left by the For loop, so this reads the field at
                    ' that fixed offset from pgmFDiscountAmt on every slot.
                    dTotalDiscount = dTotalDiscount + Val(GetAmt(CShort((TCnt + pgmFDiscountAmt)), Nothing, 0, False, 0, "", ""))
                    ' Keeps a text copy of the total, e.g. 12.5 becomes "12.50".
                    sTotalDiscount = Format(dTotalDiscount, "0.00")
                    TCnt = TCnt

                    ' Refunds and returns raise the tender by this slot's signed amount; other receipt
                    ' types lower it by the absolute value, so an amount of -5 still lowers the
                    ' tender by 5.
                    If UseSalesReceiptType = ENSalesReceiptType.srtRefund OrElse
                        UseSalesReceiptType = ENSalesReceiptType.srtReturn Then
                        TotalTransTenderAmt += dTotalDiscount - dSlotDiscount
                    Else
                        TotalTransTenderAmt -= Math.Abs(dTotalDiscount - dSlotDiscount)
                    End If
                End If
                TotalTransTenderAmt = TotalTransTenderAmt - DiscountUseItemAmtDbl
            End If
            ThisDiscCode = ThisDiscCode + 1
        Loop While ThisDiscCode <= 19

        ' Reached only after all 20 slots have been processed.
        DoTheBreakDiscounts = True
ExitFunction:
        fnDebug("Do The BReak Discounts Exit " & DoTheBreakDiscounts & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Do The Break Discounts err=" & Ern & " " & Erd
        If MyTesting Then
            ' In testing the debugger stops, and Resume retries the line that failed.
            Stop
            Resume
        End If

        DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason,
                         "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' The return value is never set on this path, so after the prompt the function returns
        ' False.
        Resume ExitFunction
    End Function

    ''' <summary>
    ''' Posts fees as one combined line when fees are items or a fee item is chosen and journals are
    ''' off. Returns False only on a Cancel answer or a failed LineAdd; otherwise returns True even
    ''' when nothing is posted.
    ''' </summary>
    Private Function DoFees() As Boolean
        Dim sDiscV As String
        Dim TCnt As Integer

        If chkFeesAreItems.Checked = False AndAlso cboItemFees.Text = "" AndAlso chkFeesAreJournals.Checked = False Then
            TCnt = TCnt
        Else
            If dTotalFees <> 0 AndAlso chkFeesAreJournals.Checked = False Then
                If Trim(cboItemFees.Text) = "" Then
                    ' The record number shown is InCnt - 1.
                    Msg = "No Fees Item but there is a Fees charge - Fees ignored rec#=" & InCnt - 1
                    fnDebug("Do it " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate, ORELSE Cancel to stop Import",
                                     MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    If retB = MsgBoxResult.Cancel Then
                        ' Controls are re-enabled before the early exit, and DoFees returns False.
                        SetCtls(True)
                        lblMsg.Text = "Import Stopped (DTB6167)"
                        Exit Function
                    End If
                Else
                    ' With combining off, no fee line is added here even when fees exist.
                    If chkCombineFees.Checked = True AndAlso dTotalFees <> 0 Then
                        If LineAdd(useCustNm, "", cboItemFees.Text, "", "", dTotalFees, "", True, ShipMethod, Template, Associate, UseClass, "", mMarkPending,
                                   False, "", "", "", ARAccnt, TheCustomerListID, "", "", True, "") = False Then Exit Function
                        ' Counts lines added to the current transaction.
                        iAddedLines += 1S
                    End If
                End If
            End If
        End If

        DoFees = True
    End Function


    ''' <summary>
    ''' Puts the order's shipping charge either in the header shipping amount, when no shipping item
    ''' is chosen, or on a shipping item line. Returns False on an error, on a Cancel answer, or
    ''' when LineAdd fails.
    ''' </summary>
    Private Function DoShipping(Optional ByRef pOutReason As String = "") As Boolean
        'ref'd discount, when on form says it is %
        'we need to compute off SUBTOTAL, so
        'ignoring, wont figure it for DISCAMTAR or for tender amount
        Dim tmpObj As Object
        Dim TrackNo As String
        Dim strShipIt As String
        Dim dTotalShip As Double

        On Error GoTo ErrorHandler
        ' A local copy, so the sign change for returns never alters dTotalShipping.
        dTotalShip = dTotalShipping

        pOutReason = ""
        'just incase assume is OK and change if needed

        ThisItemNdx = ShippingItemXNdx
        ' Sets the current item to the shipping item before any line is added.
        ThisItemListID = TheShippingItemListID

        If dTotalShip <> 0 Then
            If UseSalesReceiptType = ENSalesReceiptType.srtReturn Then
                ' Returns carry negative shipping, e.g. 7.50 becomes -7.50; refunds keep their
                ' sign.
                If dTotalShip > 0 Then dTotalShip = -dTotalShip
            End If

            If optTempSalesReceipt.Checked = True Then
                ' A late-bound reference, so TrackingNumber can be set on whichever object was
                ' chosen.
                tmpObj = SalesReceiptAdd
            Else
                tmpObj = SalesOrderAdd
            End If

            If cboItemShipping.Text = "" Then
                If optTempSalesReceipt.Checked = True Then
                    ' Written as a two-decimal string, e.g. 7.5 becomes "7.50".
                    SalesReceiptAdd.ShippingInformation.Shipping.SetAsString(Format(dTotalShip, "0.00"))

                    QBPOSSetValNdx(tmpObj.TrackingNumber, pgmfTrackingNo, False, 0, True)
                    If chkTendorForEachItem.Checked = True Then
                        ' A failed tender add stops shipping only when the user answered Cancel;
                        ' otherwise processing goes on.
                        If AddToTender(SalesReceiptAdd, dTotalShip, , False, "") = False Then
                            If retB = MsgBoxResult.Cancel Then GoTo ExitFunction
                        End If
                    End If
                Else
                    ' The order path sets neither a tracking number nor a tender.
                    SalesOrderAdd.ShippingInformation.Shipping.SetAsString(Format(dTotalShip, "0.00"))
                End If
            Else
                sTrackingNo = ""
                If FormSettings.chkTrackNoAppend.Checked = True Then
                    ' The tracking number is appended to the description only when
                    ' chkTrackNoAppend is checked.
                    GetFldIfThere(sTrackingNo, pgmfTrackingNo, False, 0, False, Nothing, True)
                End If

                strShipIt = ""
                If FormSettings.optShipItemAppendDesc.Checked = True Then
                    strShipIt = TheShippingItemDesc
                    GetFldIfThere(TrackNo, pgmFShipItemAppend, False, 0, False, Nothing, True)
                    ' Trim removes spare spaces, so description "Ground" with TrackNo "X" and no
                    ' tracking number gives "Ground X".
                    strShipIt = Trim(strShipIt & " " & TrackNo & " " & sTrackingNo)
                End If

                'QBO ME *** 
                'NOTE DOES NOT NOW DO SHIPPING ITEMS, but tax does fine
                If DoingQBOE = True AndAlso FormSettings.chkQBOEUseShippingItems(ThisCompanyNdx).Checked = False Then
                    'that IS identical to No dotcom item so do nothing, already setup that way.
                Else
                    ' With no shipping method item the charge is skipped after a warning.
                    If Len(Trim((UseShipMethodItem))) = 0 Then
                        Msg = "No Shipping Item but there is a shipping charge - Shipping ignored rec#=" & InCnt - 1
                        fnDebug("Do it " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                        DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate, ORELSE Cancel to stop Import",
                                         MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            SetCtls(True)
                            lblMsg.Text = "Import Stopped"
                            ' DoShipping is still False here, so a Cancel returns False.
                            GoTo ExitFunction
                        End If
                    Else
                        ' Any nonzero total is posted, so negated return shipping on this path
                        ' also adds a line.
                        If chkCombineShippingCharges.Checked = True AndAlso dTotalShip <> 0 Then
                            ' In this branch cboItemShipping.Text is not empty, so the tender flag
                            ' passed to LineAdd below always evaluates to False.
                            ThisItemListID = TheShippingItemListID
                            If strShipIt = "" Then strShipIt = TheShippingItemDesc
                            'need to create item here so we can use ThisItemListID, ItemNdx

                            If LineAdd(useCustNm, "", UseShipMethodItem, "", "", CDbl(dTotalShip), strShipIt, True, ShipMethod, Template, Associate,
                                       UseClass, "", mMarkPending, False, "", "", "", ARAccnt, TheCustomerListID, "", TheShippingItemListID,
                                            cboItemShipping.Text = "" AndAlso chkTendorForEachItem.Checked, pOutReason) = False Then
                                Exit Function
                            End If
                            iAddedLines += 1S
                        End If
                    End If
                End If
            End If
        End If


        DoShipping = True
ExitFunction:
        ' The exit is logged only on failure or when a reason was set.
        If DoShipping = False OrElse pOutReason <> "" Then
            fnDebug("Do Shipping Exit " & DoShipping & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        End If

        Exit Function

ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        ' Includes the error number in hex, e.g. 5 shows as hex(5).
        Msg = "Do Shipping Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                  MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            lblMsg.Text = "Canceled (DS007542)"
        End If
        ' Every error, whatever the answer, makes DoShipping return False.
        DoShipping = False
        Exit Function
    End Function

    ''' <summary>
    ''' Adds one donation line when dTotalDonations is positive. A missing donation item gives a
    ''' Yes/No warning and still returns True; only a failed LineAdd returns False.
    ''' </summary>
    Private Function DoDonations() As Boolean
        Dim sDiscV As String

        If dTotalDonations > 0 Then
            If Len(Trim(cboItemDonations.Text)) = 0 Then
                Msg = "No Donations Item but there is a Donations charge - Donations ignored rec#=" & InCnt - 1
                fnDebug("Do it " & Msg, 5, False, True, True, False, False, 100000, 10000000L)
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                If LineAdd(useCustNm, "", cboItemDonations.Text, "", "", dTotalDonations, "", True, ShipMethod, Template, Associate, UseClass, "", mMarkPending,
                           False, "", "", "", ARAccnt, TheCustomerListID, "", "", True, "") = False Then Exit Function
                ' Counts the donation line among the lines added to the transaction.
                iAddedLines += 1S
            End If
        End If

        DoDonations = True

    End Function

End Class
