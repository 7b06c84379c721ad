Imports Interop.qbposfc4

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Order number that is copied into SkipOrder whenever an order is skipped, either by status
    ''' rules in GetMethodsAndStatuses or by an --IGNORE-- mapping in DoDynamicTrnsTypes.
    ''' </summary>
    Dim tDocNumRaw As String
    ''' <summary>
    ''' Combined payment method for the current record, rebuilt from scratch on every
    ''' GetMethodsAndStatuses call.
    ''' </summary>
    Dim PaymentMethod As String
    ''' <summary>
    ''' One check box per store, indexed by ThisStoreNdx; when checked, an order with a blank status
    ''' is skipped.
    ''' </summary>
    Public chkStatusIgnoreIfBlank As List(Of CheckBox)

    Function FillCustomFields(Optional ByRef pOutReason As String = "") As Boolean
        Dim LastNdx As Short, I As Short, J As Short, L As Short, RetSts As Short
        Dim tstr As String = "", tSend As String = "", TheName As String = ""
        Dim LastStr As String = "", tU As String = "", [tO] As String = ""
        Dim tB As String = "", tT As String = ""
        Dim CtrlResume1 As Integer


        On Error GoTo L1
        pOutReason = 0
        L = UBound(QBPOSCommon.CustomFldNames4CustomersCboAR)
        ' ReDim without Preserve discards the old names and values, so each call rebuilds the
        ' customer list from the combo boxes (slots 0 to 15).
        ReDim QBPOSCommon.CustomFldNames4CustomersCboAR(15)
        ReDim QBPOSCommon.CustomFldValues4CustomersCboAR(15)
        'Custom fields for customers
        J = 0
        ' Names are taken in the order of the combo collection; any combos beyond the 16 slots are
        ' ignored by the Exit For below.
        For Each CBO In frmCustomFlds.cboCFCustomers
            If J > UBound(QBPOSCommon.CustomFldNames4CustomersCboAR) Then Exit For
            QBPOSCommon.CustomFldNames4CustomersCboAR(J) = CBO.Text
            J = J + 1
        Next CBO
        'get all of the custom fields for Items
        LastNdx = UBound(QBPOSCommon.CustomFldNames4ItemsCboAR)
        ' Items get six name slots (0 to 5), filled the same way from the item combo boxes.
        ReDim QBPOSCommon.CustomFldNames4ItemsCboAR(5)
        ReDim QBPOSCommon.CustomFldValues4ItemsCboAR(5)
        J = 0
        For Each CBO In frmCustomFlds.cboCFItems
            If J > UBound(QBPOSCommon.CustomFldNames4ItemsCboAR) Then Exit For
            QBPOSCommon.CustomFldNames4ItemsCboAR(J) = CBO.Text
            J = J + 1
        Next CBO
        ' The loop stops one below the upper bound, so item values fill slots 0 to 4; slot J is
        ' read from field number pgmFCustomFldItem01 + J, e.g. J = 2 reads pgmFCustomFldItem01 +
        ' 2.
        For J = 0 To UBound(QBPOSCommon.CustomFldNames4ItemsCboAR) - 1
            I = TheNdxAR(J + pgmFCustomFldItem01)
            ' GetFldIfThere loads that field of the current record into tstr, which is then stored
            ' as the value for the matching name slot.
            GetFldIfThere(tstr, CShort(J + pgmFCustomFldItem01), False, 0, False, Nothing, True)
            QBPOSCommon.CustomFldValues4ItemsCboAR(J) = tstr
            If Len(tstr) > 0 Then
                If TheNdxAR(J) > -1 Then
                    J = J
                End If
            End If
        Next J
        ' CFTrnsAR is reallocated empty on every call, dropping anything left from the previous
        ' record.
        ReDim CFTrnsAR(20)
        ' Customer values follow the same scheme from pgmFCustomFldCust01 upward, filling slots 0
        ' to 14.
        For J = 0 To UBound(QBPOSCommon.CustomFldNames4CustomersCboAR) - 1
            I = TheNdxAR(J + pgmFCustomFldCust01)
            GetFldIfThere(tstr, CShort(J + pgmFCustomFldCust01), False, 0, False, Nothing, True)
            QBPOSCommon.CustomFldValues4CustomersCboAR(J) = tstr
            If Len(tstr) > 0 Then
                If TheNdxAR(J) > -1 Then
                    J = J
                End If
            End If
        Next J
        ' True is returned only when both loops finish; the error path leaves the default False.
        FillCustomFields = True
bye:
        fnDebug("Fill Custom Fields Exit " & FillCustomFields & " Reason=" & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
L1:
        ' Error path: the number and description are kept in the shared Ern/Erd before the reason
        ' text is built.
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Fill Customer Fields Err=" & Ern & " " & Erd
        ' In test mode execution halts, then resumes according to CtrlResume1 (retry, next line,
        ' exit label, or a forced result).
        If MyTesting Then
            Stop
            Select Case CtrlResume1
                Case 0 : Resume
                Case 1 : Resume Next
                Case 2 : Resume bye
                Case 3 : Exit Function
                Case 4 : Return True
                Case 5 : Return False
            End Select
        End If
        pOutReason = "An error in processing has occured during Custom fields filling. " & vbCrLf & pOutReason
        ' Outside test mode the error is reported through the standard dialog, and Resume bye logs
        ' the exit and returns False with the reason set.
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                      False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume bye
    End Function

    Function GetMethodsAndStatuses(Optional ByRef pOutReason As String = "") As Boolean
        Dim J As Integer, tstr As String = "", tstr2 As String = "", tPrevStatus As String = ""
        Dim bStatusRet As Boolean, bMethodRet As Boolean, bAnyStatus As Boolean, bAnyMethod As Boolean

        retB = 0
        pOutReason = ""
        Try
            sOrderStatus = ""
            ' The status may be spread across consecutive fields pgmFOrderStatus to
            ' pgmFOrderStatus5; their values are concatenated, so "Part" and "Shipped" give
            ' "PartShipped".
            For J = pgmFOrderStatus To pgmFOrderStatus5
                GetFldIfThere(tstr, CShort(J), True, 0, bStatusRet, Nothing, True)
                bAnyStatus = bAnyStatus OrElse bStatusRet
                sOrderStatus = sOrderStatus & tstr
            Next J
            ' A replacement is kept only when it differs from the original and is not empty, and
            ' it is written back into the first status field only.
            If chkReplaceOrderStatus.Checked Then
                tstr2 = MakeReplace(sOrderStatus, RepOrderStatusFndAR, RepOrderStatusAR, RepOrderStatusNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                If tstr2 = sOrderStatus Then

                ElseIf tstr2 = "" Then

                Else
                    sOrderStatus = tstr2
                    PutFldIfThere(sOrderStatus, pgmFOrderStatus, 0)
                End If
            End If
            ' When a stop has been requested, bStopIgnore is cleared and the function exits
            ' returning False before any payment or skip logic runs.
            If bStop Then
                bStopIgnore = False
                GoTo bye
            End If
            PaymentMethod = ""
            ' Payment method pieces from up to three fields are concatenated the same way as the
            ' status.
            For J = pgmFPaymentMethod To pgmFPaymentMethod3
                GetFldIfThere(tstr, CShort(J), False, 0, bMethodRet, Nothing, True)
                bAnyMethod = bAnyMethod OrElse bMethodRet
                PaymentMethod = PaymentMethod & tstr
            Next J
            ' The combined value goes into the first payment field and the other two are blanked,
            ' so later readers see the method in one place.
            PutFldIfThere(PaymentMethod, pgmFPaymentMethod, 0)
            PutFldIfThere("", pgmFPaymentMethod2, 0)
            PutFldIfThere("", pgmFPaymentMethod3, 0)
            If PaymentMethod = "" Then

            Else
                ' Any non-empty payment method resets UseTenderType to 0; a blank method leaves it
                ' unchanged.
                UseTenderType = 0
            End If
            ' Table-driven replacement of the payment method; as with status, an unchanged or
            ' empty result is ignored.
            If chkReplacePayMethod.Checked Then
                tstr2 = MakeReplace(PaymentMethod, RepPayMethodFndAR, RepPayMethodAR, RepPMNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                If tstr2 = PaymentMethod Then

                ElseIf tstr2 = "" Then

                Else
                    PaymentMethod = tstr2
                    PutFldIfThere(PaymentMethod, pgmFPaymentMethod, 0)
                    PutFldIfThere("", pgmFPaymentMethod2, 0)
                    PutFldIfThere("", pgmFPaymentMethod3, 0)
                End If
            End If
            ' Colons are replaced with the text from txtReplaceColonWith, e.g. "Card:Visa" with
            ' "-" gives "Card-Visa"; the change is stored only if something differed and the
            ' result is non-empty.
            tstr = Replace(PaymentMethod, ":", txtReplaceColonWith.Text)
            If PaymentMethod = tstr Then

            ElseIf tstr = "" Then

            Else
                PaymentMethod = tstr
                PutFldIfThere(PaymentMethod, pgmFPaymentMethod, 0)
            End If
            If chkArchiveOrders.Checked Then
                ' The archived line is all fields joined by tabs; a single leading tab (from an
                ' empty first element) is removed.
                tstr = Join(Flds, vbTab)
                If Strings.Left(tstr, 1) = vbTab Then tstr = Mid(tstr, 2)
                ' Archive failure only raises a warning dialog; processing of the order continues.
                If ArchiveRecord(tstr) Then

                Else
                    Msg = "failed to archive record=" & InCnt
                    DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                                     False, False, True, MsgBoxResult.Ok, True, Nothing)

                End If
            End If

            ' Checked per store: a blank status, or CANCELLED on the ChannelAdvisors cart profile,
            ' marks the order and its split lines to be skipped.
            If chkStatusIgnoreIfBlank(ThisStoreNdx).Checked Then
                If (Len(sOrderStatus) = 0) OrElse ((CartProfile = "ChannelAdvisors") AndAlso (UCase(sOrderStatus) = "CANCELLED")) Then
                    Msg = "Skipping Trns " & TheRefNo & " status code is CANCELLED, rec#" & TheRefNo
                    WriteLogFormated(TheName, TheRefNo, CShort(InCntWorkingOn), Msg, "", "INFO", "", "", "", False)
                    SkipSPLs = True
                    SkipOrder = tDocNumRaw
                    GoTo NextRec
                End If
            End If

            ' Ignore codes are Like patterns compared in upper case, so "CANCEL*" skips
            ' "Cancelled"; the first matching code skips the order.
            If IgnoreCodesNdx > 0 Then
                If Len(sOrderStatus) > 0 Then
                    For J = 0 To IgnoreCodesNdx - 1
                        If Len(IgnoreCodesAR(J)) > 0 Then
                            If UCase(sOrderStatus) Like UCase(IgnoreCodesAR(J)) Then
                                Msg = "Skipping Trns " & TheRefNo & " status code " & sOrderStatus & " is to be ignored"
                                WriteLog("INFO" & vbTab & InCntWorkingOn & Flds(TheNdxAR(pgmFDocNum)) & vbTab & Msg, True, "", "", "", "", "", "")
                                SkipOrder = tDocNumRaw
                                GoTo NextRec
                            End If
                        End If
                    Next J
                End If
            End If

            ' Accept codes are applied only when the first code contains no "="; then a blank
            ' status, or one matching none of the patterns, sends the order to NextRec.
            If AcceptCodesNdx > 0 Then
                If InStr(AcceptCodesAR(0), "=") = 0 Then
                    If sOrderStatus = "" Then
                        pOutReason = "order status = nil go to nextrec"
                        GoTo NextRec
                    End If
                    For J = 0 To AcceptCodesNdx - 1
                        If Len(AcceptCodesAR(J)) > 0 Then
                            tstr = UCase(AcceptCodesAR(J))
                            If UCase(sOrderStatus) Like tstr Then GoTo goAhead
                        End If
                    Next J
                    GoTo NextRec
                End If
            End If
' goAhead is the only path that returns True; every NextRec path leaves the result False.
goAhead:
            GetMethodsAndStatuses = True
            GoTo bye
NextRec:

            ' NextRec marks rejected orders as handled in the store unless additional setting 1 is
            ' selected or the order was skipped by a status rule (SkipOrder set).
            If lstOptsAddtlSettings.GetSelected(1) Then
            ElseIf SkipOrder <> "" Then

            ElseIf frmWebDownLoad.chkSQLTransOK(ThisStoreNdx).Checked Then
                tstr = ""
                tstr2 = "False"
                ' The condition is true when DoingTrns is SalesReceipt, Invoice or Estimate, all
                ' flagged as "Invoice"; Payment passes "True" as the second flag; any other type
                ' passes an empty type.
                If Not ((DoingTrns <> "SalesReceipt") AndAlso (DoingTrns <> "Invoice")) OrElse (DoingTrns = "Estimate") Then
                    tstr = "Invoice"
                ElseIf DoingTrns = "Payment" Then
                    tstr = DoingTrns
                    tstr2 = "True"
                End If
                If frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) Then 'DoneAs row>0 (false) table=true
                    ' A failed mark or flag is not reported; the order is still treated as
                    ' rejected.
                    If Not MarkDoneForStore(OrderIDStr, L3, 100, "", "-433", "--NONE--", tstr, tstr2, "", "", "", "") Then
                        J = J
                    End If
                Else
                    If Not FlagTheOrder(tstr, "") Then
                        J = J
                    End If
                End If
            End If
        Catch ex As Exception
            ' The reason text includes the inner exception message when there is one; after the
            ' dialog, control reaches bye and the function returns False.
            pOutReason = "Get Methods AND Statuses Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                             False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
bye:
        ' Every exit path, including skips and errors, is logged here with the result and reason.
        fnDebug("Get Methods and Status Exit " & GetMethodsAndStatuses & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
    End Function
    Function DoDynamicTrnsTypes(ByRef pFound As Boolean, ByRef pOutDynaStr As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim I As Short, LastNdx As Short, J As Short, L As Short, RetSts As Short
        Dim tstr As String = "", tSend As String = "", TheName As String = ""
        Dim LastStr As String = "", tU As String = "", [tO] As String = ""
        Dim tB As String = "", tT As String = ""
        Dim L2 As Short
        Dim t1 As Short
        Dim t2 As Integer
        Dim tdyna As String = ""
        Dim tAction As String = ""
        On Error GoTo L2
        retB = 0
        pOutReason = ""
        ' Outputs are reset first, so callers see pFound False and an empty string unless a
        ' mapping matches below.
        pFound = False
        pOutDynaStr = ""
        'See if there is special processing code being used
        fnDebug("Do Dynamic Trns Types Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        ' With special processing active and thisPV 7 or higher, the function returns True at once
        ' without mapping the status to a type.
        If SpecialProcess <> "" Then
            If thisPV >= 7 Then

                If FormSettings.DoSpecialProcessB4Dyna Then
                    J = J
                Else
                    If retB = 2 Then GoTo bye
                End If
                DoDynamicTrnsTypes = True
                GoTo bye
            End If
        End If
        ' bOrderPosDelPrev is cleared on each call and set only when a status maps to Sales
        ' Receipt.
        bOrderPosDelPrev = False
        With FormStoreControls
            I = 0
            J = 0
            If Not cboStatusAsTypeCol Is Nothing Then
                For Each cboStatusAsType In cboStatusAsTypeCol
                    J = J + 1
                    For t1 = 0 To cboStatusAsType.Count - 1
                        CBO = cboStatusAsType.Item(t1)
                        L2 = GetCTLIndex(CBO)
                        tU = CBO.Name
                        LastStr = ThisStoreNdx
                        ' Only combos whose name ends in "_" plus the current store index belong
                        ' to this store; others are passed over.
                        If Not CBO.Name.EndsWith("_" & LastStr) Then
                            fnDebug("Do Dynamic Trns Types goto Next " & LastStr & "/" & tU, 5, False, True, True, False, False, 100000, 10000000L)
                            GoTo NextdTT
                        End If
                        ' A combo with no type chosen is not tested.
                        If CBO.Text = "" Then

                        Else
                            For t2 = 0 To UBound(sOrderStatusAsAR, 2)
                                [tO] = UCase(sOrderStatusAsAR(I, t2))
                                If [tO] = "" Then
                                    'Skip this test
                                Else
                                    ' Patterns are Like expressions compared in upper case; the
                                    ' first match decides, e.g. status "Shipped" against "SHIP*"
                                    ' whose combo reads "Sales Receipt" selects the sales receipt
                                    ' option.
                                    If UCase(sOrderStatus) Like [tO] Then
                                        tdyna = [tO]
                                        tAction = CBO.Text
                                        If CBO.Text = "Sales Order" Then
                                            optTempSalesOrder.Checked = True
                                            pFound = True
                                            GoTo OutIF
                                        ElseIf CBO.Text = "Sales Receipt" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            bOrderPosDelPrev = .chksStatusDelType1(ThisStoreNdx).Checked
                                            GoTo OutIF
                                        ElseIf CBO.Text = "Payment" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            ' Payment and the kinds below all post as sales
                                            ' receipts; only UseSalesReceiptType tells them apart.
                                            UseSalesReceiptType = CType(-888, ENSalesReceiptType)
                                            GoTo OutIF
                                        ElseIf CBO.Text = "Deposit" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            UseSalesReceiptType = CType(2, ENSalesReceiptType)
                                            GoTo OutIF
                                        ElseIf CBO.Text = "Refund" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            UseSalesReceiptType = CType(3, ENSalesReceiptType)
                                            GoTo OutIF
                                        ElseIf CBO.Text = "Return" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            UseSalesReceiptType = CType(1, ENSalesReceiptType)
                                            GoTo OutIF

                                        ElseIf CBO.Text = "Negative Payment" Then
                                            optTempSalesReceipt.Checked = True
                                            pFound = True
                                            UseSalesReceiptType = CType(-994, ENSalesReceiptType)
                                            GoTo OutIF
                                        ElseIf CBO.Text = "--IGNORE--" Then
                                            ' --IGNORE-- skips the whole order by setting
                                            ' SkipOrder, while --SkipRecord-- only reports that
                                            ' reason through pOutReason and leaves SkipOrder
                                            ' unchanged.
                                            SkipOrder = tDocNumRaw
                                            pFound = True
                                            DoDynamicTrnsTypes = True
                                            GoTo OutIF
                                        ElseIf CBO.Text = "--SkipRecord--" Then
                                            pFound = True
                                            DoDynamicTrnsTypes = True
                                            pOutReason = "--SkipRecord--"
                                            fnDebug("Skipping record for order " & tDocNumRaw & " Item=" & QBPOSCommon.Item & " Rec#=" & InCntWorkingOn, 5, False, True, True, False, False, 100000, 10000000L)
                                            GoTo OutIF
                                        End If
                                        ' Combo text matching none of the known types is reported
                                        ' and the function exits returning False, with pFound
                                        ' still False.
                                        Msg = "Invalid Dynamic Type1 " & CBO.Text & " " & t1
                                        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                                                      False, False, True, MsgBoxResult.Ok, True, Nothing)
                                        GoTo bye
                                    End If
                                End If
                            Next t2
                            J = J
                        End If
NextdTT:
                    Next t1
                    I = I + 1
                Next
            End If
            J = J
        End With
OutIF:
        ' pOutDynaStr receives the text of the combo that matched, e.g. "Sales Order".
        If pFound Then pOutDynaStr = CBO.Text
        DoDynamicTrnsTypes = True
bye:
        fnDebug("Do Dynamic Trns Types exit " & DoDynamicTrnsTypes & pOutReason & " Fnd=" & pFound & " action=" & tAction & " cbo ndx=" _
                 & t1 & " fnd val=" & tdyna & " t Doc Num Raw=" & tDocNumRaw & " Skip Order=" & SkipOrder & " Skip SPLS=" & SkipSPLs, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Dynamic Trns Typs Err=" & Ern & " " & Erd
        If MyTesting Then
            ' In test mode the failing statement is retried after the halt.
            Stop
            Resume
        End If
        Msg = "An error in processing has occured during Custom fields filling. " & vbCrLf & Msg
        ' Outside test mode the error is shown and the function exits returning False without the
        ' exit log line.
        DoErrorsNoReturnStd(Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, _
                      False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function
End Class
