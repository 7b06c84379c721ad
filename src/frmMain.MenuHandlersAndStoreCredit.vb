Imports VelmeLor.CommonM
Imports VelmeLor.QBPOSCommon
Imports VelmeLor.ExcelHelperClass
Imports VelmeLor.aaaBase
Imports VelmeLor.ErrorLogHandling
Imports VelmeLor.CommonHeadingsM
Imports VelmeLor.OSCommon
Imports System.IO
Imports System.Net.Mail
Imports VelmeLor.SharedSiteCodeM
Imports Interop.qbposfc4
Imports System.ComponentModel
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Status-bar labels addressed by index in UpdateStatus: 0 total failures, 2 count from
    ''' TheCountsAR(0), 3 failed line items, 4 order total for this run, 7 last order, 9 current
    ''' interface, 10 line items added; 5 and 6 are blanked.
    ''' </summary>
    Public lblStatus As List(Of Label)
    ''' <summary>
    ''' Option lists that MakeCtlsSame aligns with the list at index 0 through MakeLstOptsSameAs0.
    ''' </summary>
    Public lstFTPOptions As List(Of CheckedListBox)

    ''' <summary>
    ''' Loads the Associate lookup/replace table when the box is checked and empties it when
    ''' unchecked. The table is held in the shared RepAssociateFndAR/RepAssociateAR arrays, with
    ''' RepAssociateNdx as the entry count, so a count of zero means nothing is loaded.
    ''' </summary>
    Private Sub chkReplaceAssociate_Click(sender As System.Object, e As System.EventArgs) Handles chkReplaceAssociate.Click
        '-----------------------------------------------------------------------------
        Static InChkReplaceAssociate As Boolean
        On Error GoTo chkReplaceAssociateErr
        If Not MainComplete Then Exit Sub   'Main form not loaded yet
        ' The static flag blocks re-entry, because setting Checked = False below raises the Click
        ' event again while this call is still running.
        If InChkReplaceAssociate Then Exit Sub
        InChkReplaceAssociate = True
        If chkReplaceAssociate.Checked Then
            ' Loads only when the table is empty, so re-checking the box after a load keeps the
            ' table already in memory instead of reading the file again.
            If RepAssociateNdx = 0 Then
                ' GetReplFile fills the find and replace arrays and sets the count through ByRef
                ' arguments. On failure, retB separates a user stop (2) from a load error.
                If Not GetReplFile("Associate", RepAssociateFndAR, RepAssociateAR, RepAssociateNdx, 0, Nothing, Nothing,
                                   RepAssociateFFn, Nothing, "", Nothing, -3, "") Then
                    If retB = 2 Then    'User stop ..leave un-checked
                        chkReplaceAssociate.Checked = False
                    Else
                        MsgBox("Failed to load table")
                        lblMsg.Text = "Failed to load table"
                        lblMsg.Refresh()
                    End If
                Else
                    ' Example: 1234 entries are shown as "Table Loaded count=1,234".
                    lblMsg.Text = "Table Loaded count" & "=" & Format(RepAssociateNdx, "#,###,##0")
                    lblMsg.Refresh()
                End If
            End If
        Else
            If Not chkReplaceAssociate.Checked Then    'Give choice...
                If RepAssociateNdx > 0 Then
                    RepAssociateNdx = 0
                    ' ReDim to size zero leaves each array with one empty slot at index 0 and
                    ' drops every loaded pair, matching the count reset above.
                    ReDim RepAssociateFndAR(RepAssociateNdx)
                    ReDim RepAssociateAR(RepAssociateNdx)
                    lblMsg.Text = "Associate Rep table cleared"
                    lblMsg.Refresh()
                End If
            End If
        End If
        InChkReplaceAssociate = False
        Exit Sub
chkReplaceAssociateErr:
        ' When MyTesting is set, the handler stops in the debugger and retries the failing line.
        ' Otherwise the error is logged at level 5 and shown in lblMsg.
        Ern = Err.Number : Erd = Err.Description : Msg = "chk Replace Associate check state err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L) : lblMsg.Text = Msg
    End Sub

    ''' <summary>
    ''' Same flow as the Associate handler, working on the Cashier arrays
    ''' RepCashierFndAR/RepCashierAR and the count RepCashierNdx.
    ''' </summary>
    Private Sub chkReplaceCashier_Click(sender As System.Object, e As System.EventArgs) Handles chkReplaceCashier.Click
        '--------------------------------------------------------------------------
        Static InChkReplaceCashier As Boolean
        On Error GoTo chkReplaceCashierErr
        If Not MainComplete Then Exit Sub   'Main form not loaded yet
        If InChkReplaceCashier Then Exit Sub
        InChkReplaceCashier = True
        If chkReplaceCashier.Checked Then
            If RepCashierNdx = 0 Then
                If Not GetReplFile("Cashier", RepCashierFndAR, RepCashierAR, RepCashierNdx, 0, Nothing, Nothing,
                                   RepCashierFFn, Nothing, "", Nothing, -3, "") Then
                    If retB = 2 Then    'User stop ..leave un-checked
                        chkReplaceCashier.Checked = False
                    Else
                        MsgBox("Failed to load table")
                        lblMsg.Text = "Failed to load table"
                        lblMsg.Refresh()
                    End If
                Else
                    lblMsg.Text = "Table Loaded count" & "=" & Format(RepCashierNdx, "#,###,##0")
                    lblMsg.Refresh()
                End If
            End If
        Else
            If Not chkReplaceCashier.Checked Then    'Give choice...
                If RepCashierNdx > 0 Then
                    RepCashierNdx = 0
                    ReDim RepCashierFndAR(RepCashierNdx)
                    ReDim RepCashierAR(RepCashierNdx)
                    lblMsg.Text = "Cashier Rep table cleared"
                    lblMsg.Refresh()
                End If
            End If
        End If
        InChkReplaceCashier = False
        Exit Sub
chkReplaceCashierErr:
        Ern = Err.Number : Erd = Err.Description : Msg = "chk Replace Cashier check state err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L) : lblMsg.Text = Msg
    End Sub


    ''' <summary>
    ''' CloseErrLog releases the combined error/transaction log. The message tells the user it
    ''' reopens on the next write.
    ''' </summary>
    Private Sub CloseErrTransLogsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseErrTransLogsToolStripMenuItem.Click
        CloseErrLog()
        MsgBox("Err/Trans log closed. It will automatically re-open when needed")
    End Sub

    ''' <summary>
    ''' CartDefaultsShow returns False with a reason in sMsg, which is then shown. On success lblMsg
    ''' is left unchanged.
    ''' </summary>
    Private Sub CarteCommerceDefaultsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CarteCommerceDefaultsToolStripMenuItem.Click

        Dim sMsg As String = ""

        If Not CartDefaultsShow(sMsg) Then lblMsg.Text = sMsg

    End Sub

    Private Sub ByStoreToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ByStoreToolStripMenuItem.Click
        '------------------------------------------------------------------------------------------
        If FormStoreControls.Visible Then
            FormStoreControls.BringToFront()
        Else
            ' If the store-controls window is not open, it is shown modally, and only when
            ' Logical_Form_Load succeeds.
            If FormStoreControls.Logical_Form_Load(Nothing, -3, "") Then FormStoreControls.ShowDialog()
        End If
        lblMsg.Text = "QBPOS Transaction can by controlled per interface on the is in the Import into QB as: for each Interface "
    End Sub
    Private Sub DefaultToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DefaultToolStripMenuItem.Click
        ' Sends the user to the Import As frame on the first tab, where the default transaction
        ' type is set.
        lblMsg.Text = "Default Transaction is in the Import into QB as: " : lblMsg.Refresh() : SSTab1.SelectTab(0) : fraImportAs.Focus()
    End Sub


    ''' <summary>
    ''' Opens the mapping file of one interface. The user names the interface by number or by its
    ''' text in cboStoreCurrent, ThisStoreNdx becomes its index, and GetMapName supplies the path
    ''' that is then opened.
    ''' </summary>
    Private Sub MapFileToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MapFileToolStripMenuItem.Click
        '-------------------------------------------------------------------------------------------
        '-----------------------------------------------------------------------------
        'Open a CONS UPC/ID BY store MAP file
        '11-08-09
        'Output:  Fn = full path filename of the current mnap ElseIf did not user cancel and was opened
        Dim i As Integer = 0, sCurrentValue As String = "", Fn As String = "", sPath As String = "", OldStoreNdx As Short = ThisStoreNdx
        ' -99 marks that no interface was chosen. If ThisStoreNdx is below 0 at the check below (a
        ' typed 0 or negative number also leaves it there), nothing is opened and it gets back its
        ' value from before, for example when the combo is empty or the typed name matches no item.
        ThisStoreNdx = -99
        If cboStoreCurrent.Items.Count > 1 Then
            ' An empty answer, which includes pressing Cancel on the InputBox, ends the handler (ThisStoreNdx as before).
            sCurrentValue = InputBox("Enter the Interface Name or number ", , cboStoreCurrent.Text) : If sCurrentValue = "" Then ThisStoreNdx = OldStoreNdx : Exit Sub
            i = Val(sCurrentValue)          'If stinrg then will be zero
            ' A number is taken as a one-based position, 1 to the item count. With 4 items, typing 2
            ' gives ThisStoreNdx = 1.
            If IsNumeric(sCurrentValue) AndAlso i <= cboStoreCurrent.Items.Count Then
                'Ok
                sCurrentValue = cboStoreCurrent.Text
                ThisStoreNdx = i - 1S
            Else
                ' Any other entry is matched against each item ignoring case, and the first match
                ' sets the index.
                For i = 0 To cboStoreCurrent.Items.Count - 1S
                    If sCurrentValue.ToUpper = cboStoreCurrent.Items.Item(i).ToString.ToUpper Then
                        sCurrentValue = cboStoreCurrent.Text
                        ThisStoreNdx = CInt(i)
                        Exit For
                    End If
                Next
            End If
        ElseIf cboStoreCurrent.Items.Count = 1 Then
            ' With a single interface there is no prompt and index 0 is used.
            sCurrentValue = cboStoreCurrent.Text
            ThisStoreNdx = 0S
        End If
        i = i
        If ThisStoreNdx > -1S Then
            'Assume good
            cboStoreCurrent.SelectedIndex = ThisStoreNdx
            If Not GetMapName(sPath, Fn) Then Exit Sub  'O
            ' ShellExecute opens the map with the program linked to its file type. A return of 0
            ' sends it to Notepad instead, with the path quoted so spaces in it survive.
            retB = ShellExecute(0, Nothing, sPath, Nothing, AaaTeXEXEPath, 1) 'open the Mapping document
            If retB = 0 Then
                sCurrentValue = "NotePad """ & sPath & """"
                retB = Shell(sCurrentValue, AppWinStyle.NormalFocus)
                lblMsg.Text = "Map best viewed with a spreadsheet program like Excel since it is a tab delimited file but notepad used here "
            End If
        Else
            ThisStoreNdx = OldStoreNdx
        End If
    End Sub

    Private Sub fraReplace_Enter(sender As System.Object, e As System.EventArgs) Handles fraReplace.Enter

    End Sub

    Private Sub MappingViaLookupReplaceToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MappingViaLookupReplaceToolStripMenuItem.Click
        '-------------------------------------------------------------------------------------------
        lblMsg.Text = "Mapping via Lookup/Replace (REP) is controlled on the Advanced Settings tag under Lookup ANDALSO Replace "
        ' Switches to the Advanced tab and focuses the Lookup/Replace frame, so the user lands on
        ' those settings.
        SSTab1.SelectTab(_SSTab1_TabPageAdvanced) : fraReplace.Focus()
    End Sub

    Private Sub DefaultsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DefaultsToolStripMenuItem.Click

        Dim sMsg As String = ""
        ' Same handling as the Cart defaults menu item.
        If Not CartDefaultsShow(sMsg) Then lblMsg.Text = sMsg
    End Sub

    Private Sub GetIPToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles GetIPToolStripMenuItem1.Click
        GetIPNo()
    End Sub

    ''' <summary>
    ''' Reads the IP number held in ThisWorkStationsIPNo and copies it to the clipboard unless
    ''' clipboard use is disabled or the value is empty. It then shows the number in lblMsg and a
    ''' message box, and returns the trimmed value.
    ''' </summary>
    Private Function GetIPNo() As String
        '------------------------------------------------------------------------------
        'Purpose:   Get the IP number of this workstation
        'Input  :   none
        'Output :   returns IP number or ""
        'Aded 04/06/2017
        Dim sMsg As String = "", sIPNo As String = Trim(ThisWorkStationsIPNo)
        If aaaBase.bClipBoardDisabled = False AndAlso ThisWorkStationsIPNo <> "" Then
            sMsg = "IP# not put into the clipboard for Pasting "
            Clipboard.Clear() : Clipboard.SetText(ThisWorkStationsIPNo)
        End If
        lblMsg.Text = "Your IP# is " & ThisWorkStationsIPNo & vbCrLf & "You can get it from the Xtra Settings screen/Control tab, the About screen or go to www.vendor.example/get_ip.php ANDALSO there are others methods "
        MsgBox(lblMsg.Text)

        Return sIPNo

    End Function

    Private Sub GetIPToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GetIPToolStripMenuItem.Click
        GetIPNo()
    End Sub

    Private Sub ListIdLookupsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ListIdLookupsToolStripMenuItem.Click

        If frmListIDDisplay.Visible Then
            frmListIDDisplay.BringToFront()
        Else
            ' The list form is shown modeless, so a second click on this item only brings it to
            ' the front.
            frmListIDDisplay.Show()
        End If

    End Sub

    Private Sub GetIPToolStripMenuItem2_Click(sender As System.Object, e As System.EventArgs) Handles GetIPToolStripMenuItem2.Click
        GetIPNo()
    End Sub

    Private Sub ListIdLookupsToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ListIdLookupsToolStripMenuItem1.Click

        If frmListIDDisplay.Visible Then
            frmListIDDisplay.BringToFront()
        Else
            frmListIDDisplay.Show()
        End If

    End Sub

    Private Sub cmdRefresh_Click(sender As System.Object, e As System.EventArgs) Handles cmdRefresh.Click

        ' With Resume Next, an error from a bad pattern or a missing folder is ignored and the
        ' handler simply ends.
        On Error Resume Next
        filXLS.Pattern = txtPattern.Text
        filXLS.Refresh()

    End Sub

    ''' <summary>
    ''' Applies customer store credit to the sales receipt being built. The credit is taken from the
    ''' customer's balance, capped to that balance and to the order total, and added as a tender of
    ''' type 6 on pAddObj. The caller then reduces its other tenders by pOutReduceTenderBy.
    ''' </summary>
    Private Function DoStoreCredit(pCustomerRet As ICustomerRet, pCreditAmtStr As String, pAddObj As ISalesReceiptAdd,
                          ByRef pOutReduceTenderBy As Decimal, Optional ByRef pOutReason As String = "") As Boolean
        '----------------------------------------------------------------------------------------------------------------------------------------------------------------------------
        'Do a Store Credit if  < amt or credit available
        'Input pCustomerRet is query for the customer in question
        'Input pCreditAmtStr = amount from the Item SKU or amount here
        'Input pAddObj = current AddSalesReceipt object
        'Input-Output: pOutReduceTenderBy = Reduce the Tender by this amt
        'Output: pOutReason = reason if not ok or "" if no response, warning msg if not in completed tenders
        'Return: true=ok or who knows, false if not

        Dim bRet As Boolean, dCstmrCreditBalAmt As Double, dCreditAmt As Double = Val(pCreditAmtStr)
        Dim sMsg As String = ""

        On Error GoTo DoStoreCreditErr

        ' Outputs are reset first so that every exit path reports a defined value.
        pOutReason = "" : pOutReduceTenderBy = 0.0

        ' A missing or zero amount jumps straight to the log and returns False without prompting
        ' the user.
        If pCreditAmtStr = "" OrElse dCreditAmt = 0.0 Then
            pOutReason = "no or invalid credit amt " & pCreditAmtStr & " Customer=" & TheName & " Order=" & OrderIDStr : GoTo DoStoreCreditLog
        End If

        ' When thisPV is below 8, store credit is rejected with a reason, and the exit block shows
        ' that reason to the user.
        If thisPV < 8 Then pOutReason = "Store Credits not supported in this edition. Platinum edition required " : GoTo DoStoreCreditExit
        If pCustomerRet Is Nothing Then pOutReason = "No Customer info (Return is nothing) " : GoTo DoStoreCreditExit

        If pCreditAmtStr = "" OrElse Not IsNumeric(pCreditAmtStr) Then pOutReason = "Invalid credit amt " & pCreditAmtStr : GoTo DoStoreCreditExit

        ' The negation below turns a credit into a positive available amount: a balance of -50.00
        ' becomes 50.00, and any charge balance becomes zero or less.
        QBPOSGetVal(pCustomerRet.AccountBalance, dCstmrCreditBalAmt, False, False)
        ' pCustomerRet.AccountBalance.getAsCurrency Money Type ..+ is charge ANDALSO - is credit
        dCstmrCreditBalAmt = -dCstmrCreditBalAmt

        ' Worked case: available credit 50, requested 80, order total 30. The second branch warns
        ' and caps the credit to 50, the order-total check then caps it to 30, so 30 is tendered
        ' and returned in pOutReduceTenderBy. With no credit available the first branch warns and
        ' leaves no credit to tender.
        If dCstmrCreditBalAmt <= 0.0 Then
            sMsg = "Customer  (" & TheName & ") does not have a credit balance for Store Credit=" & dCreditAmt & " Customer Bal=" & dCstmrCreditBalAmt & " Order=" & OrderIDStr : dCreditAmt = 0.0
        ElseIf dCreditAmt > dCstmrCreditBalAmt Then
            sMsg = "Customer (" & TheName & ") does not have enough credit for store credit, Customer Bal=" & dCstmrCreditBalAmt & " Store Credit=" & dCreditAmt & " Order=" & OrderIDStr : dCreditAmt = dCstmrCreditBalAmt
        End If

        ' This cap runs whether or not a warning was set above, so from here on dCreditAmt never
        ' exceeds dTotalOrderAmt.
        If dCreditAmt > dTotalOrderAmt Then
            sMsg &= vbCrLf & vbCrLf & "Total order amount (" & Format(dTotalOrderAmt, FormatAmt) & ") < Store Credit (" & Format(dCreditAmt, FormatAmt) & ") total order amount used " & " Order=" & OrderIDStr
            dCreditAmt = dTotalOrderAmt
        End If
        ' StoreCreditDbl is a shared field that holds the amount actually applied.
        StoreCreditDbl = dCreditAmt

        ' Only a successful AddToTender sets pOutReduceTenderBy. A warning from sMsg still becomes
        ' pOutReason, which triggers the prompt below.
        If Not AddToTender(pAddObj, dCreditAmt, CType(6, ENTenderType), True, pOutReason) Then pOutReason = "Failed to add store credit to tender " & sMsg Else pOutReason = sMsg : pOutReduceTenderBy = dCreditAmt 'Can reduce tender by this amt

        bRet = True

DoStoreCreditExit:

        ' The user is prompted on any failure or warning. A stop choice (retB 2) changes the
        ' result to False, while continuing keeps True and leaves the warning in pOutReason.
        If Not bRet OrElse pOutReason <> "" Then
            DoErrorsNoReturnCancelStop(pOutReason, "WARNING" & vbTab & InCnt & vbTab & TheName & vbTab & pOutReason,
                                       "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel,
                                       MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Cancel Then bRet = False
        End If

DoStoreCreditLog:

        ' Every path that does not hit a runtime error ends here, logging the result, the customer
        ' balance and the tender reduction at level 5.
        fnDebug("Do Store Credit Exit " & bRet & " " & pOutReason & " CreditAmt=" & pCreditAmtStr & " cust=" & TheName & " CustBal=" & dCstmrCreditBalAmt & " Reduce Tender=" & pOutReduceTenderBy, 5,
                False, True, True, False, False, 100000, 10000000L)

        Return bRet

DoStoreCreditErr:
        ' A runtime error is reported with a Yes/No prompt, its message is returned in pOutReason,
        ' and the function returns False.
        Ern = Err.Number : Erd = Err.Description : Msg = "Do Store Credit Err=" & Ern & " " & Erd : If MyTesting Then Stop : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        pOutReason = Msg
        Return False
    End Function

    Private Sub txtNotInBalanceAutoAdjustMax_Validating(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles txtNotInBalanceAutoAdjustMax.Validating

        ' Trims first so that text made only of spaces counts as blank and passes. Any other
        ' non-numeric text cancels the focus change until the user corrects it.
        txtNotInBalanceAutoAdjustMax.Text = Trim(txtNotInBalanceAutoAdjustMax.Text)

        If txtNotInBalanceAutoAdjustMax.Text <> "" Then
            If Not IsNumeric(txtNotInBalanceAutoAdjustMax.Text) Then
                e.Cancel = True : MsgBox("Invalid numerics")
            End If
        End If
    End Sub

    Private Sub CloseErrLogsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles CloseErrLogsToolStripMenuItem.Click

        If Not ErrLogOpened Then
            lblMsg.Text = "Err logs already closed"
        Else
            lblMsg.Text = "Err logs closed "
            ' The closing note is written to the log before CloseErrLog, so it goes into the file
            ' being closed.
            WriteLog("INFO" & vbTab & vbTab & vbTab & lblMsg.Text, True, "", "", "", "", "", "") : CloseErrLog()
        End If

    End Sub

    Private Sub mnuNewDebugLog_Click(sender As System.Object, e As System.EventArgs) Handles mnuNewDebugLog.Click
        '--------------------------------------------------------------------------------
        Dim sMsg As String = ""

        ' Val gives 0 for blank or non-numeric text in the settings box.
        DebugLevel = Val(FormSettingsBase.txtDebugLevel.Text)

        'close
        sMsg = "Menu New Debug log " : fnDebug(sMsg, 5, False, True, True, False, True, 100000, 10000000L)   'Close

        'open
        sMsg = "Using new debug log " : fnDebug(sMsg, 5, False, True, True, False, False, 100000, 10000000L)

        ' The first fnDebug call above passes True as its seventh argument and the second passes
        ' False. TheDebugFFN then names the file now in use.
        MsgBox("Now using new debug log " & TheDebugFFN)
    End Sub

    Private Sub TroubleShootingToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TroubleShootingToolStripMenuItem.Click

        Dim DloadURL As String = "https://www.vendor.example/Downloads/TroubleShooting.exe"
        ' Only a Yes answer continues; No does nothing.
        retB = MsgBox("Download LorveTor's TroubleShooting program to gather troubleshooting files?" & vbCrLf & vbCrLf & DloadURL, vbYesNo)

        If retB = vbYes Then
            ' The error log is closed before the download so its file is not held open while
            ' troubleshooting files are gathered.
            CloseErrLog()
            MsgBox("Please Download, run and follow the directions by the numbers." & vbCrLf &
                   "Please make sure the date/time range covers the date/times in question")
            retB = ShellExecute(0, Nothing, DloadURL, Nothing, LorveTorPath, 1)
        End If

    End Sub


    ''' <summary>
    ''' Copies the run counters from the shared TheCountsAR array, the run order total and the last
    ''' order into the status labels. It works through FormMain rather than Me, so it updates that
    ''' instance whichever form calls it.
    ''' </summary>
    Public Sub UpdateStatus()
        '--------------------------------------------
        On Error GoTo UpdateStatusErr
        With FormMain
            .lblStatus.Item(2S).Text = Format(TheCountsAR(0), "#,##0")
            .lblStatus.Item(9S).Text = .cboStoreCurrent.Text
            '----------------------------------------------------
            '11-18-08 Add update date to status bar
            .lblStatus.Item(0S).Text = VB6.Format(TheCountsAR(12), "#,##0")   'Total if failures
            .lblStatus.Item(5S).Text = ""
            .lblStatus.Item(6S).Text = ""
            .lblStatus.Item(4S).Text = VB6.Format(dTotalOrderAmtThisRun, "$#,##0.00")     'Total of orders
            .lblStatus.Item(10S).Text = CStr(TheCountsAR(10)) 'Line Item added count
            .lblStatus.Item(3S).Text = CStr(TheCountsAR(5)) 'Failed Line Item count
            .lblStatus.Item(7S).Text = sLastOrder
        End With

        Exit Sub

UpdateStatusErr:
        Ern = Err.Number : Erd = Err.Description : Msg = "Update Statuse Err=" & Ern & " hex(" & Hex(Ern) & ") " & Erd : If MyTesting Then Stop : Resume
        ' Errors 438 and 1030 skip the label that failed and carry on with the next one. Any other
        ' error is logged and prompted, and it ends the update.
        If Ern = 438 OrElse Ern = 1030 Then Resume Next  '438 using xl
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000L)
        DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Sub

    Private Sub mnuStoreToSites_Click(sender As System.Object, e As System.EventArgs) Handles mnuStoreToSites.Click

        ' Exits quietly when no inventory-sites form instance exists.
        If FormInventorySites Is Nothing Then Exit Sub
        If FormInventorySites.Visible = True Then
            FormInventorySites.BringToFront()
        Else
            FormInventorySites.ShowDialog()
        End If

    End Sub

    Private Sub mnuPOSStoresToSites_Click(sender As System.Object, e As System.EventArgs) Handles mnuPOSStoresToSites.Click

        If frmQBPOSStoresToSites.Visible = True Then
            frmQBPOSStoresToSites.BringToFront()
        Else
            frmQBPOSStoresToSites.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Makes grouped controls agree with their first member: the frames in fraBase and the option
    ''' lists in lstFTPOptions are aligned with index 0. Returns True with any messages in
    ''' pOutReason, or False after reporting an exception.
    ''' </summary>
    Private Function MakeCtlsSame(Optional ByRef pOutReason As String = "") As Boolean
        '-----------------------------------------------------------------------------
        Dim sMsg As String = ""
        retB = 0 : pOutReason = ""


        Try
            retB = 0 : pOutReason = ""

            'Fix the Startup Options check/uncheck combos to: (value 1) when check the first all check all the rest uncheck allexcept WHEN theY have EXPED ETc 1QBI-106 
            MakeFrameSameAs0(fraBase, pOutReason)

            ' The list message is added after a line break, so pOutReason can begin with a blank
            ' line when the frame step gave no message.
            MakeLstOptsSameAs0(lstFTPOptions, sMsg) : pOutReason &= vbCrLf & sMsg
            'Return value of the function
            Return True
        Catch ex As Exception
            ' The Catch block has no Return, so after reporting, the function ends with its
            ' default value, False.
            pOutReason = "Make Ctls Same Err=" & Err.Number & " " & ex.Message : If ex.InnerException IsNot Nothing Then pOutReason &= " " & ex.InnerException.Message
            If MyTesting Then Stop
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo,
                        MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End Try
    End Function

End Class '---------------------------------------------------------------------
