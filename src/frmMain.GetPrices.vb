Imports System.Diagnostics
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports System.Runtime.InteropServices
Imports System.Management
Imports InterDataBizApiJSON
Imports QuickBooks.Foundation
Imports System.Data.SqlClient

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

#Region "Functions"

    ''' <summary>
    ''' Works out the current order line's unit price, line amount, unit cost and cost amount,
    ''' leaving them in the shared PriceStr/PriceDbl, LineAmtStr/LineAmtDbl, CostStr/CostDbl and
    ''' CostAmtStr/CostAmtDbl fields. It reads the line through GetFldIfThere at
    ''' LinesHorizontalOffset and writes adjusted values back with PutFldIfThere. pHorizontalCnt is
    ''' used only when HorizontalIsJustItem is set and the count is above zero. pOutReason goes to
    ''' the exchange-rate lookup and the closing debug log.
    ''' </summary>
    Public Sub GetPrices(Optional ByVal pHorizontalCnt As Short = -44, Optional ByRef pOutReason As String = "")


        Dim ASTmp, ASTmp2, ASTmp3, ASTmp4, ASTmp5, ASTmp6 As String
        Dim LCnt, LS, LE, LPrice As Integer
        Dim LQOH, LAddB4Disc, LAddAfterDisc As Integer
        Dim LDisc, LNegDiscount As String
        Dim D25, fPart1, fPart2 As String

        Dim HorCnt As Short

        On Error GoTo ErrorHandler

        ' Every output is reset first, so a value from the previous line cannot carry into this
        ' one when a field is missing.
        PriceStr = ""
        PriceDbl = 0
        LineAmtStr = ""
        LineAmtDbl = 0

        CostStr = ""
        CostDbl = 0
        CostAmtDbl = 0
        CostAmtStr = ""

        ' Blanks the line-amount field at offset 0 before anything reads it. If the read below
        ' reaches that same field, the amount then comes from price times quantity.
        If CartProfile = "ProductCart" Then
            PutFldIfThere("", pgmFLineAmt, 0)
        End If

        ' The rate is applied near the end, after add-ons and linked discounts, so each figure is
        ' converted exactly once. LinkDisc holds the positive size of a negative linked row.
        ThisXRateToBaseDbl = MCGetXRateFromStore(pOutReason)
        Dim LinkDisc As Double = 0.0

        GetIfThere(ThisDBProductID, TheNdxAR, pgmFDBProductID, Flds, False, LinesHorizontalOffset, True, False, True)

        ' Scans the current row and up to three rows after it for a row whose linked parent is
        ' this product and whose price is negative. That row is treated as a discount on this
        ' line. For example, a linked row priced -5.00 gives LinkDisc 5.00, is marked to skip, and
        ' stops the scan at the first match.
        For HorCnt = InCnt To InCnt + 3
            Dim LinkedParent As String

            If RecsAllOrdersAR Is Nothing OrElse HorCnt > UBound(RecsAllOrdersAR) Then Exit For
            ' The leading tab leaves element 0 empty, so field indexes into sAR start at 1.
            sAR = Split(vbTab & RecsAllOrdersAR(HorCnt), vbTab)
            sarCnt = UBound(sAR)
            GetIfThere(LinkedParent, TheNdxAR, pgmFProductParentID, sAR, False, LinesHorizontalOffset, True, False, True)
            ' A non-blank pgmFLinePriceIfNotBlank takes precedence over pgmFLinePrice, both here
            ' and for the line's own price below.
            GetIfThere(D25, TheNdxAR, pgmFLinePriceIfNotBlank, sAR, False, LinesHorizontalOffset, True, False, True)
            If D25 = "" Then
                GetIfThere(D25, TheNdxAR, pgmFLinePrice, sAR, False, LinesHorizontalOffset, True, False, True)
            End If
            D25 = CommonM.FixValRemoveCurrencyCode(D25, "", -3)
            D2 = CommonM.FixVal(D25, False, True)
            If LinkedParent <> "" Then
                If D2 < 0 Then
                    If LinkedParent = ThisDBProductID Then
                        LinkDisc = -D2
                        CommonM.fnDebug("Get Prices, have a Negative discount, Disc=" & D25 & "Row=" & InCntWorkingOn, 5, False, True, True, False, False, 100000, 10000000)
                        PutIfThere("!!!SKIP!!!", TheNdxAR, pgmFInvItem, sAR, LinesHorizontalOffset)
                        RecsAllOrdersAR(HorCnt) = Mid(Join(sAR, vbTab), 2)
                        Exit For
                    End If
                End If
            End If
        Next HorCnt

        GetFldIfThere(LineAmtStr, pgmFLineAmt, False, LinesHorizontalOffset, False, Nothing, True)

        D25 = GetOptIfThere(pgmFLineAmt)

        LineAmtStr = FixValRemoveCurrencyCode(LineAmtStr, "", -3)

        GetFldIfThere(PriceStr, pgmFLinePriceIfNotBlank, False, LinesHorizontalOffset, False, Nothing, True)
        If PriceStr = "" Then
            GetFldIfThere(PriceStr, pgmFLinePrice, False, LinesHorizontalOffset, False, Nothing, True)
        End If

        D25 = GetOptIfThere(pgmFLinePrice)

        PriceStr = FixValRemoveCurrencyCode(PriceStr, "", -3)

        'if Qty is something other then 1, like for instance if you order "2 dozen caca",
        'then the price is usually given Per each, like "Per Each Price"
        If QtyFactorDbl <> 0 Then
            ' A factor of 0 or 1 leaves values untouched; any other factor divides price and
            ' amount by it. With factor 12, a price of 24.00 becomes 2.00 and an amount of 48.00
            ' becomes 4.00. The adjusted price is written to pgmFLinePrice and the IfNotBlank
            ' field is cleared, so later reads see the divided value.
            If QtyFactorDbl <> 1 Then
                D2 = 1 / QtyFactorDbl
                If PriceStr <> "" Then
                    PriceDbl = Math.Round(FixVal(PriceStr, False, True), 2)
                    D = PriceDbl * D2
                    PriceDbl = Math.Round(D, 2)
                    PriceStr = Format(PriceDbl, FormatAmt)
                    PutFldIfThere(PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                    PutFldIfThere("", pgmFLinePriceIfNotBlank, LinesHorizontalOffset)
                End If
                If LineAmtStr <> "" Then
                    LineAmtDbl = FixVal(LineAmtStr, False, True)
                    D = Math.Round(LineAmtDbl * D2, 2)
                    LineAmtDbl = D
                    LineAmtStr = Format(LineAmtDbl, FormatAmt)
                    PutFldIfThere(LineAmtStr, pgmFLineAmt, LinesHorizontalOffset)
                End If
            End If
        End If


        If LineAmtStr = "" Then
            D = CommonM.FixVal(QtyStr, False, True)

            If (QtyStr = "") Then
                D = 1
                If PriceStr <> "" Then LineAmtStr = Format(FixVal(PriceStr, False, True), FormatAmt)
            Else
                D2 = D * FixVal(PriceStr, False, True)
                LineAmtDbl = Math.Round(D2, 2)
            End If
            If LineAmtStr <> "" Then
                LineAmtDbl = Val(LineAmtStr)
            Else
                LineAmtDbl = Val(PriceStr)
            End If
            LineAmtDbl = Math.Round(LineAmtDbl, 2)
        End If

        'REALLY POOR HANDLING OF MENULESS, COMPONENT CASES, NOT ANY IDEA HWEN
        'THe Price or teh Amt or Qty is filled in or not.
        If Val(PriceStr) = 0 AndAlso PriceStr = "" Then
            GetFldIfThere(PriceStr, pgmFItemRetailPrice, False, LinesHorizontalOffset, False, Nothing, True)
            PriceStr = GetOptIfThere(pgmFItemRetailPrice)
            PriceStr = FixValRemoveCurrencyCode(PriceStr, "", -3)
            If FixVal(PriceStr, False, True) > 0 Then
                PutFldIfThere(PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                PutFldIfThere("", pgmFLinePriceIfNotBlank, LinesHorizontalOffset)
            Else
                LineAmtDbl = Math.Round(FixVal(LineAmtStr, False, True), 2)
                If QtyStr = "" Then
                    D = LineAmtDbl
                End If
                D2 = FixVal(QtyStr, False, True)
                If D2 <> 0 Then
                    D = LineAmtDbl / D2
                End If
                If LineAmtStr <> "" Then
                    PriceStr = Format(D, FormatPrice)
                    PutFldIfThere(PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                    PutFldIfThere("", pgmFLinePriceIfNotBlank, LinesHorizontalOffset)
                End If
            End If
        End If

        PriceDbl = Math.Round(FixVal(PriceStr, False, True), 2)

        'The "Add To Each ..." Fields allow extras that apply really to Line Items to join together.
        'This is manyfold since there are possibly a number of plans, such as "over 7,4, or 3 months".
        'Each one has a separate cost.  It is like "Options" that apply to the Line Item, and they belong to the Order Line.
        Dim StartCtr As Short = pgmFAddToEachPrice1
        If HorizontalIsJustItem AndAlso pHorizontalCnt > 0 Then
            StartCtr = pgmFAddToEachPrice1 + pHorizontalCnt
        End If
        For LCnt = StartCtr To pgmFAddToEachPrice3
            GetFldIfThere(ASTmp, LCnt, False, LinesHorizontalOffset, False, Nothing, True)
            ASTmp = FixValRemoveCurrencyCode(ASTmp, "", -3)
            PriceDbl = Math.Round(PriceDbl + Val(FixAmt(ASTmp, False, True)), 2)
            If HorizontalIsJustItem = True Then Exit For
        Next
        ' A zero total leaves PriceStr as it was instead of formatting it to zero.
        If PriceDbl <> 0 Then
            PriceStr = Format(PriceDbl, FormatPrice)
        End If

        LineAmtDbl = Math.Round(PriceDbl * Val(QtyStr), 2)

        If ThisItemNdx > -1 Then
            ' For a non-inventory item the amount equals the unit price, and the quantity is blanked
            ' both in QtyStr and on the line.
            If QBPOSCommon.ItemXTypeAR(ThisItemNdx) = Interop.qbposfc4.ENItemType.itNonInventory Then
                LineAmtDbl = PriceDbl
                QtyStr = ""
                PutFldIfThere(QtyStr, pgmFLineQty, LinesHorizontalOffset)
            End If
        End If

        ' With a positive PriceLimit, a line priced above it gets the skip marker in amount, price
        ' and Item, and its amount becomes 0.
        If CommonM.PriceLimit > 0 Then   'This lets us narrrov it to modifications.
            If Math.Round(PriceDbl, 2) > Math.Round(CommonM.PriceLimit, 2) Then
                LineAmtStr = "!~!!SKIP!!~!"
                LineAmtDbl = 0
                PriceStr = "!~!!SKIP!!~!"
                Item = "!~!!SKIP!!~!"
            End If
        End If

        ' Keeps the string and number forms in step: a positive amount fills a zero string, and a
        ' zero amount takes a non-zero string's value.
        If LineAmtDbl > 0 Then
            If Val(LineAmtStr) = 0 Then
                LineAmtStr = VB6.Format(LineAmtDbl, "0.00")
            End If
        Else
            If LineAmtDbl = 0 Then
                If Val(LineAmtStr) <> 0 Then
                    LineAmtDbl = Val(LineAmtStr)
                End If
            End If
        End If

        ' Add-to-ext fields are added once to the line amount, not multiplied by quantity. For
        ' example, 23.50 plus 5.00 gives 28.50.
        GetFldIfThere(ASTmp, pgmFAddToExtPrice1, False, LinesHorizontalOffset, False, Nothing, True)
        ASTmp = FixValRemoveCurrencyCode(ASTmp, "", -3)
        LineAmtDbl = LineAmtDbl + Val(FixAmt(ASTmp, False, True))
        GetFldIfThere(ASTmp, pgmFAddToExtPrice2, False, LinesHorizontalOffset, False, Nothing, True)
        ASTmp = FixValRemoveCurrencyCode(ASTmp, "", -3)
        LineAmtDbl = LineAmtDbl + Val(FixAmt(ASTmp, False, True))
        GetFldIfThere(ASTmp, pgmFAddToExtPrice3, False, LinesHorizontalOffset, False, Nothing, True)
        ASTmp = FixValRemoveCurrencyCode(ASTmp, "", -3)
        LineAmtDbl = Math.Round(LineAmtDbl + Val(FixAmt(ASTmp, False, True)), 2)
        If LineAmtDbl <> 0 Then
            LineAmtStr = VB6.Format(LineAmtDbl, "0.00")
        End If

        ' The linked discount comes off the amount, for example 28.50 less 5.00 is 23.50. The
        ' price is cleared so the line is carried by its amount alone.
        If LinkDisc <> 0 Then
            LineAmtDbl = LineAmtDbl - LinkDisc
            LineAmtStr = VB6.Format(LineAmtDbl, "0.00")
            PriceStr = ""
            PriceDbl = 0
        End If

        ' Converts to base currency: prices are rounded to PriceDecimals and amounts to 2 places.
        If PriceStr <> "" Then
            PriceStr = Format(Val(PriceStr) * ThisXRateToBaseDbl, FormatPrice)
        End If
        PriceDbl = Math.Round(PriceDbl * ThisXRateToBaseDbl, PriceDecimals)
        If LineAmtStr <> "" Then
            LineAmtStr = Format(Val(LineAmtStr) * ThisXRateToBaseDbl, FormatAmt)
        End If
        LineAmtDbl = Math.Round(LineAmtDbl * ThisXRateToBaseDbl, 2)

        ' Unit cost and cost amount are fetched here; the steps below fill in the missing one,
        ' apply the quantity factor and convert currency.
        CostStr = GetCost(0)
        CostAmtStr = GetCostAmt(0)

        'Special case for Settlement of Swtich From CC to IIF,
        'If we are reversing for a Credit Memo... then (since this is sales) then reverse (negate) the price to get it back in normal CC form
        'If we are in the CC in sales phase, Then the Process for "InvoiceUsingBill" ALSO negates every thing IN ALL Fields, such as Customer Credit Amt, and
        'All fields in lines(!!!!!)...
        'But we dont want to do that for the CC in CreditMemo (Return To vendor) Reveral.  So I reverse it there.
        'Essentially this is a "double negative" and the sign comes out correctly.
        If CartProfile = "AmazonSettlement" Then
            ' In an AmazonSettlement credit memo with the reverse-sign box checked, the price is
            ' negated. Its string is re-formatted if present; only when the price string is blank
            ' is the amount negated instead. The later negation applied to sales gives the normal
            ' sign.
            If DoingTrns = "CreditMemo" AndAlso frmSpecial.chkCreditMemoReverseSign.Checked = True Then
                PriceDbl = -PriceDbl
                If PriceStr <> "" Then
                    PriceStr = VB6.Format(PriceDbl, FormatPrice)
                ElseIf LineAmtStr <> "" Then
                    LineAmtDbl = -LineAmtDbl
                    LineAmtStr = VB6.Format(LineAmtDbl, FormatAmt)
                End If
            Else  'Do not use this trans
                ' For other settlement transactions whose source equals the non-Amazon setting, a
                ' price or amount of exactly "0" blanks price and amount in memory and on the
                ' line.
                If DoingTrns <> "CreditMemo" Then
                    GetIfThere(ASTmp, TheNdxAR, pgmFSource, Trns1StFlds, False, 0, True, False, True)
                    If ASTmp = FormSettings.txtAmazonNonAmazon.Text AndAlso FormSettings.txtAmazonNonAmazon.Text <> "" Then
                        If PriceStr = "0" OrElse LineAmtStr = "0" Then
                            PriceStr = ""
                            LineAmtStr = ""
                            PriceDbl = 0
                            LineAmtDbl = 0
                            PutFldIfThere(PriceStr, pgmFLinePrice, LinesHorizontalOffset)
                            PutFldIfThere("", pgmFLinePriceIfNotBlank, LinesHorizontalOffset)
                            PutFldIfThere(LineAmtStr, pgmFLineAmt, LinesHorizontalOffset)
                        End If
                    End If
                End If
            End If
        End If

        CostDbl = FixVal(CostStr, False, True)
        CostAmtDbl = FixVal(CostAmtStr, False, True)
        ' Without a unit cost, cost is cost amount divided by quantity, with a blank quantity
        ' counting as 1. For example, 18.00 over 3 gives 6.00. A zero quantity leaves cost at 0.
        If CostStr = "" Then
            D = 1
            If QtyStr <> "" Then
                D = CommonM.FixVal(QtyStr, False, True)
            End If
            If D <> 0 Then
                CostDbl = Math.Round(CostAmtDbl / D, PriceDecimals)
                If CostDbl <> 0 Then
                    CostStr = VB6.Format(CostDbl, FormatPrice)
                End If
            End If
        End If


        If QtyFactorDbl <> 0 Then
            ' Cost is divided by the same quantity factor as the price. The unit cost is written
            ' to the line even when it was blank, as a formatted zero.
            If QtyFactorDbl <> 1 Then
                D2 = 1 / QtyFactorDbl

                If CostAmtStr <> "" Then
                    D = CostAmtDbl * D2
                    CostAmtDbl = D
                    CostAmtStr = VB6.Format(CostAmtDbl, FormatAmt)
                    PutFldIfThere(CostAmtStr, pgmFLineCostAmt, LinesHorizontalOffset)
                End If

                D = CostDbl * D2
                CostDbl = D
                CostStr = VB6.Format(CostDbl, FormatPrice)
                PutFldIfThere(CostStr, pgmFLineCost, LinesHorizontalOffset)

            End If
        End If

        ' Cost is converted with the same rate and rounding as the price.
        If CostStr <> "" Then
            CostStr = Format(Val(CostStr) * ThisXRateToBaseDbl, FormatPrice)
        End If
        CostDbl = Math.Round(CostDbl * ThisXRateToBaseDbl, PriceDecimals)
        If CostAmtStr <> "" Then
            CostAmtStr = Format(Val(CostAmtStr) * ThisXRateToBaseDbl, FormatAmt)
        End If
        CostAmtDbl = Math.Round(CostAmtDbl * ThisXRateToBaseDbl, 2)

        ' The saved copies keep the real price and amount before component handling sets the
        ' strings to "0".
        PriceStrSave = PriceStr  'Save these before we drain down the Option Code,
        LineAmtStrSave = LineAmtStr  'because for the actual item we would reset them to 0

        If isStoreComponentsSupported = True Then
            Dim IsMasterItem As Boolean = False
            ' isItemAComponent reports through IsMasterItem whether the line is a master item.
            ' Only the strings are zeroed, so PriceDbl and LineAmtDbl keep their amounts.
            If isItemAComponent(IsMasterItem) = True Then
                ASTmp = UCase(FormSettings.cboItemAgrAction.Text)
                If ASTmp <> "" Then
                    If ASTmp.Contains("COMPONENT") Then
                        PriceStr = "0"
                        LineAmtStr = PriceStr
                    End If
                End If
            ElseIf IsMasterItem Then
                ASTmp = UCase(FormSettings.cboItemAgrAction.Text)
                If ASTmp <> "" Then
                    If ASTmp.Contains("MASTER") Then
                        PriceStr = "0"
                        LineAmtStr = PriceStr
                    End If
                End If
            End If
        End If

        CommonM.fnDebug("Get Prices " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        Exit Sub

' In testing mode the handler breaks and resumes the failing statement. Otherwise it reports the
' error with the row number, and the outputs keep whatever partial values were set before the
' failure.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Prices Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then
            Debugger.Break()
            Resume
        End If

        If CommonM.MyTesting = True Then
            Debugger.Break()
            Resume
        End If

        D25 = Msg
        DoErrorsNoReturn(D25, "ERROR" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        Exit Sub
    End Sub

#End Region


End Class
