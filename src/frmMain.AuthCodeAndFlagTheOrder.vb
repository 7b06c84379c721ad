Imports System.Math
Imports System.Web
Imports System.IO
Imports System.Data.SqlClient
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2
Imports System.Web.HttpUtility

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the attribute replacement table into the RepAttributes arrays and count when checked,
    ''' and resets them when unchecked, so later processing sees an empty table.
    ''' </summary>
    Private Sub chkReplaceAttribute_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceAttribute.CheckedChanged

        ' Every handler with this guard does nothing until MainComplete is set, so checkbox and
        ' option values restored while the form is being set up never load tables or show prompts.
        If MainComplete = False Then Exit Sub

        If chkReplaceAttribute.Checked = True Then
            GetReplFile("Attribute", RepAttributesFndAR,
                               RepAttributesAR, RepAttributesNdx, 0, RepAttributesOptsAR)
        Else
            ' New String(0) {} makes a one-element array (index 0), not a zero-length one, so code
            ' reading these arrays must rely on the count reset here rather than on the array
            ' length.
            RepAttributesNdx = 0
            RepAttributesFndAR = New String(0) {} : RepAttributesAR = New String(0) {} : RepAttributesOptsAR = New String(0) {}
        End If

    End Sub

    ''' <summary>
    ''' Same load and clear cycle as the attribute table, but this one also reports the result in
    ''' lblMsg and stops if the load fails.
    ''' </summary>
    Private Sub chkReplaceStoreNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceStoreNo.CheckedChanged

        If MainComplete = False Then Exit Sub

        If chkReplaceStoreNo.Checked = True Then
            ' lblMsg.Text is passed to GetReplFile and then placed after "file name=", so whatever
            ' text the label holds after the call is what appears as the file name.
            If GetReplFile("StoreNo", RepStoreNoFndAR,
                                   RepStoreNoAR, RepStoreNoNdx, 0, RepStoreNoOptsAR, ,
                               lblMsg.Text) = False Then Exit Sub
            ' The count is shown with thousands separators, for example 1234 entries shows "Table
            ' filled count= 1,234" and 0 shows "0".
            lblMsg.Text = "Table filled count= " & Format(RepStoreNoNdx, "#,###,##0") & " file name=" & lblMsg.Text
        Else
            RepStoreNoNdx = 0
            RepStoreNoFndAR = New String(0) {} : RepStoreNoAR = New String(0) {} : RepStoreNoOptsAR = New String(0) {}
            lblMsg.Text = "Table cleared "
        End If

    End Sub

    ''' <summary>
    ''' Load and clear cycle for the size replacement table, using the RepSizes arrays and count.
    ''' </summary>
    Private Sub chkReplaceSize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceSize.CheckedChanged

        If MainComplete = False Then Exit Sub

        If chkReplaceSize.Checked = True Then
            GetReplFile("Size", RepSizesFndAR,
                               RepSizesAR, RepSizesNdx, 0, RepSizesOptsAR)
        Else
            RepSizesNdx = 0
            RepSizesFndAR = New String(0) {} : RepSizesAR = New String(0) {} : RepSizesOptsAR = New String(0) {}
        End If

    End Sub

    ''' <summary>
    ''' Load and clear cycle for the item-option replacement table, using the RepItemOptions arrays
    ''' and count.
    ''' </summary>
    Private Sub chkReplaceItemOptions_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkReplaceItemOptions.CheckedChanged

        If MainComplete = False Then Exit Sub

        If chkReplaceItemOptions.Checked = True Then
            GetReplFile("ItemOption", RepItemOptionsFndAR,
                               RepItemOptionsAR, RepItemOptionsNdx, 0, RepItemOptionsOptsAR)
        Else
            RepItemOptionsNdx = 0
            RepItemOptionsFndAR = New String(0) {} : RepItemOptionsAR = New String(0) {} : RepItemOptionsOptsAR = New String(0) {}
        End If

    End Sub

    ''' <summary>
    ''' Only warns when lookup by item number is chosen while item creation is on; the Validating
    ''' handler below is the one that undoes the choice.
    ''' </summary>
    Private Sub optItemNameLookupItemNo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optItemNameLookupItemNo.CheckedChanged

        If MainComplete = False Then Exit Sub

        If chkAddItem.Checked = True Then
            If optItemNameLookupItemNo.Checked = True Then
                MsgBox("Items cannot be created by Item No. - Intuit QBPOS Restriction ")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs when focus leaves the option, and unchecks lookup by item number if item creation is
    ''' on, so the two settings cannot both stay set.
    ''' </summary>
    Private Sub optItemNameLookupItemNo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles optItemNameLookupItemNo.Validating

        If MainComplete = False Then Exit Sub

        If chkAddItem.Checked = True Then
            If optItemNameLookupItemNo.Checked = True Then
                MsgBox("Items cannot be created by Item No. - Intuit QBPOS Restriction ")
                optItemNameLookupItemNo.Checked = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Warns when item creation is turned on while lookup by item number is selected; it only warns
    ''' and leaves both settings unchanged.
    ''' </summary>
    Private Sub chkAddItem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles chkAddItem.Validating

        If MainComplete = False Then Exit Sub

        If chkAddItem.Checked = True Then
            If optItemNameLookupItemNo.Checked = True Then
                MsgBox("Items cannot be created by Item No. - Intuit QBPOS Restriction ")
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sub-type group stays visible while either sales order or sales receipt-if-paid is
    ''' selected, and is hidden only when neither is.
    ''' </summary>
    Private Sub optSalesOrder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSalesOrder.CheckedChanged
        If optSalesOrder.Checked = True Then
            grpSalesOrderSubType.Visible = True
        Else
            If optSalesReceiptIfPaid.Checked = False Then
                grpSalesOrderSubType.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared Validating handler for the per-store auth code boxes; GetCTLIndex gives the store index
    ''' of the box that raised the event.
    ''' </summary>
    Private Sub txtAuthCode_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim TheIndex As Short = GetCTLIndex(eventSender)
        Dim Reason As Object

        ' The guard comes before On Error is set, so validation during setup cannot reach the
        ' error handler.
        If MainComplete = False Then Exit Sub

        On Error GoTo Err_Renamed
        fnDebug("txt Auth Code validating " & TheIndex)
        ' A True result from DoAuthCodeValidate sets Cancel, which keeps focus in the auth code
        ' box.
        eventArgs.Cancel = DoAuthCodeValidate(TheIndex)

        Exit Sub

Err_Renamed:
        Ern = Err.Number : ERD = Err.Description
        Msg = "txt Validate Err=" & Ern & " " & ERD & " channel " & FormStores.cboStoreCurrent.Text

        ' Only this error is handled: Yes and No both reach Resume, which retries the failing
        ' statement (No calls CloseEnd first), and Cancel leaves validation as it stands; any
        ' other error ends the handler with no message.
        If Ern = 70 Then '  Permission denied
            fnDebug(Msg)
            retB = MsgBox("Unable to write file " & Msg, MsgBoxStyle.YesNoCancel)
            If retB = MsgBoxResult.Cancel Then Exit Sub
            If retB = MsgBoxResult.No Then CloseEnd()
            Resume
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking a store's auth code box starts a token request for that store, using the
    ''' decoded password from the matching txtPW box. The box's text goes in as a value, so the
    ''' token that the request puts in the box stays there.
    ''' </summary>
    Private Sub txtAuthCode_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Dim PW As String
        Dim Reason As String = ""

        If MainComplete = False Then Exit Sub
        Dim TheIndex As Short = GetCTLIndex(eventSender)
        ' ThisStoreNdx must be set before anything else, because GetInterfaceNdx and
        ' DoAuthCodeObtain read the store's settings through it.
        ThisStoreNdx = TheIndex
        ThisInterfaceNdx = GetInterfaceNdx("", , Reason)
        With txtPW(ThisStoreNdx)
            ' If the password box is empty, PW stays Nothing and is passed on as the profile
            ' argument.
            If .Text <> "" Then
                PW = DecodePSWD(.Text)
            End If
        End With
        fnDebug("txt Auth Code Double Click " & TheIndex)
        With txtAuthCode(TheIndex)
            DoAuthCodeObtain((.Text), PW)
        End With
    End Sub
    ''' <summary>
    ''' Returns the trimmed auth code and only starts a request when the code is blank; which
    ''' request is made depends on the cart name selected for ThisStoreNdx, and controls are
    ''' disabled during the request and enabled again on every exit.
    ''' </summary>
    Public Function DoAuthCodeObtain(ByRef ptxtAuthCode As String, Optional pProfileID As String = "") As String
        Dim TheAuth As String = ""
        Dim Abort As Boolean
        Dim TheAuth2 As String
        Dim Ern1 As Integer

        ptxtAuthCode = Trim(ptxtAuthCode)  '  only eBay uses this routine now 6 Nov 2012 - we really should make the auth code longer on the main form !
        DoAuthCodeObtain = ptxtAuthCode

        ' In testing, a code starting with "***" for one cart profile is encoded instead of
        ' requested, and the result is shown in the label, copied to the clipboard and shown in a
        ' message box.
        If MyTesting Then
            If Strings.Left(ptxtAuthCode, 3) = "***" Then
                If CartProfile = "ChannelAdvisors" Then  '  encode the ptxtAuthCode
                    TheAuth = GetAuthCode(ptxtAuthCode,)
                    Me.lblMsg.Text = TheAuth
                    Clipboard.Clear()
                    Clipboard.SetText(TheAuth)
                    MsgBox(TheAuth)
                    SetCtls(True)
                    Exit Function
                End If
            End If
        End If

        ' A code that is already present means a token already exists, so no request is made; the
        ' controls are still re-enabled because SetCtls(True) runs on every exit.
        If ptxtAuthCode <> "" Then SetCtls(True) : Exit Function
        If MainComplete = False Then SetCtls(True) : Exit Function

        ' Controls stay disabled while CartSetup and the cart-specific request run, so the user
        ' cannot start a second request meanwhile.
        SetCtls(False)
        CartSetup()

        If FormStores.cboCart(ThisStoreNdx).Text = "ChannelAdvisors" Then
            ' TheAuth2 is passed so the request can give back failure text, which is shown in the
            ' stores form label.
            If ChannelAdvisorRequestAccess(TheAuth2, pProfileID) = False Then
                Ern1 = Ern1
                FormStores.lblMsg.Text = "Request failed " & TheAuth2
                MsgBox(FormStores.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "ProStores" Then
            ' For this cart an empty user token is treated as a login still in progress, and
            ' TheAuth2 is appended to the message.
            TheAuth = ProStoreGetUserToken(TheAuth2)
            If TheAuth = "" Then
                Ern1 = Ern1
                FormStores.lblMsg.Text = "User Login in progress. " & TheAuth2
            Else '  All set to enter data for online user 
                Ern1 = Ern1
            End If

        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "nsCommerce{API}" Then
            If NetSolDoAuth(TheAuth2) = False Then
                Ern1 = Ern1
                FormStores.lblMsg.Text = "Request failed " & TheAuth2
                MsgBox(Me.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Shopify{API}" Then
            ' This branch judges the result by TheAuth2: any text in it is taken as the failure
            ' message, whatever ShopifyGetToken returns.
            TheAuth = ShopifyGetToken(TheAuth2)
            If TheAuth2 <> "" Then
                Ern1 = Ern1
                FormStores.lblMsg.Text = "Request for Authorization Token failed " & TheAuth2
                MsgBox(FormMain.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        ElseIf FormStores.cboCart(ThisStoreNdx).Text = "EBay{API}" Then
            ' The token is kept in eBToken, and an empty value counts as failure.
            eBToken = EBAYGetToken(TheAuth2)
            If eBToken = "" Then
                Ern1 = Ern1
                FormStores.lblMsg.Text = "Request for User Token failed " & TheAuth2
                MsgBox(Me.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        End If

        SetCtls(True)
        Exit Function

    End Function

    ''' <summary>
    ''' Follows the same flow as DoAuthCodeObtain with fewer cart branches, and reads the cart name
    ''' from this form's cboCart list rather than the stores form.
    ''' </summary>
    Public Function DoAuthCodeObtainOld(ByRef ptxtAuthCode As String) As String
        Dim TheAuth As String
        Dim Abort As Boolean
        Dim TheAuth2 As String
        Dim RefreshCode As String
        Dim Ern1 As Integer

        ptxtAuthCode = Trim(ptxtAuthCode)  '  only eBay uses this routine now 6 Nov 2012 - we really should make the auth code longer on the main form !
        DoAuthCodeObtainOld = ptxtAuthCode

        ' These early exits happen before SetCtls(False), so they leave the controls as they were.
        If ptxtAuthCode <> "" Then Exit Function

        If MainComplete = False Then Exit Function

        SetCtls(False)
        CartSetup()
        If Me.cboCart(ThisStoreNdx).Text = "ChannelAdvisors" Then
            If ChannelAdvisorRequestAccess(TheAuth, "") = False Then
                Ern1 = Ern1
                Me.lblMsg.Text = "Request failed " & TheAuth
                MsgBox(Me.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        ElseIf Me.cboCart(ThisStoreNdx).Text = "nsCommerce{API}" Then
            If NetSolDoAuth(TheAuth) = False Then
                Ern1 = Ern1
                Me.lblMsg.Text = "Request failed " & TheAuth
                MsgBox(Me.lblMsg.Text)
            Else
                Ern1 = Ern1
            End If
        End If
        SetCtls(True)

    End Function
    ''' <summary>
    ''' The Static variable keeps the back color saved when the box is checked, so unchecking puts
    ''' back the color it had before it turned red.
    ''' </summary>
    Private Sub chkStepThru_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStepThru.CheckedChanged
        Static MyColor As Object

        If chkStepThru.Checked = True Then
            MyColor = chkStepThru.BackColor
            chkStepThru.BackColor = Color.Red
        Else
            chkStepThru.BackColor = MyColor
        End If
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        Dim TheButtonPressed As String = ""

        frmProductUpdate.DoCheckForUpdate(TheButtonPressed)

    End Sub
    Private Sub SeeAddendumsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeeAddendumsToolStripMenuItem.Click
        Dim TheAuth As String = ""

        ' The About form is opened only if its logical load succeeds; if it is already visible it
        ' is brought to the front instead of being shown again.
        If FormAbout.Logical_Form_Load(-4, FormAbout._SStab_Addendums, TheAuth) = False Then Exit Sub

        If FormAbout.Visible = True Then
            frmAbout.BringToFront()
        Else
            FormAbout.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Opens Explorer on ProdPath; On Error Resume Next makes a failed Shell call do nothing.
    ''' </summary>
    Private Sub lblWorkingFolder_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWorkingFolder.DoubleClick
        Dim TheCommand As String

        On Error Resume Next
        TheCommand = WinDir & "\Explorer.exe /e, """ & ProdPath & """"
        retB = Shell(TheCommand, AppWinStyle.NormalFocus, False, -1)

    End Sub

    Private Sub cmdChangeQBPOS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdChangeQBPOS.Click
        DOCHangeQBPOS()

    End Sub
    ''' <summary>
    ''' Asks for server, company and version in turn and returns True only when all three are given;
    ''' a blank or cancelled InputBox returns the default False with no server change.
    ''' </summary>
    Public Function DOCHangeQBPOS() As Boolean
        Dim TheWinDir As Integer = 0
        Dim TheServer As String = "", RetString As String = "", NewText As String

        ' Backslashes are stripped from the logon server, so "\\POS1" is offered as "POS1".
        TheServer = Replace(Environ("LOGONSERVER"), "\", "")  '  get the current one - which must be the QB server
        TheServer = InputBox("Enter Windows Server Name", , TheServer)
        If TheServer = "" Then Exit Function
        NewText = TheServer & " - "

        RetString = SlashAdd(AllUsersProfileProgramData, "\")
        RetString = InputBox("Enter Company Name")
        If RetString = "" Then Exit Function
        NewText = NewText & RetString & " - "

        RetString = InputBox("Enter QBPOS Ver #", , "9")
        If RetString = "" Then Exit Function
        ' With the inputs POS1, Main and the default 9, the text becomes "POS1 - Main - 9".
        NewText = NewText & RetString
        cboServers.Text = NewText   '  from QBPOSFC
        ' The combo text is set before DOChangedServer runs, so the combo shows the same server
        ' string that is applied.
        DOChangedServer(NewText)

        Return True   '  all done

    End Function
    ''' <summary>
    ''' A new selection clears the cached list ID and descriptions, so values from the earlier item
    ''' are not paired with the new choice.
    ''' </summary>
    Private Sub cboItemOverage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItemOverage.SelectedIndexChanged
        ItemOverageListID = ""
        ItemOverageDesc = "" : ItemOverageDesc2 = ""
    End Sub

    Private Sub cboItemShortage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboItemShortage.SelectedIndexChanged
        ItemShortageListID = ""
        ItemShortageDesc = "" : ItemShortageDesc2 = ""
    End Sub

    ''' <summary>
    ''' The store controls form is opened only if its logical load succeeds.
    ''' </summary>
    Private Sub StoreSettingsAddtlToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreSettingsAddtlToolStripMenuItem.Click
        Dim TheAuth As String = ""

        If FormStoreControls.Logical_Form_Load(Nothing, -3, TheAuth) = False Then Exit Sub

        FormStoreControls.ShowDialog()  '  must come first to set up the list boxes etc
    End Sub
    Private Sub mnuStoreSettingsAddtl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStoreSettingsAddtl.Click
        StoreSettingsAddtlToolStripMenuItem_Click(StoreSettingsAddtlToolStripMenuItem, New System.EventArgs())
    End Sub
    Private Sub mnuStoreSettingsAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStoreSettingsAdvanced.Click
        StoreSettingsAdvancedToolStripMenuItem_Click(StoreSettingsAdvancedToolStripMenuItem, New System.EventArgs())
    End Sub
    Private Sub StoreSettingsAdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StoreSettingsAdvancedToolStripMenuItem.Click

        fnDebug("StoreSettingsAdvancedToolStripMenuItem_Click entered Vis=" & FormStoresAdvanced.Visible & " Loaded=" & FormStoresAdvanced.FormLoaded)
        If frmStoresAdvanced.Logical_Form_Load() = False Then Exit Sub
        If FormStoresAdvanced.Visible = True Then
            FormStoresAdvanced.BringToFront()
        Else
            FormStoresAdvanced.ShowDialog()
        End If

    End Sub
    ''' <summary>
    ''' Marks the current order as processed and returns True, including when marking is skipped; it
    ''' returns False with pOutReason filled when the order ID is blank, the SQL flag step fails, or
    ''' an error is caught.
    ''' </summary>
    Public Function FlagTheOrder(Optional ByVal pTrnsTypeStr As String = "Invoice", Optional ByRef pOutReason As String = "") As Boolean
        Dim TheIndex As Integer = 0, Ndx As Integer = 0, DItemNumRet As Integer = 0
        Dim DLineNdx, DCompNdx, DRelNdx As Integer
        Dim DescoItemNumRet As Integer = 0
        Dim DescoLineNdx, DescoCompNdx, DescoRelNdx, WasMouse As Integer
        Dim EnteredDiscount, TheDisc As String
        Dim CouponDoneCode As String = ""
        Dim TheUT As String = "", TheLT As String = "", TheValidato As String = "", SKU, TheRet As String
        Dim Reason As String
        Dim PSWD As String
        Dim RetS As String
        Dim FoundOrderID As Object

        On Error GoTo Err_Renamed
        Dim TheTrns As Object = DoingTrns
        retB = 0 : pOutReason = ""
        fnDebug("Do Flag Order Entered " & pTrnsTypeStr & " " & OrderIDStr & " " & frmWebDownLoad.chkSQLTransOK(ThisStoreNdx).Checked)
        ' When SQL transactions are off for this store, nothing is marked and the result is True.
        If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = False Then  '  we need to abort any pending transaction in case we get an error HERE
            FlagTheOrder = True
            GoTo L1
        End If
        ' A non-empty transaction type passed in replaces the default taken from DoingTrns.
        If pTrnsTypeStr <> "" Then TheTrns = pTrnsTypeStr
        FoundOrderID = OrderIDStr
        ' Store-side marking needs a non-blank order ID, option 9 of the store's advanced options
        ' and MarkDoneINactiveBol off; otherwise the version-dependent SQL path below is used.
        If OrderIDStr <> "" AndAlso frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) = True AndAlso MarkDoneINactiveBol = False Then
            TheIndex = TheIndex
            '  register the Financial Order as Done here - remember that multiple risk order will be a problem here
            TheRefNo = tDocNum
            ' When a report ID is set, the report ID is marked instead of the order ID.
            If TheReportID <> "" Then TheTrns = "Report" : FoundOrderID = TheReportID
            ' A False result from MarkDoneForStore does not change this function's result, which
            ' still ends True.
            If MarkDoneForStore(FoundOrderID, L2, 100, TheRefNo, "-433", "--NONE--", pTrnsTypeStr, "", "", "", "", "") = False Then
                TheIndex = TheIndex
            End If
        Else
            ' Only runs for thisPV 7 or higher; for lower values the function returns True with
            ' nothing flagged.
            If thisPV >= 7 Then
                If OrderIDStr = "" Then  '  not if old file store or file export
                    ' Stores whose cart name starts with "{File}" are exempt from the blank order
                    ' ID check.
                    If Strings.Left(FormStores.cboCart(ThisStoreNdx).Text, Len("{File}")) <> "{File}" Then
                        If FormWebDownload.chkSQLTransOK(ThisStoreNdx).Checked = True Then
                            Msg = "Order ID is blank - cannot update order on remote database (DTB)" : pOutReason = Msg
                            DoErrorsNoReturnStd(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            If retB = vbCancel Then
                                lblMsg.Text = "Operation canceled (DTB 1D01)"
                            End If
                            ' FileClose(1) runs under Resume Next, so it raises nothing if file 1
                            ' is not open, and the exit goes through L1 with the result still
                            ' False.
                            On Error Resume Next : FileClose(1) : GoTo L1
                        End If
                    End If
                End If
                ' Flags the transaction using the current customer ListID and TxnID, and on
                ' failure adds a reason to pOutReason.
                If DoCommonSQLExecFlagOn(ThisCustomerListID, ThisTxnID,, pOutReason) = False Then
                    fnDebug("Do The Break - Do Common SQL Exec failed")
                    pOutReason = pOutReason & " Do Flag Order Failed " : GoTo L1
                End If
                WhereAT = "DTB - after Gold .chk  1111"
            End If
        End If
        FlagTheOrder = True
L1:
        fnDebug("Do Flag Order Exit " & FlagTheOrder & " " & pOutReason)
        Exit Function

' In testing mode the handler skips the two listed error codes and breaks into the debugger on any
' other error; outside testing it logs the request set when one exists.
Err_Renamed:
        Ern = Err.Number : ERD = Err.Description
        Msg = "Do Flag Order Err=" & Ern & " " & ERD & " " & WhereAT
        If MyTesting Then
            If Ern = 438 OrElse Ern = -2147220725 Then
                Resume Next
            End If
            Debugger.Break()
            Resume
        End If

        If Not RequestMsgSet Is Nothing Then
            fnDebug(RequestMsgSet.ToXMLString())
        Else
            fnDebug("Do Flag Order Err - Request Msg Set is nothing")
        End If

        ' These two codes skip the failing statement and keep going; any other error is stored in
        ' pOutReason, reported, and returns through L1.
        If Ern = 438 OrElse Ern = -2147220725 Then Resume Next  '  PW is wrong etc - let DoQBPOSQuery abort
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "INFO" & Chr(9) & InCntWorkingOn & Chr(9) & Chr(9) & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume L1

    End Function

    ''' <summary>
    ''' Shows the selected file's size and last-modified time in lblMsg; with no selection
    ''' SelectedIndex is -1 and nothing changes.
    ''' </summary>
    Private Sub filXLS_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles filXLS.Click
        Dim Ndx As Short = 0
        Dim FName, FCreated, FModified As String

        Ndx = filXLS.SelectedIndex
        If Ndx < 0 Then Exit Sub

        FName = SlashAdd(filXLS.Path, "\") & filXLS.SelectedItem.ToString
        FCreated = My.Computer.FileSystem.GetFileInfo(FName).CreationTime.ToString
        FModified = My.Computer.FileSystem.GetFileInfo(FName).LastWriteTime.ToString
        ' FCreated ends up holding the size, which is the length divided by 1,024,000, so a
        ' 2,048,000-byte file shows as 2.
        FCreated = Format(My.Computer.FileSystem.GetFileInfo(FName).Length / 1024000, "#,###,###.##MB")
        lblMsg.Text = "File Last Modified " & FModified & ", size " & FCreated & " Name=" & filXLS.SelectedItem.ToString

    End Sub

    ''' <summary>
    ''' Imports the double-clicked file, as Import File does with the selected one.
    ''' </summary>
    Private Sub filXLS_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles filXLS.DoubleClick
        cmdGo_Click(cmdGo, New System.EventArgs())
    End Sub

End Class
