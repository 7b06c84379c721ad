Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True, DoPayment sends the sales receipt as a deposit only, the same as the sales order,
    ''' estimate and auto-apply options do.
    ''' </summary>
    Dim bDoAuto As Boolean
    ''' <summary>
    ''' Per-field change flags, indexed like CustomFldNames4CustomersCboAR; DoCustomerCFModify
    ''' writes a custom field only where its flag here is True.
    ''' </summary>
    Dim bCFCustomerDiffAR() As Boolean
    ''' <summary>
    ''' Master gate for DoCustomerCFModify: while False, no custom field is written and nothing is
    ''' logged.
    ''' </summary>
    Dim bCFCustomerDiffAny As Boolean
    ''' <summary>
    ''' Set from pAmt when one is passed and never reset by DoPayment, so a later call without pAmt
    ''' reuses the last value; zero makes DoPayment post nothing.
    ''' </summary>
    Dim PaymentAmtDbl As Double

    ''' <summary>
    ''' Returns True once any field write succeeds, even if a later one fails; False if the update
    ''' option is off, no field changed, or the first write fails.
    ''' </summary>
    Public Function DoCustomerCFModify(ByRef pIIndx As Object) As Boolean
        'assumes qbCustomer.populate is done and ThisCustomerNdx is set correctly
        On Error GoTo ErrHandler

        ' Leaves with the default False when custom field updating is not selected.
        If frmCustomFlds.optCFCustomerUpdate(1).Checked = False Then Exit Function

        If bCFCustomerDiffAny Then
            QBPOSCommon.ListID = QBPOSCommon.CustomerListIDAR(pIIndx)
            CommonM.Msg = tDocNum & Chr(9) & "Customer Custom Flds Changed from" & Chr(9) & Chr(9) & Chr(9) & Chr(9)
            ' Upper bound is UBound minus one, so with UBound 5 only indices 0 to 4 are checked.
            For I As Integer = 0 To UBound(QBPOSCommon.CustomFldNames4CustomersCboAR) - 1
                If Len(QBPOSCommon.CustomFldNames4CustomersCboAR(I)) > 0 Then
                    ' A field is written only if it has a name, a non-empty new value and its
                    ' change flag set.
                    If Len(QBPOSCommon.CustomFldValues4CustomersCboAR(I)) > 0 Then
                        If bCFCustomerDiffAR(I) Then
                            'did the check in ar2, so if not the same, we will update with the 2nd one.
                            QBPOSCommon.ListID = QBPOSCommon.CustomerListIDAR(pIIndx)
                            If Len(QBPOSCommon.ListID) = 0 Then
                                CommonM.Msg = "Pgm err Add The Customer requireslListId"
                                DoErrorsNoReturn(CommonM.Msg, "ERROR" & Chr(9) & Chr(9) & CommonM.Msg, "Click YES to continue, NO to terminate", _
                                                 MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
                                Exit Function
                            Else
                                'YES, allow to set it to null or ''
                                If QBPOSCommon.DataExtModSub(QBPOSCommon.CustomFldNames4CustomersCboAR(I), QBPOSCommon.CustomFldValues4CustomersCboAR(I), _
                                                             QBPOSCommon.ListID, 1, 5, True, "") = False Then
                                    ' A failed write leaves the earlier fields already written but
                                    ' skips the log line.
                                    Exit Function
                                End If
                                DoCustomerCFModify = True
                                CommonM.Msg = CommonM.Msg & Chr(9) & QBPOSCommon.CustomFldNames4CustomersCboAR(I) & Chr(9) & _
                                                            QBPOSCommon.CustomerCustomFldValuesAR(I, QBPOSCommon.ThisCustomerNdx) & Chr(9) & _
                                                        " to " & Chr(9) & QBPOSCommon.CustomFldValues4CustomersCboAR(I) & Chr(9)
                                ' Keeps the cached customer values in line with what was just
                                ' written.
                                QBPOSCommon.CustomerCustomFldValuesAR(I, QBPOSCommon.ThisCustomerNdx) = QBPOSCommon.CustomFldValues4CustomersCboAR(I)
                            End If
                        End If
                    End If
                End If
            Next
            ' Written whenever any difference was flagged, even if no field passed the checks
            ' above.
            ErrorLogHandling.WriteLog("INFO" & Chr(9) & QBPOSCommon.CustomerFullNameAR(pIIndx) & Chr(9) & CommonM.Msg, True, "", "", "", "", "", "")
        End If
        Exit Function
ErrHandler:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Do Customer CF Modify err=" & CommonM.Ern & " " & CommonM.Erd & " " & CommonM.WhereAT
        ' With MyTesting on, breaks into the debugger, and Resume retries the failing line.
        If CommonM.MyTesting Then Stop : Resume

        DoErrorsNoReturn(CommonM.Msg, "ERROR" & Chr(9) & Chr(9) & Chr(9) & Chr(9) & CommonM.Msg, "Click YES to continue, NO to terminate", _
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function

    ''' <summary>
    ''' Returns the result of SalesReceiptAddSub converted to Boolean; every early exit and the
    ''' error path return False.
    ''' </summary>
    Public Function DoPayment(ByRef pTxnID As String, ByRef pListiD As String, _
                               Optional ByRef pARAccnt As String = "", Optional ByRef pAccnlListId As String = "", _
                               Optional ByRef pAmt As String = "") As Boolean
        'every sales receipt is a simple payment

        On Error GoTo ErrHandler

        'DONT do below if we are doing a deposit in frmCustom
        If aaaBase.SkipSPLs Then Exit Function
        Dim Ndx As Short
        Const pgm As String = "Do Payment, "

        Dim myX As Object
        Dim PayAcct As String
        myX = False
        Dim tBuff As String
        Dim TnID As String
        Dim bDepositOnly As Boolean

        ' Breadcrumb that records how far the method got.
        WhereAt = "Do Payment Enter "
        Dim sPmtAmt As String = AmtStr
        ' Amount precedence is pAmt, then PaymentAmtDbl, then AmtStr; for example, PaymentAmtDbl
        ' 12.5 with pAmt blank gives "12.50", and pAmt "20" gives "20".
        If PaymentAmtDbl > 0 Then
            'use amt from the 2nd #
            sPmtAmt = VB6.Format(PaymentAmtDbl, "0.00")
        End If
        If pAmt <> "" Then
            sPmtAmt = pAmt
            PaymentAmtDbl = CommonM.FixVal(pAmt, False, True)
        End If

        ' Checked after pAmt has been applied, so a zero or unparsable amount skips the receipt
        ' entirely.
        If PaymentAmtDbl = 0 Then Exit Function  'no valid payment amt

        Dim dt As String
        ' The imported transaction date is read and normalized into dt2, which becomes the receipt
        ' date.
        Ndx = CommonHeadingsM.pgmFTrnsDate
        Call CommonHeadingsM.GetFldIfThere(dt, Ndx, False, 0, False, Nothing, True)
        Dim dt2 As String = ""
        FixDate(dt2, dt)

        If chkUseTrnsRefAsPayRef.Checked Then
            'we are assuming the DocNum is the RefNum, but may not be as intended
            ' so RefNum = DocNum = TrnsRefNum
            dt = tDocNum
        End If

        ' A receipt needs the customer ListID; otherwise an error is reported and myX stays False.
        If Len(pListiD) > 0 Then
            PayAcct = B4Dlm(cboPaymentARAccnt.Text, Nothing, "")
            If pARAccnt <> "" Then
                PayAcct = pARAccnt
            End If

            TnID = ""
            bDepositOnly = False
            ' Deposit only when lines are marked pending, a temporary sales order or estimate is
            ' chosen, auto-apply is checked, or bDoAuto is set.
            If (mMarkPending AndAlso iAddedLines > 0) OrElse
                (optTempSalesOrder.Checked OrElse optTempEstimate.Checked) OrElse chkAutoApply.Checked OrElse bDoAuto Then
                'only do deposit
                bDepositOnly = True
            Else
                TnID = pTxnID
            End If

            ' Whichever branch ran, the receipt is added with TnID equal to pTxnID.
            TnID = pTxnID
            CommonM.fnDebug(pgm & "doing RPAS ", 5, False, True, True, False, False, 100000, 10000000L)

            PayAcct = B4Dlm(cboAccntDepositTo.Text, Nothing, "")

            B = False

            If Not chkUseTrnsRefAsPayRef.Checked Then dt = ""

            ' Sends the normalized date, the customer ListID, the payment method, the amount
            ' string, the deposit-only choice, the sales-order-deposit checkbox and the
            ' transaction ID.
            myX = SalesReceiptAddSub("", dt2, "", "", pListiD, "", "", PaymentMethod, "", "", "", "", "", "", "", "", "", "", dt, Nothing, "", sPmtAmt, _
                                     UseSalesReceiptType, bDepositOnly, chkTempSalesOrderDeposit.Checked, 6, True, TnID, "", "")
            CommonM.fnDebug("Do Payment - Back from RP Add " & myX & " " & retB, 5, False, True, True, False, False, 100000, 10000000L)
        Else
            CommonM.Msg = "pListiD = blank, cannot do receive payment " & dt & ", apx rec3=" & InCnt
            DoErrorsNoReturn(CommonM.Msg, "ERROR" & Chr(9) & Chr(9) & CommonM.Msg, "Click YES to continue, NO to terminate", _
                             MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

        WhereAt = "Do Pay - after Add Sub "
        ' Counter slot 17 and the log line apply only when the receipt was added and the
        ' sales-order-deposit box is checked.
        If myX AndAlso chkTempSalesOrderDeposit.Checked Then
            TheCountsAR(17) = TheCountsAR(17) + 1
            If chkLogTransactions.Checked Then
                ' The logged amount is dTotalOrderAmt formatted to two decimals, not sPmtAmt.
                tBuff = "Trns Payment for RefNo=" & tDocNum & ", Name=" & useCustNm & Chr(9) & ",Inv RefNo=" & _
                                            tDocNum & ", Cust=" & useCustNm & ", Amt=" & _
                                            VB6.Format(dTotalOrderAmt, "0.00")
                dt = "INFO" & Chr(9) & CommonM.InCntWorkingOn & Chr(9) & tDocNum & Chr(9) & tBuff
                ErrorLogHandling.WriteLog(dt, False, "", "", "", "", "", "")
            End If
        End If
        WhereAt = "Do Payment Exit "
        CommonM.fnDebug("Do Payment Exit " & myX & "///" & retB, 5, False, True, True, False, False, 100000, 10000000L)
        ' myX holds False unless SalesReceiptAddSub ran.
        Return myX

ErrHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Payment err=" & Ern & " " & Erd
        ' With MyTesting on, breaks into the debugger, and Resume retries the failing line.
        If MyTesting Then Stop : Resume
        ' Reports the error; the function then returns its default False.
        DoErrorsNoReturn(Msg, "ERROR" & Chr(9) & Chr(9) & Chr(9) & Chr(9) & Msg, "Click YES to continue, NO to terminate", _
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function


End Class
