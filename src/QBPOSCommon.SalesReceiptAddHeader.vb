Imports VelmeLor.CommonM
Imports VelmeLor.CommonHeadingsM
Imports VelmeLor.ErrorLogHandling

Partial Module QBPOSCommon

#Region "•---------------- Sales Receipt••••••••••]"
    Function SalesReceiptAddSubComHdr(ByRef pName As String,
                                      Optional ByRef pPending As String = "",
                                      Optional ByRef pShipMethod As String = "",
                                      Optional ByRef pMemo As String = "",
                                      Optional ByRef pListID As String = "",
                                      Optional ByRef pRefNo As String = "",
                                      Optional ByRef pCFAR() As String = Nothing,
                                      Optional ByRef pRep As String = "",
                                      Optional pType As Interop.qbposfc4.ENSalesReceiptType = -1,
                                      Optional pTendType As Interop.qbposfc4.ENTenderType = -1,
                                      Optional ByRef pOutReason As String = "") As Boolean
        Dim Retry As Short = 0
        Dim NumInvoices As Short = 0
        Dim ListID As String = ""
        Dim CN As String = ""
        Dim Subj As String = ""
        Dim PD As String = ""
        Dim Bod As String = ""
        Dim Pend As Object
        Dim TheType As Interop.qbposfc4.ENSalesReceiptType = pType
        Dim NewRef As String = ""
        Dim TheTenderType As Interop.qbposfc4.ENTenderType = pTendType

        retB = 0
        pOutReason = ""

        Try
            WhereAT = "SRASCH Entered "
            If aaaBase.ThisCustomerListID = "" Then

            End If

            fnDebug("Sales Receipt Add Sub ComHd entered ", 5, False, True, True, False, False, 100000, 10000000L)

            ' This guards against building a second header; the early exit still logs and returns
            ' True.
            If Doing = "L" Then
                SalesReceiptAddSubComHdr = True
                GoTo Exit1
            End If

            WhereAT = "SRASCH Doing it "
            Doing = "L"

            Pend = pPending
            If Len(Pend) = 0 Then
                Pend = frmMain.chkMarkPending.Checked
            End If

            ' The connection is opened before the message set is cleared, and roeStop makes the
            ' SDK stop processing the rest of the set once one request fails.
            QBPOSOpen("", True, False, "", "")
            RequestMsgSet.ClearRequests()
            RequestMsgSet.Attributes.OnError = Interop.qbposfc4.ENRqOnError.roeStop

            ' The new request is stored in the module field, so it stays reachable after this
            ' function returns.
            SalesReceiptAdd = RequestMsgSet.AppendSalesReceiptAddRq()

            ' Two special pType values force a plain sales receipt, and -994 also puts tender type
            ' 6 into TheTenderType.
            If pType = -994 Then
                If MyTesting Then Stop
                TheType = Interop.qbposfc4.ENSalesReceiptType.srtSales
                TheTenderType = CType(6, Interop.qbposfc4.ENTenderType)
            ElseIf pType = -888 Then
                If MyTesting Then
                End If
                Retry = Retry
                TheType = Interop.qbposfc4.ENSalesReceiptType.srtSales
            End If
            ' The default pType of -1 leaves the receipt type unset; otherwise the enum is sent as
            ' the text of its integer value.
            If TheType > -1 Then
                QBPOSSetVal(SalesReceiptAdd.SalesReceiptType, CStr(CInt(TheType)), False, "", Nothing, 0, True)
            End If

            ' DoCommonSalesAddSub's result becomes this function's result, and pOutReason is
            ' passed along so its failure reason reaches the caller.
            SalesReceiptAddSubComHdr = DoCommonSalesAddSub(SalesReceiptAdd, pShipMethod, pRep, pMemo, pCFAR, "", "", "", pOutReason)
            If SalesReceiptAddSubComHdr Then
                If pType = -994 OrElse pType = -888 Then
                    If MyTesting Then
                    End If
                End If
            End If

            ' The store number is cached in aaaBase.ThisQBPOSStoreNo. It is looked up only when
            ' the cache is empty: first from the pgmFStoreNo field, then replaced through the
            ' RepStoreNo mapping, and, if still empty, taken from the store combo picked by
            ' ThisStoreNdx.
            If aaaBase.ThisQBPOSStoreNo = "" Then
                GetFldIfThere(aaaBase.ThisQBPOSStoreNo, pgmFStoreNo, False, 0, False, Nothing, True)
                If aaaBase.ThisQBPOSStoreNo <> "" Then
                    '`This allows a different pos store # to be assigned to different stores off of the same QB company
                    aaaBase.ThisQBPOSStoreNo = aaaBase.MakeReplace(aaaBase.ThisQBPOSStoreNo, aaaBase.RepStoreNoFndAR, aaaBase.RepStoreNoAR, aaaBase.RepStoreNoNdx, Nothing, Nothing, False, False, False, False, False, Nothing, "", "")
                End If
                If aaaBase.ThisQBPOSStoreNo = "" Then aaaBase.ThisQBPOSStoreNo = aaaBase.FormQBCompany.cboQBPOSStoreNo(aaaBase.ThisStoreNdx).Text
            Else
                Retry = Retry
            End If

            ' This runs even when DoCommonSalesAddSub returned False, because nothing checks the
            ' result first.
            QBPOSSetVal(SalesReceiptAdd.StoreNumber, aaaBase.ThisQBPOSStoreNo, False, "", Nothing, 0, True)

            WhereAT = "SRASCH Exit "
        Catch ex As Exception
            SalesReceiptAddSubComHdr = False
            ' Err.Number and any inner exception message are added so the full reason is reported.
            pOutReason = "Sales Receipt Add Sub Com Hdr Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
' Both the early exit and the normal path reach this point, so every call logs its result and
' reason.
Exit1:
        fnDebug("Sales Receipt Add Sub Com Hdr Exit " & SalesReceiptAddSubComHdr & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Return SalesReceiptAddSubComHdr
    End Function

#End Region '`Sales Receipt AddSUB


End Module
