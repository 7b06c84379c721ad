Option Strict Off
Option Explicit On
Imports VelmeLor.CommonM
Imports Interop.qbposfc4
''' <summary>
''' Lets the user decide what to do with one imported item that has no match in the point-of-sale
''' item list, and passes that choice back through shared module state. The caller fills the dialog
''' with Logical_Form_Load and shows it. Each button then either adds the item through
''' frmMain.AddTheItem, records a replacement mapping with AddToRepTab, or toggles bStop, and sets
''' Item or UseItem before hiding the form. SetAddCmds and SetMapCmds keep the buttons consistent
''' with whether a target item is selected in cboItem. Several handlers depend on the module-level
''' retB holding the answer to the latest confirmation box.
''' </summary>
Friend Class frmNotFoundDialog
	Dim sAE As String 'Ex sAE = 'Cost of Goods Sold:Purchases:*:6640 Fee
	Dim sAC As String 'sAC = 'Expenses:Exterminator
	Dim sAI As String 'Ex sAI = 'Other Current Asset:Inventory Asset
	Dim sAA As String 'Ex sAA = 'Other Current Asset:Sales Tax Payable
	Dim sTax As String
	''' <summary>
	''' Set on each add: "T" when sales tax is in use and the Not Taxable box is ticked, otherwise
	''' blank, then passed to AddTheItem.
	''' </summary>
	Dim TaxableStr As String
    Private Sub cboItem_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cboItem.SelectedIndexChanged
        Dim i As Integer = 0
        Dim ICnt As Integer = 0
        Dim Xndx As Integer = 0
        Dim Ndx As Integer = 0

        On Error GoTo cboItem_Err
        ' The blank first entry means no target is picked, so only a plain add makes sense: Add is
        ' enabled while Add-as-Sub and both map buttons are disabled.
        If cboItem.Text = "" Then
            SetAddCmds(True, True)
            lblItemDescInQB.Text = ""
            Exit Sub
        End If

        ' A negative sentinel marks "no match" so the check after the loop can tell a miss from
        ' index 0.
        ThisItemNdx = -8181
        ' Matches by exact full name against the shared ItemXFNAR list, so the result is the list
        ' index and not the combo index.
        For ICnt = 0 To ItemXndx - 1
            If cboItem.Text = ItemXFNAR(ICnt) Then
                ThisItemNdx = ICnt
                Exit For
            End If
        Next

        If ThisItemNdx < 0 Then
            lblMsg.Text = "Item not found in table"
            lblItemDescInQB.Text = ""
            Exit Sub
        End If
        lblItemDescInQB.Text = ItemXDesc1AR(ThisItemNdx)
        ' With a real target chosen, plain Add turns off and Add-as-Sub plus the map buttons turn
        ' on.
        SetAddCmds(False, True)
        Exit Sub
cboItem_Err:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Not Found cboItem_Click Err=" & Ern & " " & Erd
        ' In testing builds, Stop breaks into the debugger before the error is logged and
        ' execution resumes after the failing line.
        If MyTesting Then Stop
        Call fnDebug(Msg, 5)
        StatusMessage = Erd
        Resume Next
        DoErrorsNoReturnStd(Msg, "ERROR")
    End Sub


	''' <summary>
	''' Returns the default False, because no value is ever assigned; only the cursor changes, with
	''' True restoring the normal cursor.
	''' </summary>
	Private Function SetClts(ByRef pTF As Object) As Boolean
		If pTF Then
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
		Else
			System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
		End If
	End Function
	'Called on entry and after every add
	Private Function SetAddCmds(ByRef pTF As Object, Optional ByRef pDoMapCmds As Object = True) As Boolean
		cmdAddIt.Enabled = pTF
		cmdAddItAsSub.Enabled = Not pTF
		If pDoMapCmds Then SetMapCmds(Not pTF)
		Return True
	End Function
	Private Function SetMapCmds(ByRef pTF As Object) As Boolean
		cmdMapItPerm.Enabled = pTF
		cmdMapItTemp.Enabled = pTF
		' Permanent mapping is only offered when frmMain's Replace Items option is ticked; the
		' temporary button still follows pTF, and AddToRepTab then refuses with its own message.
		If frmMain.chkReplaceItems.CheckState = System.Windows.Forms.CheckState.Unchecked Then
			cmdMapItPerm.Enabled = False
			cmdMapItTemp.Enabled = pTF
		End If
		Return True
	End Function
    Private Sub chkItemsShowMajor_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkItemsShowMajor.CheckStateChanged
        ' Rebuilding the list applies or removes the depth filter at once.
        FillCBOItem()
    End Sub
    Private Sub cmdAddAll_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAddAll.Click
        On Error GoTo cmdAddAll_Err
        Dim n As Integer

        Dim ItemDepthStr As String = cboItem.Text

        ' With a selected parent, the prompt reads, for example, "Add ALL Items to QB under
        ' Tools?".
        If ItemDepthStr <> "" Then ItemDepthStr = " under " & ItemDepthStr
        retB = MsgBox("Add ALL Items to QB" & ItemDepthStr & "?", MsgBoxStyle.YesNo)
        If retB = vbNo Then Exit Sub

        ' Copies this dialog's choices into frmMain's import settings so that later missing items
        ' are added without asking. Blank account choices leave the main form's value as it was.
        With frmMain
            .chkAddItem.Checked = True
            If cboAccntAssetThis.Text <> "" Then .cboAccntAsset.Text = cboAccntAssetThis.Text
            If cboAccntCOGSThis.Text <> "" Then .cboAccntCOGS.Text = cboAccntCOGSThis.Text
            If cboAccntExpenseThis.Text <> "" Then .cboAccntExpense.Text = cboAccntExpenseThis.Text
            If cboAccntIncomeThis.Text <> "" Then .cboAccntIncome.Text = cboAccntIncomeThis.Text
            ' Under Option Strict Off the CheckState is converted to Boolean, so only Unchecked
            ' gives False.
            .chkItemIsNotTaxable.Checked = chkItemIsNotTaxableThis.CheckState
            .chkItemSale4Cust.Checked = chkItemSale4CustThis.Checked
            ItemDepthStr = UCase(cboItem.Text)
            If ItemDepthStr <> "" Then

                ' Case-insensitive search of frmMain's parent list; the parent is set only when an
                ' entry matches, otherwise the main form keeps its current parent.
                For n = 0 To .cboItemsParent.Items.Count - 1

                    If ItemDepthStr = UCase(.cboItemsParent.Items.Item(n).ToString) Then
                        .cboItemsParent.Text = cboItem.Text
                        Exit For
                    End If
                Next
            End If
            .chkItemsParentNewOnly.Checked = True
            If optItemAddInventory.Checked Then
                .cboInvItemType.Text = "Inventory"
            ElseIf optItemAddNonInventory.Checked Then
                .cboInvItemType.Text = "Non-Inventory"
            ElseIf optItemAddAssembly.Checked Then
                .cboInvItemType.Text = "Assembly"
            ElseIf optItemAddService.Checked Then
                .cboInvItemType.Text = "Service"
            End If
        End With

        ' The current item is still added now, as "Parent:Name" when a parent is chosen. retB is
        ' still Yes from the prompt above, which AddItem2QB requires.
        ItemDepthStr = txtItemNotFound.Text

        If cboItem.Text <> "" Then ItemDepthStr = cboItem.Text & ":" & ItemDepthStr
        Call AddItem2QB(ItemDepthStr)
        Exit Sub
cmdAddAll_Err:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Cmd Add All Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
    End Sub
    Private Sub cmdAddIt_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAddIt.Click
        retB = MsgBox("Add " & txtItemNotFound.Text & " to QuickBooks Point Of Sale®", MsgBoxStyle.YesNo)
        If retB = vbNo Then Exit Sub
        ' Item type comes from the option buttons because no type code is passed.
        Call AddItem2QB(txtItemNotFound.Text)
    End Sub
	Private Sub cmdAddItAsSub_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAddItAsSub.Click
		Dim SndxCB As Integer = 0
		Dim SI As Integer = 0
		Dim SD As Integer = 0
        Dim ndx As Integer = 0
		Dim ct As Integer = 0
		
		retB = MsgBox("Add " & txtItemNotFound.Text & " as sub to " & cboItem.Text & " in QuickBooks Point Of Sale®", MsgBoxStyle.YesNo)
		If retB = vbNo Then Exit Sub
		' The selected name is looked up in ItemXFNAR to get the index into ItemXTypeAR.
		SndxCB = -1
		For ct = 0 To ItemXndx - 1
			If cboItem.Text = ItemXFNAR(ct) Then SndxCB = ct : Exit For
		Next
		Dim sParItemTypeStr As String
		' The parent's type becomes a one-letter code so the sub-item is created with the same
		' type. When no branch matches, the string stays Nothing, which VB treats as equal to "",
		' so AddItem2QB falls back to the option buttons.
		If SndxCB < 0 Then
			'NA
		ElseIf ItemXTypeAR(SndxCB) = ENItemType.itInventory Then
			sParItemTypeStr = "I"
		ElseIf ItemXTypeAR(SndxCB) = ENItemType.itNonInventory Then 
			sParItemTypeStr = "N"
		ElseIf ItemXTypeAR(SndxCB) = ENItemType.itAssembly Then 
			sParItemTypeStr = "A"
		ElseIf ItemXTypeAR(SndxCB) = ENItemType.itService Then 
			sParItemTypeStr = "S"
		Else
			'NA
		End If
        AddItem2QB(cboItem.Text & ":" & txtItemNotFound.Text, sParItemTypeStr)
	End Sub
    ''' <summary>
    ''' Adds pItem with the chosen type and accounts, then hides the form. The result is always
    ''' False, because every path ends on the label that assigns it.
    ''' </summary>
    Private Function AddItem2QB(ByRef pItem As String, Optional ByRef pItemTypeStr As String = "") As Boolean
        Dim i As Integer = 0
        Dim ct As Integer = 0
        Dim MNdx As Integer = 0
        Dim Cnt As Integer = 0
        Dim ItemRet As Interop.qbposfc4.IItemInventoryRet = Nothing

        Dim sParItemTypeStr As String = pItemTypeStr
        ' Account strings given by Logical_Form_Load are replaced only when a combo is non-blank.
        ' sAI and sAA both come from the asset combo.
        If cboAccntAssetThis.Text <> "" Then sAI = B4Dlm(cboAccntAssetThis.Text)
        If cboAccntCOGSThis.Text <> "" Then sAE = B4Dlm(cboAccntCOGSThis.Text)
        If cboAccntExpenseThis.Text <> "" Then sAC = B4Dlm(cboAccntExpenseThis.Text)
        If cboAccntAssetThis.Text <> "" Then sAA = B4Dlm(cboAccntAssetThis.Text)
        ' An explicit type code, as from Add-as-Sub, wins. Otherwise the option buttons are
        ' checked in the order Assembly, Non-Inventory, Service, Inventory.
        If sParItemTypeStr = "" Then
            If optItemAddAssembly.Checked Then
                sParItemTypeStr = "A"
            ElseIf optItemAddNonInventory.Checked Then
                sParItemTypeStr = "N"
            ElseIf optItemAddService.Checked Then
                sParItemTypeStr = "S"
            ElseIf optItemAddInventory.Checked Then
                sParItemTypeStr = "I"
            Else
                ct = ct
                Msg = "Item Type Not selected"
                lblMsg.Text = Msg
                MsgBox(Msg)
                GoTo EndAddItem2QB
            End If
        End If

        ' Relies on retB still holding the caller's confirmation answer; any other value skips the
        ' add and only reports it.
        If retB = MsgBoxResult.Yes Then
            TaxableStr = ""
            If PaySalesTax > -1 And chkItemIsNotTaxableThis.Checked Then TaxableStr = "T"
            If sParItemTypeStr = "" Then ct = ct
            ' On failure the dialog hides without setting Item or UseItem, so the caller sees
            ' their previous values.
            If Not frmMain.AddTheItem(pItem, sParItemTypeStr, ItemType, ItemRet, sAI, sAC, sAA, sAE, PriceStr, sCost, sTax, TaxableStr) Then
                If retB = vbCancel Then Hide()
                Hide()
                GoTo EndAddItem2QB
            End If

            lblMsg.Text = "Item  " & txtItemNotFound.Text & " added to QB "

            ' When the depth filter is on, the new name is not appended, so the filtered list
            ' stays consistent; the appended entry is the bare name, not the full path.
            If chkItemsShowMajor.CheckState = System.Windows.Forms.CheckState.Unchecked Then
                cboItem.Items.Add(txtItemNotFound.Text)
            End If
        Else
            lblMsg.Text = "Item Not added to QB"
        End If

        ' After a successful add, plain Add is disabled so the same item cannot be added twice.
        SetAddCmds(False)

        ' The caller reads Item and UseItem after the dialog hides to continue with the newly
        ' added name.
        Item = pItem : UseItem = Item
        Hide() 'Was Unload Me
EndAddItem2QB: AddItem2QB = False
    End Function
    Private Sub cmdClose_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdClose.Click
        Hide()
    End Sub
    ''' <summary>
    ''' Appends one replacement entry across three parallel arrays: the imported name, the target
    ''' name and the temp flag. It then advances pRepNdx. It returns False when replacement is off
    ''' or an error occurs.
    ''' </summary>
    Public Function AddToRepTab(ByRef pItem As Object, ByRef pRepItemFndAR As Object, ByRef pRepItemAR As Object, ByRef pRepTempAR As Object, ByRef pRepNdx As Object, ByRef pNewName As Object, Optional ByRef pTemp As Object = False) As Boolean

        On Error GoTo AddToRepTabErr

        If frmMain.chkReplaceItems.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Msg = "Replacemen of items has not been selected"

            MsgBox(Msg)
            Exit Function
        End If
        ' Growth happens once the index reaches the upper bound. Example: UBound 9 and pRepNdx 9
        ' grow all three arrays to upper bound 19, so one index stays valid in each.
        If pRepNdx >= UBound(pRepItemAR) Then
            ' Because the parameters are ByRef, the new arrays replace the caller's variables.
            pRepItemAR = GrowArray(pRepItemAR, pRepNdx + 10) : pRepItemFndAR = GrowArray(pRepItemFndAR, pRepNdx + 10) : pRepTempAR = GrowArray(pRepTempAR, pRepNdx + 10)
        End If

        pRepItemFndAR(pRepNdx) = pItem
        pRepItemAR(pRepNdx) = pNewName
        pRepTempAR(pRepNdx) = pTemp
        pRepNdx = pRepNdx + 1
        Return True
AddToRepTabErr:
        Ern = Err.Number : Erd = Err.Description
        Msg = "Add to Rep Tab Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
        Exit Function

    End Function
    'Enlarges an array to the given upper bound, keeping its element type and contents
    Private Function GrowArray(ByVal pAR As Object, ByVal pUpper As Integer) As Object
        ' Array.CreateInstance gives a zero-based array of the same element type. Example: 10
        ' elements and pUpper 19 give 20 elements, the first 10 copied and the rest default. A
        ' smaller pUpper truncates.
        Dim OldAR As Array = CType(pAR, Array)
        Dim NewAR As Array = Array.CreateInstance(OldAR.GetType().GetElementType(), pUpper + 1)
        Array.Copy(OldAR, NewAR, Math.Min(OldAR.Length, pUpper + 1))
        Return NewAR
    End Function
    Private Sub cmdMapItPerm_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdMapItPerm.Click

        On Error GoTo cmdMapItPerm_Err

        If cboItem.Text = "" Then
            MsgBox("Please select item from dropdown")
            cboItem.Focus()
            Exit Sub
        End If
        ' The answer is asked before the Replace Items check, so a user who answers Yes may still
        ' be refused below.
        retB = MsgBox("Add Item " & txtItemNotFound.Text & " as " & cboItem.Text & " in Map Table permanently?", MsgBoxStyle.YesNo)
        If frmMain.chkReplaceItems.CheckState = System.Windows.Forms.CheckState.Unchecked Then
            Msg = "The Replace Items option has not been selected"
            lblMsg.Text = Msg
            MsgBox(Msg)
            Exit Sub
        End If
        If retB = vbYes Then

            ' False marks the entry as permanent; the control text is stored as the target name.
            If AddToRepTab(txtItemNotFound.Text, RepItemFndAR, RepItemAR, RepItemTempAR, RepItemNdx, cboItem.Text, False) = False Then
                lblMsg.Text = "Item " & txtItemNotFound.Text & " FAILED to be added to replacement table as " & cboItem.Text
                ' Item is set even when the entry fails, and the dialog stays open with buttons
                ' reset for another try.
                Item = cboItem.Text
            Else
                lblMsg.Text = "Item " & txtItemNotFound.Text & " PERMANENTLY mapped to QB item as " & cboItem.Text
                Item = cboItem.Text
                SetAddCmds(False)
                Hide()
                Exit Sub
            End If
        Else
            lblMsg.Text = "Item Not Map to QB"
        End If
        SetAddCmds(False, True)
        Exit Sub
cmdMapItPerm_Err:
        Ern = Err.Number : Erd = Err.Description
        Msg = "cmd Map It Perm Err=" & Ern & " " & Erd
        If MyTesting Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
    End Sub
    Private Sub cmdMapItTemp_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdMapItTemp.Click
        If cboItem.Text = "" Then
            MsgBox("Please select item from dropdown")
            cboItem.Focus()
            Exit Sub
        End If
        ' Unlike the permanent button there is no Replace Items check here; AddToRepTab applies it
        ' and shows its own message.
        retB = MsgBox("Add Item " & txtItemNotFound.Text & " as " & cboItem.Text & " in Map Table for this file only?", MsgBoxStyle.YesNo)

        If retB = vbYes Then
            ' True marks the mapping as temporary.
            If AddToRepTab(txtItemNotFound.Text, RepItemFndAR, RepItemAR, RepItemTempAR, RepItemNdx, cboItem.Text, True) = False Then
                lblMsg.Text = "Item " & txtItemNotFound.Text & " FAILED to be added to replacement table as " & cboItem.Text
            Else
                lblMsg.Text = "Item " & txtItemNotFound.Text & " Temporarily mapped to QB item as " & cboItem.Text
                Item = cboItem.Text
                Hide()
            End If
        Else
            lblMsg.Text = "Item Not Map to QB"
        End If
        ' Runs on every path, including after Hide, leaving Add-as-Sub and map buttons enabled for
        ' the next showing.
        SetAddCmds(False)
    End Sub
    Private Sub cmdStop_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdStop.Click
        ' bStop only records the request; the import loop acts on it after this dialog closes. A
        ' second click can withdraw it.
        If bStop = False Then
            retB = MsgBox("Import will stop once you Close", MsgBoxStyle.YesNo)
            If retB <> vbYes Then Exit Sub
            cmdStop.Text = "Stopping"
            bStop = True
        Else
            retB = MsgBox("Reverse STOP Request", MsgBoxStyle.YesNo)
            If retB <> vbYes Then Exit Sub
            cmdStop.Text = "Stop"
            bStop = False
        End If
        Call fnDebug("Not Found Dialog Stop entered " & bStop, 5)
    End Sub
    ''' <summary>
    ''' The form is reused by Hide rather than closed, so Load would otherwise repeat its setup.
    ''' </summary>
    Dim bw As Boolean 'Flag to say if form load rtn has run yet
    Private Sub frmNotFoundDialog_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Dim i As Integer = 0
        Dim ICnt As Integer = 0
        Dim Ndx As Integer = 0
        Dim Cntr As Integer = 0

        ' On first load the flag is set and setup continues; any later Load event exits at once.
        If Not bw Then bw = True : Hide() Else Exit Sub
        Visible = False : Hide() ' The system Hide method
        ' Passes the form and -3 to CreateCtlCollection.
        CreateCtlCollection(Me, -3)

        cboItem.Items.Clear()
        cboItem.Items.Add("")

        ' Only the first tab, ITEMS, holds controls; the others are hidden from index 1 up.
        For i = 1 To SSTab1.TabPages.Count - 1
            SSTab1.TabPages.Item(i).Visible = False
        Next
        Call FillCBOAccnts()

        chkItemSale4CustThis.Checked = frmMain.chkItemSale4Cust.Checked
        chkItemIsNotTaxableThis.Checked = frmMain.chkItemIsNotTaxable.Checked
        ' False leaves the map buttons as the designer set them, disabled, until an item is
        ' picked.
        SetAddCmds(True, False)
    End Sub
    ''' <summary>
    ''' Mirrors the four account lists from frmMain, each with a leading blank so "no change" can be
    ''' chosen.
    ''' </summary>
    Private Function FillCBOAccnts() As Boolean
        Dim Ct As Short = 0

        cboAccntAssetThis.Items.Clear()
        cboAccntAssetThis.Items.Add("")
        For Ct = 0 To frmMain.cboAccntAsset.Items.Count - 1
            cboAccntAssetThis.Items.Add(frmMain.cboAccntAsset.Items.Item(Ct).ToString)
        Next

        ' The blank entry shifts every index by one, so the main form's count selects the last
        ' account. Example: 3 accounts give 4 entries and index 3 is the last account; an empty
        ' list selects the blank.
        cboAccntAssetThis.SelectedIndex = frmMain.cboAccntAsset.Items.Count
        cboAccntCOGSThis.Items.Clear()
        cboAccntCOGSThis.Items.Add("")
        For Ct = 0 To frmMain.cboAccntCOGS.Items.Count - 1
            cboAccntCOGSThis.Items.Add(frmMain.cboAccntCOGS.Items.Item(Ct).ToString)
        Next

        cboAccntCOGSThis.SelectedIndex = frmMain.cboAccntCOGS.Items.Count

        cboAccntExpenseThis.Items.Clear()
        cboAccntExpenseThis.Items.Add("")
        For Ct = 0 To frmMain.cboAccntExpense.Items.Count - 1
            cboAccntExpenseThis.Items.Add(frmMain.cboAccntExpense.Items.Item(Ct).ToString)
        Next
        cboAccntExpenseThis.SelectedIndex = frmMain.cboAccntExpense.Items.Count

        cboAccntIncomeThis.Items.Clear()
        cboAccntIncomeThis.Items.Add("")
        For Ct = 0 To frmMain.cboAccntIncome.Items.Count - 1
            cboAccntIncomeThis.Items.Add(frmMain.cboAccntIncome.Items.Item(Ct).ToString)
        Next

        cboAccntIncomeThis.SelectedIndex = frmMain.cboAccntIncome.Items.Count

        Return True
    End Function
    ''' <summary>
    ''' The per-item entry point the caller uses before showing the dialog. It loads the name,
    ''' description and default accounts, and resets the type options and buttons for this item.
    ''' </summary>
    Public Function Logical_Form_Load(ByRef pItem As Object, ByRef pDesc As Object, Optional ByRef pAI As Object = Nothing, Optional ByRef pAC As Object = Nothing, Optional ByRef pAA As Object = Nothing, Optional ByRef pAE As Object = Nothing) As Boolean
        Dim i As Integer = 0
        Dim Ct As Integer = 0
        Dim MNdx As Integer = 0
        Dim Cnt As Integer = 0

        sAI = pAI : sAA = pAA : sAE = pAE : sAC = pAC

        ' A negative PaySalesTax means sales tax is not in use, so the item is forced non-taxable
        ' and the box is locked.
        If PaySalesTax < 0 Then
            chkItemIsNotTaxableThis.CheckState = System.Windows.Forms.CheckState.Checked
            chkItemIsNotTaxableThis.Enabled = False
        End If

        cboItem.Items.Clear()
        cboItem.Items.Add("")
        For Ct = 1 To ItemXndx
            cboItem.Items.Add(ItemXFNAR(Ct))
        Next

        txtItemNotFound.Text = pItem
        lblItemDesc.Text = pDesc
        lblMsg.Text = pItem & " was not found in " & "QuickBooks Point Of Sale®" & " please take on action to add it"
        ' The item type option follows the first letter of the main form's type choice; any other
        ' letter leaves the previous option checked.
        If Strings.Left(frmMain.cboInvItemType.Text, 1) = "I" Then
            optItemAddInventory.Checked = True
        ElseIf Strings.Left(frmMain.cboInvItemType.Text, 1) = "N" Then 
            optItemAddNonInventory.Checked = True
        ElseIf Strings.Left(frmMain.cboInvItemType.Text, 1) = "S" Then 
            optItemAddService.Checked = True
        ElseIf Strings.Left(frmMain.cboInvItemType.Text, 1) = "A" Then 
            optItemAddAssembly.Checked = True
        End If
        cboItem.Items.Clear()
        cboItem.Items.Add("")

        For i = 1 To SSTab1.TabPages.Count - 1
            SSTab1.TabPages.Item(i).Visible = False
        Next

        chkItemSale4CustThis.Checked = frmMain.chkItemSale4Cust.Checked
        chkItemIsNotTaxableThis.Checked = frmMain.chkItemIsNotTaxable.Checked
        ' FillCBOItem builds the final list, applying the depth filter if it is on.
        Call FillCBOItem()
        Call SetClts(True)
        SetAddCmds(True, True)
        Return True
    End Function
    ''' <summary>
    ''' Rebuilds cboItem from ItemXFNAR after a leading blank entry.
    ''' </summary>
    Private Function FillCBOItem() As Boolean
        Dim iSI As Integer
        Dim FN As String

        cboItem.Items.Clear()
        cboItem.Items.Add("")

        For iSI = 0 To ItemXndx - 1
            FN = ItemXFNAR(iSI)
            If chkItemsShowMajor.Checked Then
                ' The colon count in a full name is its nesting depth; top-level names, with no
                ' colon, are always kept.
                sAR = Split(FN, ":")
                sarCnt = UBound(sAR)
                If sarCnt = 0 Then
                Else

                    If txtItemsShowMajorDepth.Text <> "" Then
                        ' Names with at least Depth colons are dropped. Example: Depth 1 keeps
                        ' only "A"; Depth 2 also keeps "A:B" but drops "A:B:C". Val of non-numeric
                        ' text gives 0, which drops every sub-item.
                        If sarCnt >= Val(txtItemsShowMajorDepth.Text) Then
                            FN = ""
                        End If
                    End If
                End If
            End If
            If FN <> "" Then cboItem.Items.Add(FN)
            On Error Resume Next
        Next
    End Function
	Private Sub txtItemsShowMajorDepth_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtItemsShowMajorDepth.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim sErrStr As String
		txtItemsShowMajorDepth.Text = Trim(txtItemsShowMajorDepth.Text)
		' Blank input is allowed, and the filter then keeps every name; no check runs until the
		' main form reports it has finished loading.
		If txtItemsShowMajorDepth.Text = "" Or MainComplete = 0 Then Exit Sub
		Dim ilo As Short = 1 'lo bound for numeric values
		Dim ihi As Short = 6 'Max length allowed
		
		' Bounds are 1 to 6; on failure Cancel keeps focus in the box, but the list is still
		' rebuilt with the current text.
		If Not frmMain.CheckNumerics(txtItemsShowMajorDepth.Text, ilo, ihi, False, False, True, sErrStr) Then
			MsgBox("Invalid, must be numeric between " & ilo & " - " & ihi & " , error=" & sErrStr)
			Cancel = True
		End If
		FillCBOItem()
		eventArgs.Cancel = Cancel
	End Sub
End Class
