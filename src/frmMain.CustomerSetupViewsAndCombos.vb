Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Factor applied to an account combo's normal width while its list is dropped down, so long
    ''' account names fit; for example, a normal width of 200 pixels becomes CInt(200 * 1.5) = 300,
    ''' and the Leave, TextChanged or Validating handlers put it back.
    ''' </summary>
    Private Const cboExpandFactor As Double = 1.5

    Public optCustNotSetUp As List(Of RadioButton)
    Public lbl2 As List(Of Label)

    ''' <summary>
    ''' The result is the value left in CustomerSetup. After logging the company name, the flow
    ''' jumps straight to EndIn, so a normal call returns -9999 and any runtime error returns -9797.
    ''' </summary>
    Public Function CustomerSetup(ByRef pCust As String, Optional ByRef pReportErr As Boolean = False) As Short

        Dim Ndx As Integer
        Dim custName, tmpStr As String
        ' -11 is the result if the function leaves before the next assignment.
        CustomerSetup = -11
        On Error GoTo Err_Renamed

        tmpStr = UCase(pCust)
        CustomerSetup = -9999

        fnDebug("CSUP N F " & CStr(CustomerSetup) & " " & QBPOSCommon.QBCompanyName, 5, False, True, True, False, False, 100000, 10000000)
        GoTo EndIn
        fnDebug("CSUP GC " & CStr(Ndx), 5, False, True, True, False, False, 100000, 10000000)
        If CBool(InStr(UCase(QBPOSCommon.QBCompanyName), custName)) Then
            pvTrial = False
            MyDate = ""
            thisPV = MyCustLevelAR(Ndx)
            If CBool(InStr(UCase(QBPOSCommon.QBCompanyName), UCase("ObvoTia"))) Then
                DoingParseSecond = True
                Me.cmdMergeDownloadedFiles.Text = "Parse Downloaded File"
                Me.cmdMergeDownloadedFiles.Visible = True
                Me.cmdMergeDownloadedFiles.Enabled = True
                frmSpecial.txtTab.Visible = True
                Me.lbl(21).Text = CStr(True)
                thisPV = 7
                DefaultCart = "EIS{ODBC}"  'must do this here, then later on it will be set to ""
            ElseIf CBool(InStr(UCase(QBPOSCommon.QBCompanyName), UCase("Test LORVETOR"))) Then
                thisPV = 7
                Me.chkArchiveOrders.Visible = True
                Me.chkArchiveOrders.Enabled = True
            End If
            WhereAT = "PCR, Go to Good"
        End If
        MyDate = ""
        pvTrial = False
        CustomerSetup = MyCustLevelAR(Ndx)
        If CBool(MyTesting) Then
            MyDate = ""
            pvTrial = False
        End If
EndIn:
        fnDebug("CSUP " & CustomerSetup & pvTrial, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
' In testing mode, Stop breaks into the debugger and Resume re-runs the failing line. Otherwise
' the error is logged and the caller gets -9797 through the normal exit at EndIn.
Err_Renamed:
        Ern = Err.Number

        Erd = Err.Description
        Msg = "Customer Setup Err=" & Ern & " " & Erd
        If CBool(MyTesting) Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        CustomerSetup = -9797
        Resume EndIn

    End Function

    ''' <summary>
    ''' True means idle: default cursor, and the Go and Download buttons are enabled. False shows
    ''' the wait cursor and disables both buttons, so a second run cannot start while one is busy.
    ''' </summary>
    Public Function SetCtls(ByRef pTF As Boolean)

        If pTF Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        Else
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        End If
        Me.cmdGo.Enabled = pTF
        Me.cmdDownload.Enabled = pTF
    End Function

    ''' <summary>
    ''' Applies the view menu checks to the tab pages, then corrects the show-all and hide-all
    ''' checks. Page 0 is never touched because every loop starts at 1. Returns True on success; on
    ''' an error outside testing mode it logs and returns the default False.
    ''' </summary>
    Public Function SetTabsToMnuViews() As Boolean
        Dim LastVis, LastNdx, I, Ndx, tNdx, Cnt As Short
        Dim Key As String
        Dim f As String
        Dim doing As String
        Dim EachCtl As String
        Dim tSngl As String
        Dim tCtl As String
        Dim Value As String

        'skipped Cart, Order dirs, QB directories
        On Error GoTo Err_Renamed
        Cnt = 0
        ' If both show-all and hide-all are checked, show-all is cleared so hide-all wins in the
        ' branch below.
        If mnuViews(TabMaxEn).Checked AndAlso mnuViews(0).Checked Then
            mnuViews(0).Checked = False
        End If
        If Me.Name = Me.Name Then

            ' Hide-all branch: every page from 1 to TabMaxEn - 1 is hidden and its menu check
            ' cleared, leaving only page 0.
            If CBool(mnuViews(TabMaxEn).Checked) Then
                'the true (-1=checked) condition, show all
                For I = 1 To TabMaxEn - 1
                    SSTab1.TabPages(I).Visible = False
                    mnuViews(I).Checked = False
                Next I
                mnuViews(0).Checked = False
            ElseIf mnuViews(0).Checked Then
                For I = 1 To TabMaxEn - 1
                    SSTab1.TabPages(I).Visible = mnuViews(I).Enabled AndAlso mnuViews(I).Visible
                    mnuViews(I).Checked = True
                Next I
                mnuViews(TabMaxEn).Checked = False
            Else
                mnuViews(mnuViews.Count - 1).Checked = False
                For I = 1 To mnuViews.Count - 2
                    SSTab1.TabPages(I).Visible = (mnuViews(I).Checked OrElse mnuViews(0).Checked) AndAlso mnuViews(I).Enabled
                    If SSTab1.TabPages(I).Visible Then Cnt += 1
                Next I
                ' For example, with 5 tab pages, Cnt = 4 means pages 1 to 4 are all shown, so
                ' show-all is checked. Cnt = 0 checks hide-all instead.
                If Cnt = SSTab1.TabPages.Count - 1 Then
                    mnuViews(0).Checked = True
                ElseIf Cnt = 0 Then
                    mnuViews(mnuViews.Count - 1).Checked = True
                End If
            End If
        End If
        SetTabsToMnuViews = True
        Exit Function
Err_Renamed:
        Ern = Err.Number

        Erd = Err.Description
        Msg = "Set Tabs To Mnu Views err=" & Ern & " " & Erd
        If CBool(MyTesting) Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        If CBool(MyTesting) Then
            Stop
            Resume
        End If

    End Function

    ''' <summary>
    ''' Does the reverse of SetTabsToMnuViews: each menu check is copied from the visibility of the
    ''' tab page with the same index, including page 0. mnuViews must have at least as many items as
    ''' SSTab1 has pages. Otherwise the error handler logs and the function returns False.
    ''' </summary>
    Public Function SetMnuViewsToTabs() As Boolean
        Dim LastVis, LastNdx, I, Ndx, tNdx, Cnt As Short
        Dim Key, f As String
        Dim doing As String
        Dim EachCtl As String
        Dim tCtl As String
        Dim Value As String
        Dim tSngl As String
        'skipped Cart, Order dirs, QB directories

        On Error GoTo Err_Renamed


        For I = 0 To SSTab1.TabPages.Count - 1

            If CBool(SSTab1.TabPages(I).Visible) Then
                mnuViews(I).Checked = True
            Else
                mnuViews(I).Checked = False
            End If
        Next I
        SetMnuViewsToTabs = True

        Exit Function
Err_Renamed:
        Ern = Err.Number

        Erd = Err.Description
        Msg = "Set Mnu Views To Tabs err=" & Ern & " " & Erd
        If CBool(MyTesting) Then
            Stop
            Resume
        End If
        fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

    End Function

    Public Function DoMnuViews(ByRef Index As Short)
        Dim cndx, Cnt, I, Lo, Ndx As Short
        Dim Key, f, t As String

        DoMnuViews = True
    End Function

    ''' <summary>
    ''' Each account combo is widened on DropDown and shrunk back on Leave, TextChanged and
    ''' Validating, so it only takes extra room while its list is open. Setting the local Cancel has
    ''' no effect on the event.
    ''' </summary>
    Private Sub cboPaymentARAccnt_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cboPaymentARAccnt.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cboPaymentARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboAccntDepositTo_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cboAccntDepositTo.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        ' The deposit-to combo keeps its own original width, separate from the width shared by the
        ' other account combos.
        cboAccntDepositTo.Width = cboAccntDepositToOrigWidth

    End Sub

    Private Sub cboARAccnt_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cboARAccnt.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        cboARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboARAccnt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboARAccnt.Leave
        cboARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboARAccnt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboARAccnt.TextChanged
        cboARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboARAccnt_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboARAccnt.DropDown
        cboARAccnt.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboPaymentARAccnt_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPaymentARAccnt.Leave
        cboPaymentARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboPaymentARAccnt_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPaymentARAccnt.TextChanged
        cboPaymentARAccnt.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboPaymentARAccnt_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboPaymentARAccnt.DropDown
        cboPaymentARAccnt.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboAccntDepositTo_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboAccntDepositTo.DropDown
        cboAccntDepositTo.Width = CInt(cboAccntDepositToOrigWidth * cboExpandFactor)
    End Sub

    ''' <summary>
    ''' The income, expense, COGS and asset combos have no Handles clause here. They widen the same
    ''' way as the others, but their Validating handlers restore width through ResetCBOAccnt rather
    ''' than setting it directly.
    ''' </summary>
    Private Sub cboAccntIncome_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntIncome.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboAccntIncome_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntIncome.Width = cboAccntOrigWidth

    End Sub

    Private Sub cboAccntIncome_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntIncome.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboAccntExpense_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntExpense.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboAccntCOGS_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntCOGS.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboAccntAsset_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        cboAccntAsset.Width = CInt(cboAccntOrigWidth * cboExpandFactor)
    End Sub

    Private Sub cboAccntIncome_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        ResetCBOAccnt()

    End Sub

    Private Sub cboAccntExpense_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        ResetCBOAccnt()
    End Sub

    Private Sub cboAccntGOGS_Validate(ByRef Cancel As Boolean)
        ResetCBOAccnt()
    End Sub

    Private Sub cboAccntAsset_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        ResetCBOAccnt()
    End Sub

    ''' <summary>
    ''' SaveTemplate is taken from the template text through B4Dlm, both while typing and on
    ''' validation. Empty text leaves the previously saved template in place.
    ''' </summary>
    Private Sub cboTemplate_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboTemplate.TextChanged

        If Len(Me.cboTemplate.Text) > 0 Then
            SaveTemplate = B4Dlm(Me.cboTemplate.Text, Nothing, "")
        End If
    End Sub

    Private Sub cboTemplate_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles cboTemplate.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        If Len(Me.cboTemplate.Text) > 0 Then
            SaveTemplate = B4Dlm(Me.cboTemplate.Text, Nothing, "")
        End If
    End Sub

    ''' <summary>
    ''' MainComplete stops these checks from firing while the form is still being loaded. The
    ''' conflict is only reported; neither box is unchecked.
    ''' </summary>
    Private Sub chkMatchSubItemsToItems_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMatchSubItemsToItems.CheckStateChanged
        If Not MainComplete Then Exit Sub
        If chkMatchSubItemsToItems.Checked Then
            ' The same conflict is also reported from the other side in chkBypassItemQuery_Click.
            ' The two messages differ only in their suffix, so a log shows which side raised it.
            If FormSettingsBase.chkBypassItemQuery.Checked Then 'the check happerns here only when this check box is checked
                'not the other way around
                Msg = "Matching sub items to items (Advanced Setting) is mutually exclusive with Bypassomg Intial Item Query (Control) - msg 1"
                retB = MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub chkBypassItemQuery_Click()
        If Not MainComplete Then Exit Sub
        If FormSettingsBase.chkBypassItemQuery.Checked Then
            If chkMatchSubItemsToItems.Checked Then
                Msg = "Matching sub items to items (Advanced Setting) is mutually exclusive with Bypassomg Intial Item Query (Control) - msg 2"
                retB = MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
            End If
        End If
    End Sub

    Private Sub chkSetToPrint_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkSetToPrint.CheckStateChanged
        If Not MainComplete Then Exit Sub
        If chkSetToPrint.Checked Then
            ' Print mode conflicts only with the Estimate option. The user is warned, but the box
            ' stays checked.
            If optEstimate.Checked Then
                MyMsgBox("To Print is not supported for Estimates", Nothing, "", Nothing, Nothing, Nothing)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Together with the handler below, this keeps the two description options mutually exclusive.
    ''' The cascade stops because each handler acts only when its own box becomes checked. The
    ''' static flag blocks re-entry into the same handler while it is changing the other box.
    ''' </summary>
    Private Sub chkUseItemDescInInput_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseItemDescInInput.CheckedChanged
        Static loading As Boolean
        If loading Then Exit Sub
        loading = True
        If Me.chkUseItemDescInInput.Checked Then
            Me.chkUseItemDescInQB.Checked = False
        End If
        loading = False
    End Sub

    Private Sub chkUseItemDescInQB_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseItemDescInQB.CheckedChanged
        Static loading As Boolean
        If loading Then Exit Sub
        loading = True
        If Me.chkUseItemDescInQB.Checked Then
            Me.chkUseItemDescInInput.Checked = False
        End If
        loading = False
    End Sub

    Private Sub cboCart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        ' GetCTLIndex finds which cboCart element raised the event, and that index picks the
        ' interface.
        Dim Index As Short = GetCTLIndex(eventSender)
        DoCBOCartClick(Index)
    End Sub

    ''' <summary>
    ''' Handles a cart choice for interface Index. A first-time cart can trigger a save and restart.
    ''' Edition rules can force a restart or reject the choice. Otherwise the user may reset that
    ''' store's settings to defaults, and CartSetup then runs with the chosen cart.
    ''' </summary>
    Private Sub DoCBOCartClick(ByVal Index As Integer)
        Dim cndx, Ndx, I, ii As Integer
        Dim Key, doing, qbe, iniPath As String
        Dim tstr As String
        Dim Fil, MyFile As String
        If Not MainComplete Then Exit Sub
        If Not ValidateCtls(Index, B) Then Exit Sub
        ' ThisCartNdx is recorded before any of the checks below, so it changes even when the
        ' method exits early.
        ThisCartNdx = Index

        If ThisStoreNdx >= 0 Then
            ' Nothing happens while the current store has no cart chosen.
            If Len(cboCart(ThisStoreNdx).Text) = 0 Then Exit Sub

            If cboCart(Index).Text <> "" Then
                If Index = 0 Then
                    lbl2(0).Visible = False
                End If
            End If

            ' The status line always says a restart is needed, whichever branch follows.
            lblMsg.Text = "Interface " & Index + 1 & " set to " & Me.cboCart(Index).Text & ". Restart Required to take effect"

            ' An empty DefaultCart means no cart has been set up yet. Choosing one makes it the
            ' default and restarts the program so that startup reads it.
            If Len(DefaultCart) = 0 Then
                If Len(cboCart(ThisStoreNdx).Text) > 0 Then
                    Msg = "Initial Cart set, program must restart. Click Yes to restart now."
                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                    retB = MyMsgBox(Msg, MsgBoxStyle.YesNoCancel, "VelmeLor", Nothing, Nothing, Nothing)
                    ' MsgBoxResult values: 2 is Cancel, which puts the combo back on its first
                    ' entry and stops. 7 is No, which keeps the choice without restarting and goes
                    ' on to the defaults prompt. Yes falls through to save and restart.
                    If retB = MsgBoxResult.Cancel Then
                        cboCart(ThisStoreNdx).SelectedIndex = 0
                        Exit Sub
                    ElseIf retB = MsgBoxResult.No Then
                        GoTo MsgSkip
                    End If
                    DefaultCart = cboCart(ThisStoreNdx).Text
                    iniChanged = True
                    SaveSettings(Nothing, "")
                    ' Starts a new minimized copy of the program from its own folder. DoEvents
                    ' lets pending messages run before CloseEnd shuts this instance down.
                    Shell(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName, AppWinStyle.MinimizedFocus)
                    Application.DoEvents()
                    CloseEnd()
                End If

            End If

            ' Licensed editions above level 7, outside testing mode and outside the sample
            ' company, treat a cart different from DefaultCart as needing a restart. This applies
            ' only when the company name matches one of two specific names.
            If Not pvTrial Then
                If thisPV > 7 Then
                    If Not MyTesting Then
                        If cboCart(ThisStoreNdx).Text = DefaultCart Then
                        Else
                            If Not QBPOSCommon.IsSampleCompany Then
                                If CBool(InStr(UCase(QBPOSCommon.QBCompanyName), UCase("CyraBex"))) _
                                    OrElse CBool(InStr(UCase(QBPOSCommon.QBCompanyName), UCase("Minezo Pub"))) Then
                                    Msg = "Interface set, program must restart to take effect. Restart or cancel"
                                    fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)

                                    ' The message box result is not checked, so the settings are
                                    ' saved and the program restarts whichever button is pressed.
                                    retB = MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
                                    iniChanged = True
                                    SaveSettings(Nothing, "")

                                    Shell(My.Application.Info.DirectoryPath & "\" & My.Application.Info.AssemblyName, AppWinStyle.MinimizedFocus)
                                    Application.DoEvents()
                                    CloseEnd()
                                ElseIf thisPV < 7 Then
                                    Msg = "This version does not allow multiple carts"
                                    MyMsgBox(Msg, MsgBoxStyle.Information, "VelmeLor", Nothing, Nothing, Nothing)
                                    If Len(DefaultCart) > 0 Then
                                        cboCart(ThisStoreNdx).Text = DefaultCart
                                    End If
                                    Exit Sub
                                End If
                            End If
                        End If
                    End If
                End If
            End If
' Reached after the edition checks, or directly when the first-cart prompt is answered No.
MsgSkip:
            retB = MsgBox("Restore defaults to change of carts?", MsgBoxStyle.YesNo)
            If retB = MsgBoxResult.Yes Then
                ' If Index is non-negative it replaces the current store index, so the defaults
                ' are cleared for the interface whose cart changed, not necessarily the one shown
                ' in cboStoreCurrent.
                If ThisStoreNdx < 0 Then ThisStoreNdx = 0
                FormMain.txtPattern.Text = "*.*"
                If Not Index < 0 Then
                    ThisStoreNdx = CShort(Index)
                End If
                ' Restoring defaults clears the cart path, base URL and order status code lists,
                ' sets the customer option to not-set-up, turns off ignore-if-blank and unchecks
                ' every advanced store option for that interface.
                FormMain.txtCartPath(ThisStoreNdx).Text = ""
                FormStores.txtBaseURL.Item(ThisStoreNdx).Text = ""
                FormStores.optCustNotSetUp.Item(ThisStoreNdx).Checked = True

                FormMain.txtOrderStatusCodesIgnore.Item(ThisStoreNdx).Text = ""
                FormMain.txtOrderStatusCodesAccept.Item(ThisStoreNdx).Text = ""
                FormMain.txtOrderStatusCodesPending.Item(ThisStoreNdx).Text = ""
                FormMain.chkStatusIgnoreIfBlank.Item(ThisStoreNdx).Checked = False

                For Ndx = 0 To frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1
                    frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(Ndx, False)
                Next Ndx
                For Ndx = 0 To frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1
                    frmStoresAdvanced.lstOptsStore(ThisStoreNdx).SetItemChecked(Ndx, False)
                Next Ndx
                ' Carts whose name ends in "{ODBC}" (for example, "EIS{ODBC}" has those 6
                ' characters as its right-hand part) are offered the connection-string dialog.
                If Strings.Right(FormStores.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then
                    retB = MsgBox("Invoke Connection String build?", MsgBoxStyle.YesNo)
                    If retB = MsgBoxResult.Yes Then
                        Fil = FormStores.txtCartPath(ThisStoreNdx).Text
                        frmConnectionString.ShowDialog()
                    End If
                End If
            End If
            ' CartSetup runs with the selected store's cart whether or not defaults were restored.
            CartSetup(cboCart(ThisStoreNdx).Text, False, "")
        End If

    End Sub

    ''' <summary>
    ''' Editions below level 7 that are not trial, test or sample company setups allow only
    ''' DefaultCart. Any other text is reported and replaced by DefaultCart. The local Cancel flag
    ''' does not cancel the event.
    ''' </summary>
    Private Sub cboCart_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = GetCTLIndex(eventSender)

        If Not MainComplete Then Exit Sub
        If thisPV < 7 Then
            If Not pvTrial Then
                If Not MyTesting Then
                    If Not QBPOSCommon.IsSampleCompany Then
                        Msg = "This edition only supports 1 cart"
                        If cboCart(Index).Text = DefaultCart Then
                            ' When the cart already equals DefaultCart under this limit, the
                            ' method returns before ThisCartNdx is updated.
                            Exit Sub
                        Else
                            MyMsgBox(Msg, MsgBoxStyle.Information, "VelmeLor", Nothing, Nothing, Nothing)
                            cboCart(Index).Text = DefaultCart
                            Cancel = True
                        End If
                    End If
                End If
            End If
        End If
        ' SelectedIndex is -1 when the text matches no list entry, so ThisCartNdx can end up
        ' negative.
        ThisCartNdx = cboCart(Index).SelectedIndex
    End Sub

    Private Sub cboStoreCurrent_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboStoreCurrent.SelectedIndexChanged
        If Not MainComplete Then Exit Sub
        ' The file pattern follows the store type: tar archives for Yahoo and text files for
        ' Amazon. Other stores get a .txt pattern only if the current pattern ends in "tar", so a
        ' user-typed pattern otherwise survives the switch.
        Select Case Me.cboStoreCurrent.Text
            Case "Yahoo"
                Me.txtPattern.Text = "*.tar"
            Case "Amazon", "AmazonSettlement"
                Me.txtPattern.Text = "*.txt"
            Case Else
                If Strings.Right(Me.txtPattern.Text, 3) = "tar" Then
                    Me.txtPattern.Text = "LorveTor*.txt"
                End If
        End Select

        ThisStoreNdx = cboStoreCurrent.SelectedIndex
        ' Editions below level 7, except the sample company, allow only interface 0. Setting
        ' SelectedIndex back to 0 raises this event again, and that second pass goes through
        ' because the index is 0.
        If ThisStoreNdx <> 0 Then
            If thisPV < 7 Then
                If Not QBPOSCommon.IsSampleCompany Then
                    MyMsgBox("Only 1 Interface is supported in this edition", Nothing, "", Nothing, Nothing, Nothing)
                    ThisStoreNdx = 0
                    cboStoreCurrent.SelectedIndex = ThisStoreNdx
                End If
            End If
        End If
        ' The cart for the chosen interface is set up, and then the downloaded-file list is
        ' refreshed.
        CartSetup(Me.cboCart.Item(ThisStoreNdx).Text, False, "")

        filXLS.Refresh()

    End Sub

    ''' <summary>
    ''' As on the interface forms, the store follows the tab: an interface tab (TabStore1 is
    ''' interface 0) picked after start-up makes its interface the current one through
    ''' cboStoreCurrent. The other tabs, and interfaces not in the list, leave it as it is.
    ''' </summary>
    Private Sub SSTab1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SSTab1.SelectedIndexChanged
        If Not MainComplete OrElse SSTab1.SelectedTab Is Nothing Then Exit Sub
        If Not UCase(SSTab1.SelectedTab.Name).StartsWith("TABSTORE") Then Exit Sub
        Dim Ndx As Integer = CInt(Val(Mid(SSTab1.SelectedTab.Name, Len("TabStore") + 1))) - 1
        If Ndx >= 0 AndAlso Ndx < cboStoreCurrent.Items.Count AndAlso Ndx <> cboStoreCurrent.SelectedIndex Then
            cboStoreCurrent.SelectedIndex = Ndx
        End If
    End Sub

    ''' <summary>
    ''' Housekeeping runs first, then every download is started with an empty argument.
    ''' </summary>
    Private Sub cmdAllDownloads_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAllDownloads.Click
        If Not MainComplete Then Exit Sub
        GeneralHouseKeeper()
        DoCmdAllDownloads("")
    End Sub
End Class
