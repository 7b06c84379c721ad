Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LineAdd first works out the item's list ID, then checks bStop, then seeds sLastOrder and
    ''' picks the document number, and last adds a header and one line for the template that is
    ''' selected. It returns True when the chosen path succeeds, when no template path applies, or
    ''' when no list ID can be found. It returns False when a header or line sub fails (that sub
    ''' fills pOutReason), when bStop is set (retB = 2), or when an exception is caught and
    ''' reported.
    ''' </summary>
    Function LineAdd(ByRef pName As String, Optional ByRef pDate As String = "", Optional ByVal pItem As String = "", Optional ByRef pQty As String = "", Optional ByRef pPrice As String = "", Optional ByRef pAmt As String = "", Optional ByRef pDesc As String = "", Optional ByRef pDoTax As Boolean = True, Optional ByRef pShipMethod As String = "", Optional ByRef pTemplate As String = "", Optional ByRef pRep As String = "", Optional ByRef pClass As String = "", Optional ByRef pClassListID As String = "", Optional ByRef pPending As String = "", Optional ByRef pGroup As Boolean = False, Optional ByRef pServiceDate As String = "", Optional ByRef pPONum As String = "", Optional ByRef pMemo As String = "", Optional ByRef pARAccnt As String = "", Optional ByRef pListID As String = "", Optional ByRef pRefNo As String = "", Optional pItemListID As String = "", Optional pAddToTender As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim cResult As Boolean
        Dim itemListID As String
        Dim j As Integer
        Dim K As Integer
        Dim listno As Integer
        Dim m As Integer
        Dim uNo As Integer
        Dim d As Object
        Dim sPrevListID As String
        Dim sPrevItemNo As String
        Dim sx As String = ""
        Dim sxx As String = "" 'txt custom field 2 for use in display logs
        Dim sNewDocNo As String
        Dim L As Long
        Dim n As Integer
        Dim bNewDR As Boolean
        Dim ItemRet As Interop.qbposfc4.IItemInventoryRet
        Dim ItemType As Interop.qbposfc4.ENItemType

        ' retB is cleared on every call, so a caller sees 2 only when this call stopped on bStop.
        retB = 0
        pOutReason = ""

        Try

            'should we do Line Add of item
            itemListID = ThisItemListID
            ' A list ID passed in pItemListID takes priority over the module-level ThisItemListID.
            If pItemListID <> "" Then itemListID = pItemListID
            If itemListID = "" Then ' better be a no charge
                ' A non-negative ThisItemNdx means an item row is already selected in the cached
                ' arrays; ItemXListIDAR holds list IDs by that index.
                If ThisItemNdx > -1 Then
                    ThisItemListID = ItemXListIDAR(ThisItemNdx)
                    itemListID = ThisItemListID
                Else
                    ThisItemNdx = -221
                    ' GetThisItemNdx searches the cached arrays by pItem, using the size and
                    ' attribute naming options. A negative result means the item is not cached, so
                    ' the POS item query below is the fallback.
                    ThisItemNdx = GetThisItemNdx(pItem, UseTheSizeForItemName, UseTheAttributeForItemName, False, False, Nothing, "", True, -4, "")
                    If ThisItemNdx < 0 Then
                        ' On success the query returns the found item's list ID in sx, and ItemRet
                        ' and ItemType describe the item. On failure pOutReason is set by the
                        ' query and itemListID stays blank.
                        If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", "", False, True, 100,
                                                 ItemRet, Nothing, ItemType, sx, Nothing, False, False, -9999, True, pItem, 0, 2,
                                                 UseTheAttributeForItemName, UseTheSizeForItemName, -4, "", DepartmentListID, "0", "",
                                                 "", "", "", "", "", "", "", False, Nothing, pOutReason) Then
                            K = K
                        Else
                            ' The queried ID goes to both the module-level ListID and the local
                            ' itemListID used for the line.
                            ListID = sx
                            itemListID = sx
                            ' The item is added to the arrays and collection so later lines can
                            ' find it through GetThisItemNdx. A failure here does not stop the
                            ' line, because itemListID already holds the ID.
                            If Not AddItemToARandCollection(pItem, ItemRet, ItemType, -4, True, Nothing, "", pOutReason) Then
                                K = K
                            End If
                        End If
                    Else
                        ThisItemListID = ItemXListIDAR(ThisItemNdx)
                        itemListID = ThisItemListID
                    End If
                End If
                If itemListID = "" Then
                    ' If every lookup leaves the ID blank, the event is logged and the function
                    ' returns True without touching any document, so the caller goes on to the
                    ' next line.
                    fnDebug("Line Add - m Item list ID is blank", 5, False, True, True, False, False, 100000, 10000000)
                    cResult = True
                    Exit Try
                End If
            End If

            sxx = ""

            'Do bStop logic before Order No but after the Receipt no building
            If bStop Then ' logic that needs to be done before posing data  ' this is the start of loop to process more invoices, docs, employee customers, fin xx
                ' The stop request is honoured only after the item has been resolved and before
                ' any document number or header is built. retB = 2 tells the caller to leave the
                ' current document loop, and the function returns False.
                bStopIgnore = True
                retB = 2 ' exit invoice, inventory adjustment or doc manager
                Exit Try
            End If

            'should we increment refno 
            If sLastOrder = "" Then

                ' Seeding runs only while sLastOrder is empty. A numeric field value is offset by
                ' RefNoBaseLng; for example, 1500 with RefNoBaseLng 100000 gives sLastOrder
                ' "101500" and DocNumWithPrefix = UseDocNumPrefix & "101500". A non-numeric value
                ' is kept as read and no prefix is built.
                GetFldIfThere(sLastOrder, pgmFDocNum, False, 0, False, Nothing, True) ' this is seed value that we used for 360 system
                If IsNumeric(sLastOrder) Then
                    L2 = Val(sLastOrder) + RefNoBaseLng
                    sLastOrder = CStr(L2)
                    DocNumWithPrefix = UseDocNumPrefix & sLastOrder
                End If
            End If


            'force docnum no when using popup by setting docnum to last height higher than abort number
            sxx = pRefNo

            ' The document number starts as pRefNo. A non-blank result from GetDocNum replaces it,
            ' and that value goes into the header as the reference number.
            sNewDocNo = GetDocNum(False)
            If sNewDocNo <> "" Then
                sxx = sNewDocNo
            End If


            ' TrnsObj is cleared so that it only ever points at the document built by this call.
            ' It stays Nothing when the estimate or receipt-if-paid option is selected.
            TrnsObj = Nothing


            If optTempSalesReceiptIfPaid.Checked Then
                K = K
            ElseIf optTempSalesReceipt.Checked Then ' "SalesReceipt" Then
                ' Unlike the sales order path, a new receipt header is built on every call,
                ' carrying the doc number and the CFTrnsAR custom fields. If the header fails, the
                ' function exits with False.
                If Not SalesReceiptAddSubComHdr(pName, "", pShipMethod, pMemo, "", sxx, CFTrnsAR, pRep, UseSalesReceiptType, -1, pOutReason) Then
                    Exit Try
                End If
                TrnsObj = SalesReceiptAdd
                'add item
                If Not SalesReceiptLineAddSub(pName, pDate, pItem, pQty, pPrice, pAmt, pDesc, "", pDoTax, pShipMethod, pRep, pTemplate, pClass, pClassListID, "", "", pGroup, "", "", pListID, CFData1PerLineAR, pPending, pServiceDate, 0, itemListID, pAddToTender, pOutReason) Then
                    Exit Try
                End If
            ElseIf optTempSalesOrder.Checked Then
                Dim dd As Interop.qbposfc4.ENSalesOrderType

                dd = 0
                If optSalesOrderSubLayaway.Checked Then
                    dd = 1
                ElseIf optSalesOrderSubWorkOrder.Checked Then
                    dd = 2
                End If
                ' A header is created only when SalesOrderAdd is Nothing, so repeated calls append
                ' lines to the same sales order until SalesOrderAdd is cleared.
                If SalesOrderAdd Is Nothing Then
                    If Not SalesOrderAddSubComHdr(pName, pShipMethod, pMemo, pListID, sxx, CFTrnsAR, pRep, dd, pOutReason) Then 'was type 0
                        Exit Try
                    End If
                End If
                TrnsObj = SalesOrderAdd
                'add item
                If Not SalesOrderItemAddSub(pName, pDate, pItem, pQty, pPrice, pAmt, pDesc, pDoTax, pShipMethod, pRep, pTemplate, pClass, pClassListID, "", "", pGroup, pPONum, "", pListID, CFData1PerLineAR, itemListID, pOutReason) Then
                    Exit Try
                End If
            ElseIf optTempEstimate.Checked Then
            End If

            ' This is reached only after the selected template path succeeded, or when the
            ' selected template has no path here.
            cResult = True
        Catch ex As System.Exception
            ' The reason combines Err.Number, the exception message and any inner exception
            ' message. The same text is shown to the user and returned to the caller.
            pOutReason = "Line Add Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                System.Diagnostics.Debugger.Break()
            End If
            ' The error is logged as CRITICAL with InCntWorkingOn and TheName for context. cResult
            ' stays False.
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        End Try

        ' Every exit path is logged here, including the early success on a blank ID and the stop
        ' exit.
        fnDebug("Line Add Exit " & cResult & " " & pOutReason & " tender=" & pAddToTender, 5, False, True, True, False, False, 100000, 10000000)

        Return cResult
    End Function

    Private Sub unLoadOtherForms()
        On Error Resume Next

    End Sub

    ''' <summary>
    ''' Every helper form is hidden first. FormSettings is loaded for all editions, and further
    ''' forms load at thisPV thresholds 3, 5, 7 and 8. Most failed loads call CloseWmsg. Runtime
    ''' errors jump to L1. The function returns True only if it reaches the assignment after the
    ''' last edition block.
    ''' </summary>
    Private Function LoadOtherForms(Optional ByRef pOutReason As String = "") As Boolean
        '
        Dim CntLoaded As Integer
        Dim MsgLast As String

        On Error GoTo L1

        FormSettings.Visible = False
        frmPurchases.Visible = False
        FormSettingsBase.Visible = False
        frmImportResults.Visible = False
        frmNotFoundDialog.Visible = False
        FormStoreControls.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object frmStoresAdvanced.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        frmStoresAdvanced.Visible = False
        frmWebDownLoad.Visible = False
        frmCustomFlds.Visible = False
        frmWebDownLoad.Visible = False
        frmWebUpload.Visible = False
        frmQBPOSStoresToSites.Visible = False

        'MAIN ITEM forms


        'UPGRADE_WARNING: Couldn't resolve default property of object FormSettings. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        With FormSettings
            ' FormSettings must be loaded before the update check, because chkDontCheckUpdates is
            ' read from it on the next statement.
            If Not .Logical_Form_Load(Nothing, "") Then
                MsgLast = "Cannot start frm Settings "
                CloseWmsg(MsgLast)
            End If
        End With

        If Not FormSettings.chkDontCheckUpdates.Checked Then
            ' Errors from the update request are ignored, and the L1 handler is restored right
            ' after the call.
            On Error Resume Next ' when working in dev if an old set of EXE files is in bin/debug or bin/relase this will invoke those one - causing duplicate logs ECT.
            frmProductUpdate.ProductUpdateRequestVer("", False, "")
            On Error GoTo L1
        End If

        'MAIN ITEM forms
        If CommonM.thisPV >= 3 Then
            FormStoreControls.Hide()
            With FormStoreControls
                ' Unlike the other forms in this block, a failed FormStoreControls load is
                ' ignored.
                If Not .Logical_Form_Load(Nothing, -3, "") Then

                End If
            End With

            If Not frmWebRemote.Logical_Form_Load() Then
                MsgLast = "Cannot start frm Web Remote "
                CloseWmsg(MsgLast)
            End If

            If Not frmWebDownLoad.Logical_Form_Load(False) Then
                MsgLast = "Cannot start frm Web Download "
                CloseWmsg(MsgLast)
            End If
            B = FormWebDownload.Visible

            If Not frmCustomFlds.Logical_Form_Load() Then
                MsgLast = "Cannot start frm Custom Flds "
                CloseWmsg(MsgLast)
            End If
            ' PutCFIntoAR runs only after frmCustomFlds has loaded.
            Call PutCFIntoAR()
            frmStoresAdvanced.Hide()
            frmStoresAdvanced.Logical_Form_Load()

            If Not frmPurchases.Logical_Form_Load() Then
                MsgLast = "Cannot start frm Purchase "
                CloseWmsg(MsgLast)
            End If
        End If

        If CommonM.thisPV >= 5 Then
            'when in compiled build frmImportResults can't be empty - so invoke it - even though we don't display it until we need it
            'UPGRADE_WARNING: Couldn't resolve default property of object frmImportResults . Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            frmImportResults.Show()
            frmImportResults.Hide()
        End If


        'threads upload
        If CommonM.thisPV >= 7 Then
            With frmWebUpload
                ' The result of the upload form's load is not checked.
                If .Logical_Form_Load() Then
                End If
            End With
        End If


        If CommonM.thisPV >= 8 Then
            ' At this stage the linker's load status is only read, and the form is shown and
            ' hidden. Its Logical_Form_Load runs later, in LoadOtherFormsLast.
            B = frmChannelAdvisorLinker.CALinkerLoaded
            CntLoaded = frmChannelAdvisorLinker.CALinkerLoadCnt
            MsgLast = frmChannelAdvisorLinker.CALinkerLoadLast
            frmChannelAdvisorLinker.Show()
            frmChannelAdvisorLinker.Hide()
        End If

        If CommonM.thisPV >= 9 Then
        End If

        LoadOtherForms = True


L0:
        ' L0 is the shared exit. After an error the return value is still False, because the
        ' assignment of True was skipped.
        fnDebug("Load other Forms Exit " & LoadOtherForms & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
L1:
        ' With MyTesting on, the handler breaks into the debugger and retries the failing
        ' statement. Otherwise it reports the error and resumes at L0.
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Load Other Forms Err=" & Ern & " " & Erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        Resume L0
    End Function

    'frm Platform purchase control must be load last
    Private Function LoadOtherFormsLast(Optional ByRef pOutReason As String = "") As Boolean
        '
        Dim CntLoaded As Integer
        Dim MsgLast As String


        ' The success path returns True before reaching L0. Any runtime error lands in the L0
        ' handler, which reports it and leaves the function returning False.
        On Error GoTo L0

        pOutReason = ""


        If CommonM.thisPV >= 3 Then

        End If

        If CommonM.thisPV >= 5 Then

        End If

        If CommonM.thisPV >= 7 Then

        End If

        If CommonM.thisPV >= 8 Then
            B = frmChannelAdvisorLinker.CALinkerLoaded
            CntLoaded = frmChannelAdvisorLinker.CALinkerLoadCnt
            MsgLast = frmChannelAdvisorLinker.CALinkerLoadLast

            ' The channel linker form is hidden before its Logical_Form_Load, and the result of
            ' that load is ignored.
            frmChannelAdvisorLinker.Hide()

            If frmChannelAdvisorLinker.Logical_Form_Load() Then

            End If
        End If
        ' Errors are ignored only while the splash message is updated, then the L0 handler is
        ' restored.
        On Error Resume Next
        aaaBase.frmSplash.lblMsg.Text = "Loading Form POS Stores to Sites "
        aaaBase.frmSplash.lblMsg.Refresh()
        On Error GoTo L0

        ' A failed FormQBPOSStoresToSites load is only logged. The function still returns True.
        If Not FormQBPOSStoresToSites.Logical_Form_Load(pOutReason) Then
            L = L
            fnDebug("Load Other Forms frm inventory sites failed " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        End If

        If CommonM.thisPV >= 9 Then

        End If


        Return True

L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Other Forms Last Err=" & Ern & " " & Erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
    End Function
    ''' <summary>
    ''' FormSettingsBase.chkBypassItemQuery and txtTest are read into B2 and TestStr both before and
    ''' after Logical_Form_Load, so the later read holds the values after loading. There is no error
    ''' handler here, so errors go to the caller; a failed load calls CloseWmsg.
    ''' </summary>
    Private Sub LoadOtherFormsB4ReadINI()

        'UPGRADE_WARNING: Couldn't resolve default property of object frmProductUpdate.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        frmProductUpdate.Visible = False
        frmProductUpdate.Logical_Form_Load()
        'UPGRADE_WARNING: Couldn't resolve default property of object FormSettingsBase.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        FormSettingsBase.Visible = False
        B2 = FormSettingsBase.chkBypassItemQuery.Checked 'Checkbox selected
        TestStr = FormSettingsBase.txtTest.Text


        'UPGRADE_WARNING: Couldn't resolve default property of object FormSettingsBase.Logical_Form_Load(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        With FormSettingsBase
            If Not .Logical_Form_Load() Then
                Dim Msg As String
                Msg = "Could not invoke frm Settings Base"
                CloseWmsg(Msg)
            End If
        End With
        B2 = FormSettingsBase.chkBypassItemQuery.Checked 'Checkbox selected
        TestStr = FormSettingsBase.txtTest.Text


    End Sub

    'Used for debug only
    Private Sub LoadOtherFormsNOQB()


        ' frmSpecial is loaded with the same handler pattern as LoadOtherForms: with MyTesting on,
        ' the failing statement is retried after the debugger break; otherwise the error is
        ' reported.
        On Error GoTo L0


        'UPGRADE_WARNING: Couldn't resolve default property of object frmSpecial.Visible. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        frmSpecial.Visible = False
        'UPGRADE_WARNING: Couldn't resolve default property of object frmSpecial.Logical_Form_Load(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        If Not frmSpecial.Logical_Form_Load() Then
            Dim Msg As String
            Msg = "Cannot start frm special"
            CloseWmsg(Msg)
        End If


        Exit Sub
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Load Other Forms Err=" & Ern & " " & Erd
        If MyTesting Then
            System.Diagnostics.Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
    End Sub


    Private Sub cboAccntDepositTo_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAccntDepositTo.Leave
        ' When focus leaves cboAccntDepositTo, its width returns to cboAccntDepositToOrigWidth.
        cboAccntDepositTo.Width = cboAccntDepositToOrigWidth
    End Sub
    Private Sub chkAddItem_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkAddItem.CheckStateChanged
        Dim bSaveMainOn As Boolean

        ' MainComplete is saved so it can be lowered briefly while chkItemNotFoundAsk is cleared.
        ' That handler exits at its first check, so no edition prompt or caching warning appears.
        bSaveMainOn = MainComplete

        If chkAddItem.Checked Then
            If optItemNameLookupItemNo.Checked Then
                ' The warning about adding by item number shows only after startup. The box stays
                ' checked either way.
                If MainComplete Then
                    MsgBox("Items cannot be added by item no. - Intuit QBPOS limitation ")
                End If
            End If
            MainComplete = False
            chkItemNotFoundAsk.Checked = False
            MainComplete = bSaveMainOn
        End If

        ' During startup nothing past this point runs, so settings loaded at startup raise no QBOE
        ' warning.
        If Not MainComplete Then Exit Sub

        If chkAddItem.Checked AndAlso DoingQBOE Then
            ' For QBOE, the item type text must begin with "S"; otherwise only a warning is shown
            ' and the box stays checked.
            If Strings.Left(cboInvItemType.Text, 1) <> "S" Then
                MsgBox("QBOE only supports Service Item Adding")
            End If
        End If
    End Sub
    Private Sub chkFeesAreJournals_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFeesAreJournals.CheckStateChanged
        ' chkFeesAreJournals and chkFeesAreItems are kept mutually exclusive: checking either one
        ' clears the other.
        If chkFeesAreJournals.Checked Then
            chkFeesAreItems.Checked = False
        End If
    End Sub
    Private Sub chkFeesAreItems_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkFeesAreItems.CheckStateChanged
        If chkFeesAreItems.Checked Then
            chkFeesAreJournals.Checked = False
        End If
    End Sub
    Private Sub chkItemNotFoundAsk_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkItemNotFoundAsk.CheckStateChanged
        Dim bSaveMainOn As Boolean
        Dim L As Short
        Dim sFoundPVName As String
        bSaveMainOn = MainComplete

        ' No checks run before MainComplete, so values loaded at startup are never rejected by the
        ' edition test.
        If Not MainComplete Then Exit Sub
        'UPGRADE_WARNING: Couldn't resolve default property of object GetPVLevel(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
        L = GetPVLevel(chkItemNotFoundAsk, sFoundPVName)
        ' GetPVLevel gives the edition level found for this control. When that level is below
        ' thisPV, the box is unchecked and the user is told the feature is missing from this
        ' edition.
        If L < thisPV Then
            MsgBox("This feature is not avaible in the " & pvLevelsAR(thisPV) & " edition")
            chkItemNotFoundAsk.Checked = False
        End If

        If chkItemNotFoundAsk.Checked Then
            ' The warning appears only when the item query is bypassed and caching is off. The box
            ' stays checked.
            If FormSettingsBase.chkBypassItemQuery.Checked Then
                If Not FormSettingsBase.chkCachingEnabled.Checked Then
                    MsgBox("Ask for Items requires items so either turn off the Bypass Initail Item Query or enable Caching then restart")
                End If
            End If
            ' Checking this box clears chkAddItem. MainComplete is lowered meanwhile so
            ' chkAddItem's handler shows no prompts.
            MainComplete = False
            chkAddItem.Checked = False
            MainComplete = bSaveMainOn
        End If
    End Sub
    Private Sub chkCheckOrderTotal_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCheckOrderTotal.CheckStateChanged
        ' chkCheckOrderTotal and chkCheckOrderTotalAfter are mutually exclusive: checking either
        ' one clears the other.
        If chkCheckOrderTotal.Checked Then
            chkCheckOrderTotalAfter.Checked = False
        End If
    End Sub
    Private Sub chkCheckOrderTotalAfter_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkCheckOrderTotalAfter.CheckStateChanged
        If chkCheckOrderTotalAfter.Checked Then
            chkCheckOrderTotal.Checked = False
        End If
    End Sub

    Private Sub chkIniInUserAppData_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkIniInUserAppData.CheckStateChanged
        Static cd As Object
        Dim c As Short
        Dim L As Short
        Dim N As Short
        Dim cnt As Short
        Dim i As Short
        Dim s As String
        Dim sX As String

        ' The Static cd blocks re-entry while the label is being updated. It starts as Nothing,
        ' which reads as False.
        If Not MainComplete OrElse cd Then Exit Sub
        cd = True

        GetINIFFN("chk", False, "")
        ' INIFFn is split on backslashes and its last segment is blanked to show the folder. For
        ' example, "C:\Data\pos.ini" gives c = 2 and the label shows "C:\Data\". A name with no
        ' backslash is shown whole.
        sAR = Split(INIFFn, "\")
        c = UBound(sAR)
        s = INIFFn
        If c > 0 Then
            sAR(c) = ""
            s = Join(sAR, "\")
        End If

        lblMsg.Text = "INI location is " & s

        cd = False
    End Sub

    Private Sub mnuPurchases_Click()
    End Sub
End Class
