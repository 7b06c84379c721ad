Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
	'If you add a global variable you MUST add that name to the localVarNames() array in Public Sub SaveSetting(...
	'      and add the control to  Private Sub LoadSettings() and to .... your control's Change event(s) and ...
    ''' <summary>
    ''' One checkbox per store, read at ThisStoreNdx. When the current store's box is checked, a
    ''' coupon's title is copied into useItemDiscount.
    ''' </summary>
    Public chkUseItemCodeInCart As List(Of CheckBox)
	''' <summary>
	''' Reads the order-total records of the current row from Flds and sorts each one by its class.
	''' Amounts go into AmtStr, dTotalDiscount, dTotalShipping, dTotalTaxSetIn4Line or dTotalOther.
	''' The shipping title is cleaned into a ship method, and a Federal Express title also yields
	''' the item count and weight returned through the ByRef parameters. Returns True only when the
	''' end of the method is reached without an error prompt.
	''' </summary>
	Function DOoscOrderTotal(Optional ByRef pOutItemCnt As Short = 0, Optional ByRef pOutWgt As String = "") As Boolean
        ' for the 4 Totals records:  Shipping, sub-total, tax & Order Total
        'DO OESC Order Total id=, title=, value=, text=, class=ot_total, order_id=

        Dim DscCnt As Short
        Dim t, v, w, x, y, sDsc As String
        Dim D2Dsc As String = ""
        ' The function's return value starts as False, so the L1 error path, which never sets it,
        ' returns False.
        Dim ii As Boolean = False : DOoscOrderTotal = ii
        Dim FldSiz, FldBase As Short
        Dim Sp1, Sp2, Sp3, SpLen As Short
        Dim dx1, ix, dx2 As Short

        ' Any runtime error, such as a bad string position or a failed conversion, jumps to the
        ' handler at L1.
        On Error GoTo L1

        ' Cleared on every call, so no cart ship method carries over from the previous order.
        ShipMethodFromCart = ""

        ' The records are read only when the count field is mapped and AmtStr is still zero. If an
        ' order total has already been added, the whole block is skipped.
        If TheNdxAR(pgmFOTNoOf) > -1 AndAlso Val(AmtStr) = 0.0# Then

            ' The configured count is used as the stride between records in Flds. Each total
            ' record takes that many consecutive fields, with the first one at the pgmFOTID index.
            DscCnt = CShort(Val(TheNdxAR(pgmFOTNoOf)))
            If DscCnt > 0 Then
                ' Next working set of array fields all are 1 Dimensional (Not OESC with 2 Dimensions)
                Dim Dsc(20), DscID(20), DscTitle(20), DscText(20), DscValueX(20), DscClass(20) As String

                ' dx1 numbers the records found, starting at 0 and going into the working arrays,
                ' which hold indices 0 to 20.
                ix = 0
                dx1 = 0
                FldBase = CShort(TheNdxAR(pgmFOTID)) 'already will handled multi items on same order (adds fields to be read)
                FldSiz = UBound(Flds)
                For ix = FldBase To FldSiz Step DscCnt
                    ' An empty first field marks the end of the total records, even if Flds still
                    ' has more entries.
                    If Len(Flds(ix)) = 0 Then Exit For

                    ' Each field is found by its configured index minus the pgmFOTID index, plus
                    ' the record's base position ix. Fields therefore keep the same relative
                    ' layout in every record.
                    Dsc(dx1) = Flds(CShort(TheNdxAR(pgmFOTID) - TheNdxAR(pgmFOTID)) + ix)
                    DscTitle(dx1) = Flds(CShort(TheNdxAR(pgmFOTTitle) - TheNdxAR(pgmFOTID)) + ix)
                    DscValueX(dx1) = Flds(CShort(TheNdxAR(pgmFOTValue) - TheNdxAR(pgmFOTID)) + ix)
                    DscText(dx1) = Flds(CShort(TheNdxAR(pgmFOTText) - TheNdxAR(pgmFOTID)) + ix)
                    DscClass(dx1) = Flds(CShort(TheNdxAR(pgmFOTClass) - TheNdxAR(pgmFOTID)) + ix)
                    fnDebug("DO OESC Order Total title=" & DscTitle(dx1) & ", value=" & DscValueX(dx1), 7, False, True, True, False, False, 100000, 10000000)
                    Select Case UCase(DscClass(dx1))
                        Case Is = UCase(osCOTTotalclass)
                            ' The amount from the total record is added to AmtStr and stored with
                            ' two decimals. For example, an AmtStr of 0 plus 25.5 gives "25.50".
                            AmtStr = Format(Val(AmtStr) + FixAmt(DscText(dx1), False, True), "0.00")
                            Debug.Print("NOTHING FOR NOW " & DscClass(dx1))
                            Sp1 = Sp1
                        Case Is = UCase(osCOTCouponClass)
                            t = DscText(dx1)
                            x = DscValueX(dx1)
                            ' A trailing colon is removed from the copied coupon title, so
                            ' "SAVE10:" becomes "SAVE10".
                            If DscTitle(dx1) <> "" AndAlso chkUseItemCodeInCart(ThisStoreNdx).Checked Then
                                useItemDiscount = DscTitle(dx1)
                                If Strings.Right(useItemDiscount, 1) = ":" Then
                                    useItemDiscount = Strings.Left(useItemDiscount, Len(useItemDiscount) - 1)
                                End If
                            End If
                            ' Coupon amounts build up across records. Formatting to "0.00" and
                            ' then Val rounds each one to cents before it is added.
                            dTotalDiscount += Val(VB6.Format(FixAmt(x, bRet, True), "0.00"))
                            If Not bRet Then
                                Msg = "Invalid numeric in Coupon Amount " & x & ", rec#=" & InCnt
                                DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                GoTo L0
                            End If
                        Case Is = UCase(osCOTShippingClass)
                            x = DscText(dx1)
                            ' The value field is tried first. If FixAmt's result is not numeric,
                            ' the text field formatted to two decimals is used instead.
                            x = FixAmt(DscValueX(dx1), False, True) 'added 12/30/21 for limits in pr12 (not for other pr4 $9.99 + sp 6.00 and tax 10)
                            If Not IsNumeric(x) Then
                                x = VB6.Format(DscText(dx1), "0.00")
                            End If
                            dTotalShipping += Val(x)
                            ' The title is parsed for a ship method only when the ship-method
                            ' field is mapped. The shipping amount is added in either case.
                            If TheNdxAR(pgmFShipMethod) > -1 Then
                                If Not bRet Then
                                    Msg = "Invalid numeric in Shipping Totals " & x & ", rec#=" & InCnt
                                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    GoTo L0
                                End If

                                x = DscTitle(dx1)
                                ' D2Dsc starts as the full title. It is changed only when the
                                ' title has a parenthesis.
                                Sp1 = InStr(x, "(")
                                D2Dsc = x

                                'need to remove either the ( )  or  (3 X 40 pkg, 33.157 lbs est days)
                                'or Federal Express PRIORTYB; Total Items: 4 pcs.; Total Weight: 15.00 lbs.  total days)
                                If Sp1 > 0 Then
                                    Sp2 = InStr(Sp1, x, ")")
                                    ' If there is no closing parenthesis, the end of the title
                                    ' counts as the end of the bracketed part.
                                    If Sp2 = 0 Then Sp2 = Len(x) + 1
                                    y = Mid(x, Sp1 + 1, Sp2 - Sp1 - 1)
                                    ' A bracketed package note such as "3 X 40 pkg" is cut out
                                    ' along with its brackets, so "Ground (3 X 40 pkg) Rate"
                                    ' becomes "Ground Rate".
                                    If InStr(UCase(y), " X ") > 0 Then
                                        D2Dsc = y
                                        D2Dsc = Trim(Strings.Left(x, Sp1 - 1)) & " " & Trim(Mid(x, Sp2 + 1))
                                    ElseIf Strings.Left(LCase(x), Len("federal express ")) = "federal express " Then 'added 6/26/20
                                        t = x
                                        Sp2 = InStr(LCase(x), "total items: ")
                                        If Sp2 > 0 Then
                                            ' Takes the text after "total items: ". The item count
                                            ' w is whatever comes before "pcs.", so "4 pcs.; total
                                            ' weight: 15.00 lbs." gives "4".
                                            t = LCase(Trim(Mid(x, Sp2 + Len("total items: "))))
                                            SpLen = InStr(t, "pcs.")
                                            If SpLen > 0 Then
                                                w = Trim(Strings.Left(t, SpLen - 1))
                                            End If
                                            Sp3 = InStr(t, "total weight: ")  'Total Weight: xxx lbs
                                            If Sp3 > 0 Then
                                                ' The start is measured with the length of "total
                                                ' items: ", which is 13 characters. In the example
                                                ' this lands on the space after "total weight:", so
                                                ' the trimmed text before "lbs" gives v = "15.00".
                                                SpLen = Sp3 + Len("total items: ")
                                                Sp2 = InStr(SpLen, t, "lbs")
                                                v = Trim(Mid(t, SpLen, Sp2 - SpLen))
                                            End If
                                            ' When the title still holds "lbs", the part from the
                                            ' first "(" through the "days" segment is taken out.
                                            ' The loop walks back from "days" to the nearest "("
                                            ' to find where that segment starts.
                                            Sp2 = InStr(D2Dsc, "lbs")  'old ship-method looks like pm2 w/days
                                            If Sp2 > 0 Then
                                                Sp3 = InStr(Sp2, D2Dsc, ")")
                                                t = Trim(Strings.Left(D2Dsc, Sp1 - 1)) & " " & Trim(Mid(D2Dsc, Sp3 + 1, Sp2 - Sp1 + 3))
                                                Sp1 = InStr(t, "days")
                                                For Sp2 = Sp1 To 1 Step -1
                                                    If Mid(t, Sp2, 1) = "(" Then Exit For
                                                Next
                                                D2Dsc = Trim(Strings.Left(t, Sp2 - 1)) & Trim(Mid(t, Sp1 + 5))
                                                Sp1 = Sp1
                                            End If
                                        End If
                                    End If
                                    ' A trailing colon left by any of the cleanups above is
                                    ' removed from the ship method.
                                    If Strings.Right(D2Dsc, 1) = ":" Then D2Dsc = Trim(Strings.Left(D2Dsc, Len(D2Dsc) - 1))
                                End If
                            End If
                        Case Is = UCase(osCOTTaxClass)
                            x = DscText(dx1)
                            ' Each tax record replaces the previous value, so with several tax
                            ' lines the last one wins.
                            dTotalTaxSetIn4Line = FixAmt(x, bRet, True)
                            If Not bRet Then
                                Msg = "Invalid numeric in Tax Totals (" & x & ") , rec#=" & InCnt
                                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                GoTo L0
                            End If
                        Case Else
                            If InStr(UCase(DscClass(dx1)), "DISCOUNT") > 0 Then
                                x = DscValueX(dx1)
                                ' The absolute value is taken, so a discount written as a negative
                                ' number is stored as a positive one.
                                dTotalDiscount += Math.Abs(FixAmt(x, bRet, True))
                                If Not bRet Then
                                    Msg = "Invalid numeric in Discount Totals " & x & ", rec#=" & InCnt
                                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                    GoTo L0
                                End If
                            Else
                                x = DscValueX(dx1)
                                If x <> "" Then
                                    fnDebug("DO OESC Order Total Classes=" & DscTitle(dx1) & ", value=" & DscValueX(dx1), 7, False, True, True, False, False, 100000, 10000000)
                                    sDsc = ""
                                    ' A bad amount here stops the method. If the user picks
                                    ' Cancel, the label shows the abort, but either choice leaves
                                    ' the method through L0 with False.
                                    D2 = FixAmt(x, bRet, True)
                                    If Not bRet Then
                                        Msg = "Invalid numeric in OT Other Classes Totals " & x & ", rec#=" & InCnt
                                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                        If retB = MsgBoxResult.Cancel Then
                                            lblMsg.Text = "Operation aborted (DOOT(6998)"
                                        End If
                                        GoTo L0
                                    End If
                                    'ignorning multiple tests
                                    For dx2 = 0 To UBound(osCOTOtherClass1AR)
                                        sDsc = osCOTOtherClass1AR(dx2)
                                        If sDsc = "" Then Continue For
                                        fnDebug("DO OESC Order Total Classes=" & DscTitle(dx1) & ", value=" & DscValueX(dx1), 9, False, True, True, False, False, 100000, 10000000)
                                        'target uses * wildcards (not LIKE which uses % as 'anything'
                                        If UCase(DscClass(dx1)) Like UCase(sDsc) Then
                                            If frmStoresAdvanced.optStoreOTClassExtraOtherDisc1(ThisStoreNdx).Checked = True Then
                                                dTotalDiscount += Math.Round(Math.Abs(D2), 2)
                                            ElseIf frmStoresAdvanced.optStoreOTClassExtraOtherChg1(ThisStoreNdx).Checked = True Then
                                                dTotalOther += Math.Round(Math.Abs(D2), 2)
                                            End If
                                            Exit For
                                        End If
                                    Next

                                    sDsc = ""
                                    ' Works the same way as the first pattern set, but uses the
                                    ' second pattern array and its own discount and charge
                                    ' options.
                                    For dx2 = 0 To UBound(osCOTOtherClass2AR)
                                        sDsc = osCOTOtherClass2AR(dx2)
                                        If sDsc = "" Then Continue For
                                        'target uses * wildcards (not LIKE which uses % as 'anything'
                                        If UCase(DscClass(dx1)) Like UCase(sDsc) Then
                                            If frmStoresAdvanced.optStoreOTClassExtraOtherDisc2(ThisStoreNdx).Checked = True Then
                                                dTotalDiscount += Math.Round(Math.Abs(D2), 2)
                                            ElseIf frmStoresAdvanced.optStoreOTClassExtraOtherChg2(ThisStoreNdx).Checked = True Then
                                                dTotalOther += Math.Round(Math.Abs(D2), 2)
                                            End If
                                            Exit For
                                        End If
                                    Next

                                End If
                            End If
                    End Select
                    ' Moves to the next slot in the working arrays. It advances once for every
                    ' record read, whatever its class.
                    dx1 += 1
                Next
            End If
        End If
        ' The parsed count and weight are returned as text conversions. A count of "4" becomes 4;
        ' w and v stay empty unless a Federal Express title was parsed.
        If Not IsNothing(pOutItemCnt) Then pOutItemCnt = w
        If Not IsNothing(pOutWgt) Then pOutWgt = v

        ii = True
        fnDebug("DO osc Order Total Exit ShipMethod=" & ShipMethod & ", now=" & D2Dsc, 5, False, True, True, False, False, 100000, 10000000)
        ' D2Dsc fills ShipMethod only when no ship method is already set, so an earlier value is
        ' kept.
        If ShipMethod = "" Then ShipMethod = D2Dsc
' The error prompts above jump here with ii still False, so the caller gets False.
L0:
        Return ii
L1:
        ' Error numbers and descriptions are saved in Ern and Erd and built into the message
        ' together with WhereAT.
        Ern = Err.Number : Erd = Err.Description : Msg = "Do osc Order Total err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then Stop
        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After the error prompt the method returns False, because the return value was set to
        ' False at the start and never changed.
        If retB = MsgBoxResult.Cancel Then lblMsg.Text = "Operation Aborted due to error (DOOTERRX)"
    End Function

End Class
