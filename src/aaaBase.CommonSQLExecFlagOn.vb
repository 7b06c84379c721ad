' Marks one downloaded order, identified by the shared OrderIDStr and ThisStoreNdx, as taken on
' its source store so that it is not downloaded again. It picks one route: a done-control record,
' the cart's own API (ChannelAdvisor, 3dCart, ProductCart, WooCommerce), ODBC statements on the
' store's connection, or SQL sent to the cart's web script as an ExecSQL request. The SQL routes
' build their statements from the SQLStringTransOK and SQLStringTransErr templates through
' FillFlagSQL. Problems are raised through the DoErrors dialogs, and the module variable retB is
' then read as the user's answer. The module variable WhereAt records progress for the error
' handler.
Imports System.Management
Imports System.Xml.Serialization
Imports MSXML2
Imports Newtonsoft.Json
Imports org.phprpc.util
Imports System.Data.Odbc
Imports System.Security.Cryptography
Imports Amazon = AaaTeXAmazonSupportClass.Amazon
Imports System.Guid
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Partial Module aaaBase

    ''' <summary>
    ''' Returns True when the order was flagged or needed no flagging, and False when it stops
    ''' early. pOutReason gathers the reasons for a stop or a warning, and pListID and pTxnID are
    ''' only passed on to the done-control call.
    ''' </summary>
    Public Function DoCommonSQLExecFlagOn(pListID As String, pTxnID As String, Optional ByRef pSQL As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' Never assigned, so the error handler always returns False.
        Dim tbStatus As Boolean

        Dim retV As Short = 0
        Dim RowsAffected As Short = 0
        Dim RowsAffectedA As Short = 0
        Dim RowsAffectedB As Short = 0
        Dim S As Short = 0

        Dim ReturnStatusMsg As String
        Dim TypeStr As String
        Dim sExportSQL As String

        Dim wStatusMsg As String = ""
        Dim sSql As String = ""
        Dim sss As String = ""
        Dim ss3 As String = ""
        Dim ws As String = ""
        Dim wsAll As String = ""

        On Error GoTo DoCommonSQLExecFlagOnErr

        ' Cleared so that an answer left over from an earlier dialog cannot trigger a cancel
        ' branch before any dialog in this call has run.
        retB = 0
        pOutReason = ""

        Call fnDebug("Do Common SQLExec FlagOn Entered " & ThisStoreNdx, 5, False, True, True, False, False, 100000, 10000000)

        ReturnStatusMsg = OrderIDStr       'OORef can be used if Item/Services is not desired', others in the function cause error
        TypeStr = "Invoice"
        ' When the advanced done-control option or option 10 is checked for the store, the order
        ' is recorded through DoneControlM instead of being flagged remotely. Success returns True
        ' and failure returns False, and no cart-specific step runs in either case.
        If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) OrElse FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(10) Then
            If Not DoneControlM.MarkDoneForStore(ReturnStatusMsg, L3, 100, "", "-433", "--NONE--", TypeStr, "", "", pTxnID, pListID, pOutReason) Then
                pOutReason = pOutReason & " Mark Done for Interface Failed "
                GoTo ErrExit
            End If
            DoCommonSQLExecFlagOn = True
            GoTo ErrExit
        End If

        ' Grows the per-order sync arrays in steps of 100 once the index passes their upper bound.
        ' For example, an upper bound of 99 and an index of 100 give arrays indexed 0 to 200. The
        ' two request arrays are resized only for ChannelAdvisor stores.
        If OrderIDSyncNdx > UBound(OrderIDSyncAR) Then
            ReDim Preserve OrderIDSyncAR(OrderIDSyncNdx + 100)
            ReDim Preserve OrderIDSyncTxnIDAR(OrderIDSyncNdx + 100)
            ReDim Preserve OrderIDSyncEditSequenceAR(OrderIDSyncNdx + 100)

            If CartProfile = ChannelAdvisors Then
                ReDim Preserve OrderSyncXMLHTTPobjAR(OrderIDSyncNdx + 100)
                ReDim Preserve OrderSyncRequestsAR(OrderIDSyncNdx + 100)
            End If
        End If


        ' A blank order ID with Trans OK enabled skips every flagging step and leaves the function
        ' False, whatever the user answers. A Cancel answer also sets the status label.
        If OrderIDStr = "" AndAlso FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked Then
            Msg = "Order ID is blank - cannot update order on remote database (DCQE1)"
            pOutReason = Msg
            Call DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
            If retB = MsgBoxResult.Cancel Then  'Cancel command - 1 Yes - 2 No
                My.Forms.frmMain.lblMsg.Text = "Operation canceled (DCSE 1001)"
            End If
        Else
            WhereAt = "DTB - after Gold chk  2222"
            ' A negative store index would fail on every per-store control array below, so it is
            ' rejected first.
            If ThisStoreNdx < 0 Then    'error
                WhereAt = "DTB - after Gold chk  2222AAAA"
                pOutReason = pOutReason & " Index < 0 " & ThisStoreNdx
                GoTo ErrExit
            End If

            WhereAt = "DTB - after Gold chk  2222BBBBB"


            sExportSQL = ""

            ' Email carts are left unflagged and the function returns False. The same suffix is
            ' checked again on the FormStores combo below, and that check also notes the reason.
            If Right(My.Forms.frmMain.cboCart(ThisStoreNdx).Text, Len(EmailInd)) = EmailInd Then
                GoTo ErrExit  'leaving emails as new -
            End If

            ' With neither the Trans OK nor the Trans Err option set there is nothing to run, so
            ' this counts as success.
            If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked OrElse FormWebDownload.chkSQLTransErr(ThisStoreNdx).Checked Then
            Else
                DoCommonSQLExecFlagOn = True
                GoTo ErrExit
            End If


            If Right(FormStores.cboCart(ThisStoreNdx).Text, Len(EmailInd)) = EmailInd Then
                pOutReason = pOutReason & " EmailInd "
                GoTo ErrExit  'leaving emails as new -
            End If

            If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked OrElse FormWebDownload.chkSQLTransErr(ThisStoreNdx).Checked Then

                ' Dispatch by cart type. An InfusionSoft store without done control does nothing
                ' and falls through to True. In the API branches a failure ends the function with
                ' False only on Cancel; any other answer continues to True.
                If CartProfile = ChannelAdvisors Then
                    ' Asks ChannelAdvisor to set the order's export state to false.
                    ' FirstTimePerStoreSyncBol is cleared afterwards, so only the first order of a
                    ' store in a run passes True.
                    If CASetExportState("false", XMLSoapM.OrderSyncXMLHTTPobjAR,
                                     FirstTimePerStoreSyncBol, sExportSQL, "", "", pOutReason) = False Then
                        Msg = "Unable to set the Export State for order=" & OrderIDStr
                        pOutReason = pOutReason & Msg
                        Call DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            My.Forms.frmMain.lblMsg.Text = "Operation canceled (DCSE 1001 CA)"
                            GoTo ErrExit
                        End If
                    Else 'debugging
                        ' In testing mode a retB of 2 halts in the debugger and then exits with
                        ' False.
                        If MyTesting Then
                            If retB = 2 Then
                                Stop
                                GoTo ErrExit
                            End If
                        End If
                    End If
                    FirstTimePerStoreSyncBol = False

                ElseIf CartProfile = InfusionSoft AndAlso
                        My.Forms.frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) = False Then
                ElseIf FormStores.cboCart(ThisStoreNdx).Text = a3DCartAPI Then
                    If Not a3dCartChangeState(OrderIDStr, "", "", False) Then
                        Msg = "Unable to set the Export State for order=" & OrderIDStr
                        Call DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            My.Forms.frmMain.lblMsg.Text = "Operation canceled (DCSE 1001 CA)"
                            GoTo ErrExit
                        End If
                    Else
                        If MyTesting Then
                            If retB = 2 Then
                                Stop
                                GoTo ErrExit
                            End If
                        End If
                    End If

                ElseIf FormStores.cboCart(ThisStoreNdx).Text = ProductCartAPI Then
                    ' sSql receives the failure detail from ProductCartFlagOrder and is appended
                    ' to the warning text.
                    If Not ProductCartFlagOrder(OrderIDStr, "", sSql) Then
                        If retB = 2 Then
                            My.Forms.frmMain.lblMsg.Text = "Operation canceled (spSE 1001 BP)"
                        End If
                        Msg = "Unable to flag order=" & OrderIDStr & " order may be downloaded again on the next cycle " & sSql
                        Call DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            My.Forms.frmMain.lblMsg.Text = "Operation canceled (spSE 1001B BP)"
                            GoTo ErrExit
                        End If
                    End If

                ElseIf FormStores.cboCart(ThisStoreNdx).Text = WooCommerceAPI Then
                    ' Same handling as ProductCart, with the flag request going through the
                    ' WooCommerce API.
                    If awsWooCommerceAPI.WooCommerceAPIFlagOrder(OrderIDStr, False, sSql) = False Then
                        If retB = 2 Then
                            FormMain.lblMsg.Text = "Operation canceled (spSE 1001 BP)"
                        End If
                        Msg = "Unable to flag order=" & OrderIDStr & " order may be downloaded again on the next cycle " & sSql
                        Call DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                        If retB = MsgBoxResult.Cancel Then
                            FormMain.lblMsg.Text = "Operation canceled (spSE 1001B BP)"
                            GoTo ErrExit
                        End If
                    End If

                ElseIf Right(My.Forms.frmMain.cboCart(ThisStoreNdx).Text, Len(ODBCInd)) = ODBCInd Then
                    'ODBC
                    If DOSQLCNOpen(Val(My.Forms.frmSettings.txtWebDelayUp.Text)) = False Then
                        ' A failed connection open returns False with no dialog raised here. The
                        ' open call is given the upload delay setting, and Val turns blank or
                        ' non-numeric text into 0.
                        GoTo ErrExit
                    End If
                    WhereAt = "DTB - after Gold chk  3333"
                    If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked Then
                        sss = OrderIDStr
                        If OrderIDStr = "" And FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked Then
                            Msg = "Order ID is blank - cannot update order on remote database (DCSE)"
                            pOutReason = Msg
                            Call DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then  'Cancel command - 1 Yes - 2 No
                                My.Forms.frmMain.lblMsg.Text = "Operation canceled (DCSE 111)"
                            End If
                            ' Exits with False whatever the user answers; only Cancel also sets
                            ' the status label.
                            GoTo ErrExit
                        End If

                        If SQLStringTransOK = "" Then
                            Msg = "SqlTransOK string is blank:"
                            pOutReason = Msg
                            Call DoErrorsNoReturnStdCancel(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                            If retB = MsgBoxResult.Cancel Then  'Cancel command - 1 Yes - 2 No
                                My.Forms.frmMain.lblMsg.Text = "Process terminated (DCSE2043)"
                                GoTo ErrExit
                            End If
                            ' Unless the user cancels, Trans OK is switched off for this store so
                            ' later orders skip it. The function then returns True without running
                            ' the Trans Err statement for this order.
                            FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = False
                            DoCommonSQLExecFlagOn = True
                            GoTo ErrExit
                        End If

                        WhereAt = "DTB - after Trans OK 111"
                        ' Each ';'-separated statement is filled in on its own. RowsAffected holds
                        ' the array's upper bound here, not a row count.
                        Dim words() As String = Split(SQLStringTransOK, ";")
                        RowsAffected = UBound(words)
                        For S = 0 To RowsAffected
                            words(S) = FillFlagSQL(words(S))
                        Next
                        ss3 = Join(words, ";")

                        ' Reset so that the check below sees only the count from this run.
                        ODBCm.iAffectedRows = 0
                        ' A failure stops the function only when retB is 2. Otherwise execution
                        ' goes on to the affected-row checks.
                        If DOCommonODBCSQL(words, ODBCm.SQLCNar(ThisStoreNdx), Nothing, pOutReason) = False Then
                            If retB = 2 Then
                                pOutReason = pOutReason & " Do Common ODBC SQL Failed"
                                GoTo ErrExit
                            End If
                        End If
                        WhereAt = "DTB - after Trans OK 222 " & ODBCm.iAffectedRows

                        ' Exactly one updated row is expected, and this is checked only when the
                        ' rows-affected option is on. A count of 0 when optNoParms is unchecked
                        ' adds a note that the chosen range may already have been imported.
                        If My.Forms.frmMain.chkRowsAffected.Checked = True And ODBCm.iAffectedRows <> 1 Then
                            If ODBCm.iAffectedRows < 1 Then
                                If ODBCm.iAffectedRows = 0 And My.Forms.frmWebDownLoad.optNoParms(ThisStoreNdx).Checked = False Then
                                    Msg = "OrderID (" & OrderIDStr & ") database record was not updated  Affected Rows =" & ODBCm.iAffectedRows & vbCrLf &
                                          "but you have selected a range which may already have been imported"
                                Else
                                    Msg = "OrderID (" & OrderIDStr & ") database record was not updated  Affected Rows =" & ODBCm.iAffectedRows
                                End If
                                pOutReason = Msg
                                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                                If retB = MsgBoxResult.Cancel Then
                                    'Cancel command - 1 Yes - 2 No'
                                    My.Forms.frmMain.lblMsg.Text = "Operation Canceled DCQE(2003)"
                                    GoTo ErrExit
                                End If

                            ElseIf ODBCm.iAffectedRows > 1 Then
                                Msg = "More that 1 affected row on OrderID (" & OrderIDStr & ") Affected Rows =" & ODBCm.iAffectedRows
                                pOutReason = Msg
                                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                                If retB = MsgBoxResult.Cancel Then
                                    'Cancel command - 1 Yes - 2 No'
                                    My.Forms.frmMain.lblMsg.Text = "Operation Canceled DCQE(2006)"
                                    GoTo ErrExit
                                End If
                            End If
                        End If
                    End If

                    If FormWebDownload.chkSQLTransErr(ThisStoreNdx).Checked Then
                        WhereAt = "DTB - after Trans Err 111"
                        sss = OrderIDStr

                        sss = FillFlagSQL(SQLStringTransErr)
                        ' In testing mode, sysdate in the SQL is replaced by today's date as a
                        ' quoted literal.
                        If MyTesting Then sss = Replace(sss, "sysdate", "'" & Today & "'")

                        Call fnDebug("Do Common SQL Exec SQL=" & sss, 5, False, True, True, False, False, 100000, 10000000)
                        ' After this call, ODBCm.iAffectedRows is read as the count for the Trans
                        ' Err statement.
                        If Not ODBCSQLExec(ODBCm.SQLCNar(ThisStoreNdx), sss, ODBCm.iAffectedRows, Nothing, 2, "") Then
                            Msg = "Failure during exectution of Trans Err SQL=" & sss
                            pOutReason = Msg
                            Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                            GoTo ErrExit
                        End If

                        ' A mismatch only warns. The function still returns True below.
                        If ODBCm.iAffectedRows <> 1 And My.Forms.frmMain.chkRowsAffected.Checked Then   ' There should be only 1 affected row
                            If ODBCm.iAffectedRows = 0 Then
                                Msg = "OrderID (" & OrderIDStr & ") was not updated " & ODBCm.iAffectedRows
                            ElseIf ODBCm.iAffectedRows > 0 Then
                                Msg = "Mulitple OrderID's (" & OrderIDStr & ") were updated Count=" & ODBCm.iAffectedRows
                            Else
                                Msg = "OrderID (" & OrderIDStr & ") return a negative update Count=" & ODBCm.iAffectedRows
                            End If
                            pOutReason = Msg
                            Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                        End If
                    End If
                    ' Returns here directly, so the exit log line at ErrExit is not written for
                    ' ODBC stores.
                    Return True
                Else
                    ' API and XML carts with no native flag handler are only logged, and they
                    ' still reach True.
                    If FormStores.cboCart(ThisStoreNdx).Text.EndsWith(APIInd) OrElse FormStores.cboCart(ThisStoreNdx).Text.EndsWith(XMLInd) Then
                        Call fnDebug("Type unknown for Native Flagging " & FormStores.cboCart(ThisStoreNdx).Text, 5, False, True, True, False, False, 100000, 10000000)
                    Else

                        WhereAt = "DTB - after Gold chk  53333"
                        If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked Then
                            If OrderIDStr = "" Then
                                Msg = "OrderIDStr Id is blank"
                                pOutReason = Msg
                                Call DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                                If retB = MsgBoxResult.Cancel Then    'Cancel command - 1 Yes - 2 No'
                                    My.Forms.frmMain.lblMsg.Text = "Operation Canceled (DCSE 123):"
                                End If
                                GoTo ErrExit
                            Else

                                sss = OrderIDStr

                                If SQLStringTransOK = "" Then
                                    Call CloseWmsg("SqlTransOK string is blank:")
                                End If

                                WhereAt = "DTB - after Trans OK 111 BBB "
                                sss = SQLStringTransOK

                                ' The target is the store's base URL joined to its cart path. The
                                ' SQL is sent as a query parameter of that script.
                                ss3 = My.Forms.frmMain.txtBaseURL(ThisStoreNdx).Text & My.Forms.frmMain.txtCartPath(ThisStoreNdx).Text
                                Dim words() As String = Split(sss, ";")
                                RowsAffected = UBound(words)

                                ODBCm.iAffectedRows = 0
                                If RowsAffected > -1 Then
                                    For S = 0 To RowsAffected

                                        ' Each segment is filled in, trimmed and stripped of CR
                                        ' and LF. Segments of five characters or fewer are
                                        ' skipped, so a trailing ';' sends no request.
                                        sss = Replace(Replace(Trim(FillFlagSQL(words(S))), vbCr, ""), vbLf, "")
                                        If sss <> "" And Len(sss) > 5 Then
                                            retV = InStr(ss3, "?")
                                            If retV > 0 Then
                                                ss3 = Trim(Left(ss3, retV - 1))
                                            End If

                                            ss3 = My.Forms.frmMain.txtBaseURL(ThisStoreNdx).Text & My.Forms.frmMain.txtCartPath(ThisStoreNdx).Text
                                            ' A path such as page.php becomes
                                            ' page.php?action=ExecSQL&SQL=..., while a path that
                                            ' already holds '?' gets '&' before the action
                                            ' parameter.
                                            ws = "?"
                                            If InStr(ss3, "?") > 0 Then ws = "&"

                                            ' The %ordertable%, %qbimportedflag% and
                                            ' %ordersidname% placeholders are filled with the
                                            ' configured table and column names after FillFlagSQL.
                                            ' The whole statement is then escaped so that it
                                            ' survives as one query value.
                                            ss3 = ss3 & ws & "action=ExecSQL&SQL=" & Uri.EscapeDataString(Replace(Replace(Replace(sss, "%ordertable%", DBTabNameOrders), "%qbimportedflag%", DBNameQBImportedFlag), "%ordersidname%", DBNameOrderID))

                                            Call fnDebug("Do Common SQL Web Exec =" & ss3, 5, False, True, True, False, False, 100000, 10000000)

                                            ' The first failing segment ends the function with
                                            ' False, and no later segments are sent.
                                            If WebSQLExec(ss3, RowsAffectedB, wStatusMsg, sSql) = False Then
                                                Msg = "Failure during exectution of Trans OK SQL=" & sss
                                                pOutReason = Msg
                                                GoTo ErrExit
                                            End If

                                            ' Only positive counts are added, so the total checked
                                            ' below covers all segments sent for this order.
                                            If RowsAffectedB > 0 Then ODBCm.iAffectedRows = ODBCm.iAffectedRows + RowsAffectedB
                                        End If
                                    Next
                                    WhereAt = "DTB - after Trans OK 222 " & ODBCm.iAffectedRows

                                    ' A total above 1 raises a dialog. A total below 1 only
                                    ' records the message in pOutReason.
                                    If My.Forms.frmMain.chkRowsAffected.Checked = True AndAlso ODBCm.iAffectedRows <> 1 Then
                                        'errors if >1
                                        If ODBCm.iAffectedRows < 1 Then
                                            Msg = "OrderID (" & OrderIDStr & ") was not updated " & ODBCm.iAffectedRows
                                        ElseIf ODBCm.iAffectedRows > 1 Then
                                            Msg = "More that 1 affected row on OrderID (" & OrderIDStr & ") Affected=" & ODBCm.iAffectedRows
                                            Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                                        End If
                                        pOutReason = Msg
                                    End If
                                End If 'V>-1
                            End If   'OrderIDStr = 
                        End If    'chkSQLTransOK(ThisStoreNdx).Checked = True

                        If FormWebDownload.chkSQLTransErr(ThisStoreNdx).Checked Then
                            WhereAt = "DTB - after Trans Err 111"
                            sss = OrderIDStr

                            sss = FillFlagSQL(SQLStringTransErr)
                            If MyTesting Then sss = Replace(sss, "sysdate", "'" & Today & "'")

                            ss3 = My.Forms.frmMain.txtBaseURL(ThisStoreNdx).Text & My.Forms.frmMain.txtCartPath(ThisStoreNdx).Text
                            ws = "?"
                            If InStr(ss3, "?") > 0 Then ws = "&"
                            ' Same URL build as for Trans OK, applied to the single Trans Err
                            ' template.
                            ss3 = ss3 & ws & "action=ExecSQL&SQL=" & Uri.EscapeDataString(Replace(Replace(Replace(sss, "%ordertable%", DBTabNameOrders), "%qbimportedflag%", DBNameQBImportedFlag), "%ordersidname%", DBNameOrderID))

                            ' Here the web call writes its count directly into
                            ' ODBCm.iAffectedRows.
                            If WebSQLExec(ss3, ODBCm.iAffectedRows, wStatusMsg, sSql) = False Then
                                Msg = "Failure during exectution of Trans Err SQL=" & sss
                                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                                pOutReason = Msg
                                GoTo ErrExit
                            End If

                            ' Only a count below 1 warns here. A count above 1 passes silently,
                            ' and neither case changes the result.
                            If ODBCm.iAffectedRows < 1 And My.Forms.frmMain.chkRowsAffected.Checked Then ' There should be only 1 affected row
                                Msg = "OrderID (" & OrderIDStr & ") was not updated " & ODBCm.iAffectedRows
                                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & OrderIDStr & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                            End If

                        End If '    chkSQLTransErr(ThisStoreNdx).Checked = True Then

                    End If
                End If   ' each store type
            End If

' Every branch that falls through gets True, including failures where the user chose to continue
' instead of cancelling.
L0:         DoCommonSQLExecFlagOn = True
        End If

' Exits reached by GoTo keep the result as it stands, which is False unless a path set True above.
ErrExit:

        ' Logs the result and the reason for every exit that passes through here.
        Call fnDebug("Do Common SQL Exec Flag On Exit " & DoCommonSQLExecFlagOn & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

DoCommonSQLExecFlagOnErr:
        ' The message includes WhereAt, so the report shows the last step reached before the
        ' runtime error.
        Ern = Err.Number
        Erd = Err.Description

        Msg = "Do Common SQL Exec Err=" & Ern & " " & Erd & " " & WhereAt
        If MyTesting Then Stop
        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        ' Handler exits report CRITICAL and always return False.
        Return tbStatus

    End Function

    ''' <summary>
    ''' Fills the flag placeholders, which are case-sensitive: %TrnsNo% with sDocNum, %OrderID% with
    ''' the order ID, and %CurrDate% with CurrDateYYYYMMYY.
    ''' </summary>
    Private Function FillFlagSQL(pTemplate As String) As String
        ' Single quotes are doubled so the ID can sit inside an SQL string literal. For example,
        ' OrderIDStr O'B1 in "WHERE ID='%OrderID%'" gives "WHERE ID='O''B1'". Appending "" turns
        ' Nothing into an empty string.
        Dim orderLiteral As String = Replace(OrderIDStr & "", "'", "''")
        Return Replace(Replace(Replace(pTemplate, "%TrnsNo%", sDocNum), "%OrderID%", orderLiteral), "%CurrDate%", CurrDateYYYYMMYY)
    End Function


End Module
