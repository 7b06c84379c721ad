Imports Microsoft.Office.Interop
Imports Newtonsoft.Json
Imports System.Net.Http
Imports LorveTorAmazonSupportClass

Partial Friend Class frmSettings
    Inherits System.Windows.Forms.Form

    Private Sub optCurrencyNone_CheckedChanged(sender As Object, e As EventArgs) Handles optCurrencyNone.CheckedChanged
        ' Only shows a notice. The currency source chosen here is not applied until the program
        ' restarts with saved settings.
        lblMsg.Text = "Change to take effect on next program restart if the settings are saved "
    End Sub
    Private Sub optCurrencyWebServiceX_CheckedChanged(sender As Object, e As EventArgs) Handles optCurrencyWebServiceX.CheckedChanged
        lblMsg.Text = "Change to take effect on next program restart if the settings are saved "
    End Sub

    Private Sub cboAPIVersionCA_Click(sender As Object, e As EventArgs) Handles cboAPIVersionCA.Click

    End Sub

    ''' <summary>
    ''' Validated, Validating and SelectedIndexChanged all apply the same mapping, so the block size
    ''' label stays in step however the combo's value changes. "v6" gives 1000. The test against
    ''' "v3" is a text comparison, so "v2" or "v3" give 250, while "v4" or "v5" leave the label as
    ''' it was.
    ''' </summary>
    Private Sub cboAPIVersionCA_Validated(sender As Object, e As EventArgs) Handles cboAPIVersionCA.Validated

        If cboAPIVersionCA.Text = "v6" Then
            lblCAMaxItemsPerBlock.Text = "1000"
        ElseIf cboAPIVersionCA.Text <= "v3" Then
            lblCAMaxItemsPerBlock.Text = "250"
        End If

    End Sub

    Private Sub cboAPIVersionCA_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles cboAPIVersionCA.Validating
        If cboAPIVersionCA.Text = "v6" Then
            lblCAMaxItemsPerBlock.Text = "1000"
        ElseIf cboAPIVersionCA.Text <= "v3" Then
            lblCAMaxItemsPerBlock.Text = "250"
        End If

    End Sub

    Private Sub cboAPIVersionCA_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAPIVersionCA.SelectedIndexChanged

        If cboAPIVersionCA.Text = "v6" Then
            lblCAMaxItemsPerBlock.Text = "1000"
        ElseIf cboAPIVersionCA.Text <= "v3" Then
            lblCAMaxItemsPerBlock.Text = "250"
        End If

    End Sub

    Private Sub chkCAMultiSendItemUpdates_CheckedChanged(sender As Object, e As EventArgs) Handles chkCAMultiSendItemUpdates.CheckedChanged

        ' Changes made before MainComplete is set are ignored, so loading saved settings into the
        ' boxes does not trigger the edition check.
        If MainComplete = False Then Return
        ' Using both multi-send options together needs edition level 9. Below that, only the box
        ' just ticked is cleared. Clearing it raises CheckedChanged again, but the condition is
        ' then false, so the handler does not loop.
        If chkCAMultiSendItemUpdates.Checked = True AndAlso chkCAMultiSendItemsPerRequest.Checked = True AndAlso thisPV < 9 Then
            MsgBox("Both Multiple send items and Multiple send request are available in the " & pvLevelsAR(9) & " Edition ")
            chkCAMultiSendItemUpdates.Checked = False
        End If

    End Sub

    Private Sub chkCAMultiSendItemsPerRequest_CheckedChanged(sender As Object, e As EventArgs) Handles chkCAMultiSendItemsPerRequest.CheckedChanged

        If MainComplete = False Then Return
        If chkCAMultiSendItemUpdates.Checked = True AndAlso chkCAMultiSendItemsPerRequest.Checked = True AndAlso thisPV < 9 Then
            MsgBox("Both Multiple send items and Multiple send request are available in the " & pvLevelsAR(9) & " Edition ")
            chkCAMultiSendItemsPerRequest.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Runs in two phases. The first optionally pings every marketplace service and asks whether to
    ''' continue. The second checks, for every store on that cart, that the stored profile/local ID
    ''' passes two separate authorization lookups. The results are written to the debug log, the
    ''' status label and a message box.
    ''' </summary>
    Private Sub cmdCATestConnection_Click(sender As Object, e As EventArgs) Handles cmdCATestConnection.Click
        Dim I As Integer = 0
        Dim CAResults9 As String = ""
        Dim CAResults As String = ""
        Dim CAResults5 As String = ""
        Dim CAResults6 As String = ""
        Dim CAResults7 As String = ""
        Dim CAResults8a As String = ""
        Dim CAResults8 As String = ""
        Dim SC As String = ""
        Dim CAErMsg As String = ""
        Dim rAR() As String = Nothing

        ' retB is shared state. When the ping is done, its answer is overwritten by the
        ' "Continue?" prompt, and that second answer decides whether phase two runs.
        retB = MsgBox("Check Channel Advisor Main Services? ", MsgBoxStyle.YesNo)
        Dim CheckMainServices As Boolean = retB = vbYes
        If CheckMainServices Then
            LblMsgUpdate(lblMsg, "Pinging Channel Advisor main services ", "")
            If ChannelAdvsiorPingAllServices(rAR, CAErMsg) Then
                I = I
            End If
            ' Each entry of rAR is expected to be a service name and a status separated by a tab.
            ' The entries are joined one per line for the log and the prompt.
            CAResults9 = Join(rAR, vbCrLf)

            fnDebug("CA test Connection " & CAResults9, 5, False, True, True, False, False, 100000, 10000000)
            retB = MsgBox("Channel Advisior Service Ping Results " & vbCrLf & CAResults9 & vbCrLf & "Continue?", MsgBoxStyle.YesNo)
        Else
            ' When the ping is skipped, a three-element array is faked with an Admin entry marked
            ' OK. This lets the length and status checks below pass, so the ID checks run without
            ' contacting the services first.
            ReDim rAR(2)
            rAR(0) = "Admin" & vbTab & "OK"
        End If

        If retB = vbYes OrElse CheckMainServices = False Then

            LblMsgUpdate(lblMsg, "Check Profile/Local IDs in Channel Advisor ", "")

            ' rAR(0) is treated as the Admin service line. Its second tab field must read exactly
            ' "OK" before any store is tested.
            If Not rAR Is Nothing AndAlso rAR.Length > 1 Then
                sAR = Split(rAR(0), vbTab)
                If sAR(1) = "OK" Then
                    CAResults = ""
                    ' Store indexes run over the count of FormMain.cboStoreCurrent. The FormStores
                    ' control arrays are assumed to be in the same order and at least as long.
                    For ThisStoreNdx = 0 To FormMain.cboStoreCurrent.Items.Count - 1
                        If FormStores.cboCart(ThisStoreNdx).Text = "ChannelAdvisors" Then
                            CAResults &= FormStores.txtStoreName(ThisStoreNdx).Text & " Local/Profile ID="
                            If FormStores.txtPW(ThisStoreNdx).Text = "" Then
                                CAResults &= "BLANK - Cannot Test"
                            Else
                                LblMsgUpdate(lblMsg, "Check Profile/Local IDs in Channel Advisor for Account=" & FormStores.txtStoreName(ThisStoreNdx).Text, "")
                                ' The decoded password field is the ID being tested. It is
                                ' appended to the result text and passed to both lookups.
                                CAResults9 = DecodePSWD(FormStores.txtPW(ThisStoreNdx).Text)
                                CAResults &= CAResults9
                                ' Checks (1) and (2) always both run, whatever the first returns.
                                ' Each appends its own line, so a store can show OK for one and a
                                ' problem for the other.
                                If Not ChannelAdvisorGetAuthList(CAResults9, -4, "", "", CAErMsg) Then
                                    CAResults &= " problem (1) " & CAErMsg & vbCrLf
                                Else
                                    CAResults &= " OK (1) " & vbCrLf
                                End If

                                If Not ChannelAdvisorGetAuthListByProfileID(CAResults9, CAErMsg, -3, False) Then
                                    CAResults &= " problem (2) " & CAErMsg & vbCrLf
                                Else
                                    CAResults &= " OK (2) " & vbCrLf
                                End If
                            End If
                        End If
                    Next
                Else
                    CAResults = "Channel Advisor Admin Service is not enabled " & vbCrLf
                End If
            Else
                CAResults = "Could Ping the Channel Advisor Admin server " & vbCrLf
            End If

            ' Line breaks are replaced with spaces so the whole report fits on one log line and in
            ' the single-line status label.
            fnDebug("CA Test Connection " & Replace(CAResults, vbCrLf, " "), 5, False, True, True, False, False, 100000, 10000000)
            LblMsgUpdate(lblMsg, "Channel Advisor Connection Test Complete " & Replace(CAResults, vbCrLf, " "), "")
            MsgBox("Channel Advisor results " & vbCrLf & CAResults)
        End If


    End Sub
    ''' <summary>
    ''' Shows only the option controls that the chosen customization method uses. It also refreshes
    ''' the shared separator and the uppercase suffix array from the boxes.
    ''' </summary>
    Private Sub cboItemNameCustomization_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboItemNameCustomization.SelectedIndexChanged

        Dim I As Integer = 0

        ' The text is trimmed so that it compares exactly with ItemCustomizationLocationSuffixCon
        ' here and in DoItemCustomizations.
        cboItemNameCustomization.Text = Trim(cboItemNameCustomization.Text)

        If cboItemNameCustomization.Text = ItemCustomizationLocationSuffixCon Then

            lblItemCustomizationOpt1.Text = "Suffix separator *use ~ for spaces"
            lblItemCustomizationOpt1.Visible = True
            ' A tilde stands for a space, so the default "~-~" becomes " - ". An item named "Shirt
            ' - Store2" then splits into "Shirt" and "Store2".
            If txtItemCustomizationOpt1.Text = "" Then txtItemCustomizationOpt1.Text = "~-~"
            ItemCustomizationSplitValue = Replace(txtItemCustomizationOpt1.Text, "~", " ")
            txtItemCustomizationOpt1.Visible = True

            ' In this mode, Opt2 holds the preferred location suffix, its check box turns on the
            ' quantity test, and Opt3 holds the default suffix.
            lblItemCustomizationOpt2.Text = "First try  "
            lblItemCustomizationOpt2.Visible = True
            txtItemCustomizationOpt2.Visible = True

            chkItemCustomizationOpt2.Text = "If Enough Qty "
            chkItemCustomizationOpt2.Visible = True

            lblItemCustomizationOpt3.Text = "Default to "
            lblItemCustomizationOpt3.Visible = True
            txtItemCustomizationOpt3.Visible = True

        Else
            ' Any other method hides every option control, including the two check boxes that the
            ' location suffix mode never shows.
            lblItemCustomizationOpt1.Visible = False
            txtItemCustomizationOpt1.Visible = False
            chkItemCustomizationOpt1.Visible = False

            lblItemCustomizationOpt2.Visible = False
            txtItemCustomizationOpt2.Visible = False
            chkItemCustomizationOpt2.Visible = False

            lblItemCustomizationOpt3.Visible = False
            txtItemCustomizationOpt3.Visible = False
            chkItemCustomizationOpt3.Visible = False

        End If
        ' The list is built once, with the preferred box before the default box. Later selections
        ' reuse it.
        If txtItemCustomizationSuffixes Is Nothing Then
            txtItemCustomizationSuffixes = New List(Of TextBox)
            txtItemCustomizationSuffixes.Add(txtItemCustomizationOpt2)
            txtItemCustomizationSuffixes.Add(txtItemCustomizationOpt3)
        End If
        I = 0
        ' The array gets one slot per box, here two. The first non-empty suffix goes to index 0
        ' and any later one to index 1. For example, if Opt2 is empty and Opt3 is "MAIN", index 0
        ' holds "MAIN" and index 1 stays Nothing.
        ReDim ItemCustomizationItemSuffixesAR(txtItemCustomizationSuffixes.Count - 1)
        For Each TXT In txtItemCustomizationSuffixes
            If TXT.Text <> "" Then
                ItemCustomizationItemSuffixesAR(I) = TXT.Text.ToUpper()
                I = 1
            End If
        Next

    End Sub

    ''' <summary>
    ''' Applies the selected item name customization to one order line. It returns pItem unchanged
    ''' when nothing applies, the mapped name on success, and a value starting with "---" when
    ''' mapping fails. pSize and pAttr may be overwritten by the mapping.
    ''' </summary>
    Function DoItemCustomizations(ByRef pItem As String, ByRef pSize As String, ByRef pAttr As String, Optional ByVal pQty As Double = -99, Optional ByRef pOutReason As String = "") As String
        Dim Reasons As String = ""
        Dim Fld As String = ""
        Dim TheName As String = ""
        Dim TheValue As String = ""
        Dim SaveItem As String = ""
        Dim NewItem As String = ""
        DoItemCustomizations = pItem
        ' Clears the shared prompt answer before any error dialog this call may show, so a later
        ' read of retB does not see an older reply.
        retB = 0
        pOutReason = ""


        On Error GoTo L2

        fnDebug("Item Name Customization By Location Suffix Enter" & pItem & " " & ItemCustomizationDoneOnItem, 5, False, True, True, False, False, 100000, 10000000)

        ' ItemCustomizationDoneOnItem prevents a line from being mapped twice. In that case pItem
        ' is returned unchanged with the reason "Already done".
        If ItemCustomizationDoneOnItem = True Then
            pOutReason = "Already done "
            GoTo TheEnd
        End If

        cboItemNameCustomization.Text = Trim(cboItemNameCustomization.Text)
        ' No method selected means no customization, so pItem is returned.
        If cboItemNameCustomization.Text = "" Then GoTo TheEnd

        If cboItemNameCustomization.Text = ItemCustomizationLocationSuffixCon Then
            ' The separator is worked out again from the box on every call, because the selection
            ' handler may not have run since the box was last edited.
            ItemCustomizationSplitValue = Replace(txtItemCustomizationOpt1.Text, "~", " ")
            DoItemCustomizations = ItemNameCustomizationByLocationSuffix(pItem, pSize, pAttr, pQty, pOutReason)
            ' An empty result comes from the callee's error handler. Prefixing "---" turns both
            ' failure forms into one marker: "" becomes "---" and "---X" becomes "------X".
            ' Callers only need to test StartsWith("---").
            If DoItemCustomizations = "" OrElse DoItemCustomizations.StartsWith("---") Then
                Msg = "Item Name Customization error" & vbCrLf & pOutReason
                DoItemCustomizations = "---" & DoItemCustomizations
                DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & pItem & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            End If

        Else
            ' An unrecognised method leaves the name as pItem and only sets the reason.
            pOutReason = "Unknown Customization method"
        End If

TheEnd:
        fnDebug("Do Item Customizations Exit " & DoItemCustomizations & " " & pOutReason & " was done=" & ItemCustomizationDoneOnItem, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
L2:
        ' With MyTesting set, execution stops in the debugger and then retries the failing line.
        ' Otherwise a critical error is reported and "" is returned through TheEnd, so the exit
        ' log still runs.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Do Item Customizations Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        DoItemCustomizations = ""
        Resume TheEnd

    End Function
    ''' <summary>
    ''' Maps a line to a location-specific item. It first strips a known location suffix from the
    ''' current item's description to get the base name, then queries every item with that base
    ''' name, size and attribute. It tries the preferred-suffix item, then the plain item, then the
    ''' default-suffix name. As a side effect it sets the shared ThisItemNdx and ThisItemListID, and
    ''' it may set SkipOrder.
    ''' </summary>
    Function ItemNameCustomizationByLocationSuffix(ByRef pItem As String, pSize As String, pAttr As String, pQty As Double, Optional ByRef pOutReason As String = "") As String
        'This code was designed to have the item separate name code be seperated by location name rather than both lines prefixed with a code
        Dim I As Integer = 0
        Dim Fld As String = ""
        Dim SplitValue As String = ""
        Dim Reason As String = ""
        Dim Reason2 As String = ""
        Dim Reason3 As String = ""
        Dim OutReason2 As String = ""
        Dim OutReason3 As String = ""
        Dim TheSuffix As String = ""
        Dim TheValue As String = ""
        ItemNameCustomizationByLocationSuffix = pItem
        On Error GoTo L2
        Dim SaveItem As String = ""
        Dim TXT1 As TextBox = txtItemCustomizationOpt1
        Dim TXT2 As TextBox = txtItemCustomizationOpt2
        Dim TXT3 As TextBox = txtItemCustomizationOpt3
        Dim ChkBox2 As CheckBox = chkItemCustomizationOpt2
        Dim Q As Double = pQty
        Dim SaveAttr As String = ""
        Dim SaveSize As String = ""

        Dim AltItemListID As String = ""
        Dim SC As String = ""
        Dim rAR() As String = Nothing
        Dim QIR As Interop.qbposfc4.IItemInventoryRet = Nothing
        Dim QIR2 As Interop.qbposfc4.IItemInventoryRet = Nothing
        Dim TrackSNItemType As Interop.qbposfc4.ENItemType = Nothing
        Dim WantItemListID As String = ""
        Dim RetNdx As Integer = 0
        Dim AltMatchName As String = ""
        Dim OrigItemQty As Double = 0
        Dim OrigItem As String = ""
        Dim OrigAttr As String = ""
        Dim OrigSize As String = ""
        Dim IC As Collection = Nothing
        Dim SaveNdx As Integer = ThisItemNdx

        GetFldIfThere(AltItemListID, pgmFALU, False, 0, False, Nothing, True)

        fnDebug("Item Name Customization By Location Suffix Enter" & pItem & " " & ItemCustomizationDoneOnItem & " Alt=" & AltItemListID & " itemndx=" & ThisItemNdx, 5, False, True, True, False, False, 100000, 10000000)

        If ItemCustomizationDoneOnItem = True Then
            pOutReason = "Already done "
            GoTo TheEnd
        End If

        ' ThisItemNdx must already point at the main item found by the caller. A negative index
        ' returns pItem unchanged.
        If ThisItemNdx < 0 Then
            pOutReason = "Main item not found " & pItem
            GoTo TheEnd
        End If

        If AltItemListID = "" Then
        End If

        SplitValue = ""
        ' SplitValue is used to test and build names below. The strip step uses the shared
        ' ItemCustomizationSplitValue, which DoItemCustomizations sets from the same box.
        SplitValue = Replace(Trim(TXT1.Text), "~", " ")
        If SplitValue = "" Then
            pOutReason = "No Sep"
            GoTo TheEnd
        End If

        If ThisItemNdx < 0 Then
            pOutReason = "Item Ndx < 0 " & ThisItemNdx & " for " & Item
            GoTo TheEnd
        End If

        OrigItem = ItemXDesc1AR(ThisItemNdx)

        ' Worked example: "Shirt - Store2" split on " - " gives "Shirt" and "Store2". If "Store2"
        ' matches a suffix box with Like, so the boxes may hold wildcards, the last piece is
        ' dropped and the base is "Shirt". "Shirt - Blue" with no matching box stays whole.
        sAR = Split(OrigItem, ItemCustomizationSplitValue)
        If sAR.Length > 1 Then
            TheSuffix = sAR(sAR.Length - 1)
            For Each TXT In Me.txtItemCustomizationSuffixes

                If TheSuffix Like TXT.Text Then
                    ReDim Preserve sAR(sAR.Length - 2)
                    OrigItem = Join(sAR, ItemCustomizationSplitValue)
                    Exit For
                End If
            Next
        End If
        ' Size and attribute are taken from the cached main item. Both are passed ByRef, so the
        ' caller sees these values.
        pSize = ItemXSizeAR(ThisItemNdx)
        pAttr = ItemXAttributeAR(ThisItemNdx)

        If Q < 0 Then
        End If

        ' Fetches every item whose description equals the base name with the same attribute and
        ' size into IC. If the query fails, the method exits returning pItem with the query's
        ' reason.
        If Not QBPOSItemQuerySub(-9999, "", "", OrigItem, "", "", "", "", "", "", "", "", "", "", False, True, 100, Nothing, Nothing, Nothing, "", IC, True, False, -9999, False, "", 1, Interop.qbposfc4.ENMatchNumericCriterion.mncEqual, pAttr, pSize, 0, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, pOutReason) Then
            GoTo TheEnd
        End If

        ' Default name, for example "Shirt" & " - " & "Main" gives "Shirt - Main".
        AltMatchName = OrigItem & SplitValue & TXT3.Text

        ' When quantity checking is on and the order needs more than the default item has on hand,
        ' for example 5 against 3, WantItemListID is cleared. This marks the default as unusable.
        ' The default pQty of -99 passes every quantity test.
        RetNdx = GetThisItemNdx(AltMatchName, pSize, pAttr, True, True, QIR2, "", False, -4, pOutReason)
        If RetNdx > -1 AndAlso Not QIR2 Is Nothing Then
            WantItemListID = QIR2.ListID.GetValue()
            OrigItemQty = QIR2.QuantityOnHand.GetValue()
            If pQty > OrigItemQty AndAlso ChkBox2.Checked Then
                WantItemListID = ""
            End If
        End If

        ' Fewer than two matches means there are no location variants to choose between, so pItem
        ' is returned.
        If IC Is Nothing OrElse IC.Count < 2 Then
            pOutReason = "No item query count or 0 or 1 entries " & OrigItem & " Attr=" & pAttr & " Size=" & pSize & " Row=" & InCntWorkingOn
            GoTo TheEnd
        End If

        ' First pass: looks for the preferred location item. Along the way, every item returned by
        ' the query that is not yet cached is added to the item arrays, so the lookups by ListID
        ' below can find it.
        For Each QIR In IC

            TrackSNItemType = QIR.ItemType.GetValue()
            Fld = ""
            TheValue = QIR.ListID.GetValue()
            SC = QIR.Desc1.GetValue()
            ThisItemNdx = -3333
            I = GetThisItemNdx("", "", "", False, True, Nothing, TheValue, True, -4, pOutReason)
            If I < 0 Then
                FormMain.AddItemToARandCollection("", QIR, TrackSNItemType, -4, True, Nothing, "", pOutReason)
            End If

            ' Only the text after the last separator is compared, and it must equal the Opt2 box
            ' exactly (no Like here).
            If SC.Contains(SplitValue) Then
                rAR = Split(SC, SplitValue)
                Fld = rAR(rAR.Length - 1)
                If Fld = TXT2.Text Then
                    B = True
                    If ChkBox2.Checked Then
                        D = QIR.QuantityOnHand.GetValue()
                        B = pQty <= D
                    End If

                    ' On success, the shared index and ListID are pointed at the matched item and
                    ' the method exits.
                    If B Then
                        ItemNameCustomizationByLocationSuffix = SC
                        TheValue = QIR.ListID.GetValue()
                        ThisItemNdx = GetThisItemNdx("", "", "", False, False, Nothing, TheValue, True, -4, pOutReason)
                        ThisItemListID = TheValue
                        GoTo TheEnd
                    End If
                    ' Only the first item with the preferred suffix is considered. If it is short
                    ' of stock, the search moves on to the plain item.
                    Exit For
                End If
            End If

        Next

        ' Second pass: takes the first description with no separator, which is the plain item.
        For Each QIR In IC
            Fld = ""
            SC = QIR.Desc1.GetValue()
            If Not SC.Contains(SplitValue) Then
                ThisItemNdx = -2222
                B = True
                If ChkBox2.Checked Then
                    D = QIR.QuantityOnHand.GetValue()
                    B = pQty <= D
                End If
                ' The plain item is accepted when it has enough stock, or when the default was not
                ' found or was short. For example, if the preferred item and the default are both
                ' short, the plain item is still chosen.
                If B OrElse WantItemListID = "" Then
                    ItemNameCustomizationByLocationSuffix = SC
                    ThisItemListID = QIR.ListID.GetValue()
                    ThisItemNdx = GetThisItemNdx("", "", "", False, False, Nothing, ThisItemListID, True, -4, pOutReason)

                    I = I

                    GoTo TheEnd
                End If
                ' Only the first plain item is considered. If it is short and the default is
                ' usable, the default below is used.
                Exit For
            End If
        Next

        ' Reached with an empty WantItemListID only when neither the preferred item nor the plain
        ' item was taken and the default is missing or short. Answering Yes marks the order in
        ' SkipOrder and returns the current result.
        If WantItemListID = "" Then
            FormMain.lblMsg.Text = "Item Customization failure - item (" & AltMatchName & ") not found "
            fnDebug(FormMain.lblMsg.Text & " INCBLS, no last item " & AltMatchName & "/" & pSize & "/" & pAttr, 5, False, True, True, False, False, 100000, 10000000)

            Msg = FormMain.lblMsg.Text & vbCrLf & vbCrLf & "Reply Yes to continue skipping the order and use the main item otherwise will skip order "
            DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & AltMatchName & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then
                SkipOrder = OrderIDStr
                GoTo TheEnd
            End If
        End If

        I = I
        ' Falls back to the default location item, using the index and ListID recorded by the
        ' lookup before the passes.
        ThisItemNdx = RetNdx
        ThisItemListID = WantItemListID
        ItemNameCustomizationByLocationSuffix = AltMatchName

TheEnd:
        fnDebug("Item Name Customization By Location Suffix Exit " & ItemNameCustomizationByLocationSuffix & " " & pOutReason & " Sep=" & SplitValue & " alt=" & AltItemListID & " qty=" & Q, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
L2:
        ' Same handling as in DoItemCustomizations. The "" returned here is turned into the "---"
        ' failure marker by that caller.
        Ern = Err.Number : Erd = Err.Description
        Msg = "Item Name Customization By Location Suffix Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        End If
        DoErrorsNoReturnCancelStop(Msg, "CRITICAL", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ItemNameCustomizationByLocationSuffix = ""
        Resume TheEnd

    End Function


End Class
