Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks every import setting before orders are fetched, and sets the function's result to
    ''' True when every check has passed or been accepted. It first clears cached lookup results on
    ''' QBPOSCommon and the form. It then validates the resume fields and the mutually exclusive
    ''' discount, tax, customer and item options. Each configured special item is resolved through
    ''' QBPOSItemQuerySub into shared ListID, Ret and description fields that later import code
    ''' reads. Prompt answers arrive in retB and decide whether to stop, with a jump to ExitHere
    ''' leaving the result False. A cart-specific check follows, and pOutReason carries extended
    ''' lookup error text back to the caller.
    ''' </summary>
    Public Function CheckRequirements(Optional ByRef pOutReason As String = "") As Boolean
        Dim Report As String = ""
        Dim oItemOr As Object = Nothing
        Dim oItemType As Object = Nothing
        Dim oParentItemRet As Object = Nothing
        Dim oParentOrObj As Object = Nothing
        Dim NdxColon As Short = 0
        Dim NextLvl As Short = 0
        Dim t As String = ""
        Dim ItemDeptName As String = ""
        Dim WorkStr As String = ""
        Dim DepartmentNameNew As String = ""
        Dim CodeStr As String = ""
        Dim oResult As Object
        Dim oItemInventoryRet As Interop.qbposfc4.IItemInventoryRet = Nothing
        Dim OrderStatusLst As String = ""
        Dim XMLData As String = ""
        Dim ShoppingCNv As String = ""
        Dim thisString As String = ""
        Dim ShipMethodNum As String = ""
        Dim bResult As Boolean
        Dim bErr As Boolean
        ' Any runtime error goes to ErrorHandler, including a property read on a Ret object that a
        ' lookup left empty. WhereAT is updated throughout the function as a progress marker.
        On Error GoTo ErrorHandler
        ' retB receives the answer of every prompt below. Clearing it first stops an answer from
        ' an earlier run being read as this run's choice.
        retB = 0
        pOutReason = ""
        oResult = Nothing
        fnDebug("Main Check Requirments Entered ")
        ' Both name-if ListIDs are emptied on every run. The first name-if lookup further down
        ' only runs while ListID(0) is empty, so without this reset that lookup would be skipped
        ' after the first run.
        QBPOSCommon.ItemNameIfListID(0) = ""
        QBPOSCommon.ItemNameIfListID(1) = ""
        ' bTaxIsGroup is reset here. Nothing below sets it, so it stays False unless other code
        ' changes it later.
        QBPOSCommon.bTaxIsGroup = False
        lblMsg.Text = "Getting Preferences from QuickBooks Point Of Sale®"
        lblMsg.Text = "Checking Requirements "
        WhereAT = "Check Req, Entry "
        ' GetTransType runs before the template check further down, which compares the template's
        ' type with DoingTrns.
        Call GetTransType()
        ' The cached tax, other and another item results are cleared so each check run starts
        ' without values from a previous store or run.
        TheItemTaxListID = ""
        TheItemTaxDesc = ""
        TheItemTaxRet = Nothing
        TheItemOtherListID = ""
        TheItemAnotherListId = ""
        TheItemAnotherRet = Nothing
        TheItemOtherRet = Nothing
        TheItemOtherDesc = ""
        TheItemAnotherDesc = ""
        ' The trimmed text is written back into the text boxes, so later code that reads them sees
        ' exactly the value validated here.
        txtResumeRecNo.Text = Trim(txtResumeRecNo.Text)
        txtResumeOrder.Text = Trim(txtResumeOrder.Text)
        ' Resuming by record number and resuming by order are alternatives. When both are filled
        ' the run stops before either value is validated.
        If txtResumeRecNo.Text <> "" Then
            If txtResumeOrder.Text <> "" Then
                Msg = "Both Resume order and Record no cannot be specified"
                lblMsg.Text = Msg
                Call MyMsgBox(lblMsg.Text)
                GoTo ExitHere
            End If
        End If
        ' The record number must pass IsNumeric and must not be negative after CShort(Val(t)). For
        ' example '3.7' becomes 4 and passes, while '-2' stops the run. A value outside the Short
        ' range raises an overflow, which goes to ErrorHandler.
        t = txtResumeRecNo.Text
        If t <> "" Then
            If Not IsNumeric(t) Then
                lblMsg.Text = "Resume Rec# is not numeric"
                Call MyMsgBox(lblMsg.Text)
                GoTo ExitHere
            End If
            NdxColon = CShort(Val(t))
            If NdxColon < 0 Then
                lblMsg.Text = "Resume Rec# must be positive"
                Call MyMsgBox(lblMsg.Text)
                GoTo ExitHere
            End If
            Msg = "Resume at record no " & t
            ' The user confirms the resume point. A retB of 2 ends the check, and No clears the
            ' field so no resume record is used. Any other answer keeps the value.
            DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Hit Yes to accept, No to ignore, or Cancel to Cancel", 3, -99, True, False, True, 1)
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Import Stopped (CR)"
                GoTo ExitHere
            End If
            If retB = MsgBoxResult.No Then
                txtResumeRecNo.Text = "" 'that is what they intended anyhow
            End If
        End If
        WhereAT = "Check Req, 111111 "
        ' The resume-order field gets the same numeric test, sign test and confirmation as the
        ' record number. Its sign test reads Val(t) directly.
        t = txtResumeOrder.Text
        If t <> "" Then
            If Not IsNumeric(t) Then
                lblMsg.Text = "Resume Rec# is not numeric"
                Call MyMsgBox(lblMsg.Text)
                GoTo ExitHere
            End If
            If Val(t) < 0 Then
                lblMsg.Text = "Resume Rec# must be positive"
                Call MyMsgBox(lblMsg.Text)
                GoTo ExitHere
            End If
            Msg = "Resume at record no " & t
            DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Hit Yes to accept, No to ignore, or Cancel to Cancel", 3, -99, True, False, True, 1)
            If retB = MsgBoxResult.Cancel Then
                lblMsg.Text = "Import Stopped (CR)"
                GoTo ExitHere
            End If
            If retB = MsgBoxResult.No Then
                txtResumeOrder.Text = "" 'that is what they intended anyhow
            End If
        End If
        WhereAT = "Check Req, 222222 "
        Msg = ""
        ' When discounts are percentages and point of sale calculates them with a subtotal, a
        ' subtotal item is required. Without one, the check ends after the view switches and the
        ' subtotal combo gets focus, whatever the prompt answer.
        If FormStoresAdvanced.optDiscArePCLetQBCalcSubtotal(ThisStoreNdx).Checked = True Then
            If cboItemSubtotal.Text = "" Then
                Msg = "Discount subtotals requested but Subtotal Item not selected" & vbCrLf
                lblMsg.Text = Msg
                fnDebug("Require Checks " & Msg, 5, False, 1, 1)
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, True, False, True, 1)
                If Name = Me.Name Then
                    mnuViews(TabAccntEN).Checked = True
                    SSTab1.SelectedIndex = TabAccntEN
                    cboItemSubtotal.Focus()
                End If
                GoTo ExitHere
            End If
        End If
        ' Either point-of-sale discount mode rules out checking the order total. With both turned
        ' on, the run ends after the warning regardless of the answer.
        If FormStoresAdvanced.optDiscArePCLetQBCalcSubtotal(ThisStoreNdx).Checked = True Or FormStoresAdvanced.optDiscArePCLetQBCalc(ThisStoreNdx).Checked = True Then
            If chkCheckOrderTotal.Checked = True Then
                Msg = "QuickBooks Point Of Sale® is doing the discount calculations which is mutually exclusive with checking the order total" & vbCrLf
                lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 3, 7, True, False, True, 1)
                If Name = Me.Name Then
                    mnuViews(TabAccntEN).Checked = True
                    SSTab1.SelectedIndex = TabAddtlEn
                    chkCheckOrderTotal.Focus()
                End If
                GoTo ExitHere
            End If
        End If
        WhereAT = "Check Req, 33333 "
        ' Combining one customer name with adding or updating customers only writes a debug line
        ' naming the current store. The run is not stopped.
        If optCust1Name(ThisStoreNdx).Checked = True Then
            If chkAddCust.Checked = True Or chkUpdateCust.Checked = True Or chkUpdateCustCC.Checked() = True Then
                fnDebug("Check Requirements - Using 1 name is mutually exclusive with add customer or update customers store=" & cboStoreCurrent.Text, 5, 0, True, True)
            End If
        End If
        ' A configured single-customer name must exist in point of sale. The lookup stores its
        ' ListID and Ret on QBPOSCommon, and the ListID also becomes ThisCustomerListID for the
        ' import.
        QBPOSCommon.Cust1Name = cboCustNoName(ThisStoreNdx).Text
        If QBPOSCommon.Cust1Name <> "" Then
            If QBPOSCustomerQuerySub(QBPOSCommon.Cust1Name, , , False, , , , , True, , , , , , QBPOSCommon.Cust1ListID, , QBPOSCommon.Cust1Ret) = False Then
                Msg = "Customer not found " & QBPOSCommon.Cust1Name & " for Interface " & cboStoreCurrent.Text & " in QuickBooks Point Of Sale®"
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1)
                GoTo ExitHere
            End If
            ThisCustomerListID = QBPOSCommon.Cust1ListID
        End If
        WhereAT = "Main Check Requirments 111 "
        ' Choosing no tax sets PaySalesTax to -555. The tax checks below run only while
        ' PaySalesTax is above -1, so they are skipped.
        t = FormSettings.cboTaxCategory.Text
        If FormSettings.chkTaxNone.Checked = True Then
            QBPOSCommon.PaySalesTax = -555
        End If
        ' The tax settings are checked only when tax is collected, DoingQBOE is False and the
        ' transaction is not a temporary purchase order.
        If PaySalesTax > -1 Then
            If QBPOSCommon.DoingQBOE = False Then
                If optTempPurchaseOrder.Checked = False Then
                    ' A missing tax category returns False directly, whatever the answer. A Cancel
                    ' answer also sets PaySalesTax to -333 and ticks the no-tax box, so the next
                    ' run skips this block.
                    If Len(FormSettings.cboTaxCategory.Text) <= 0 Then
                        Msg = "No Tax category/location defined in the tax tab on the Xtra setting screen. Return? (hit yes), terminate (hit no) or you don't collect tax (hit cancel)."
                        lblMsg.Text = Msg
                        DoErrorsNoReturnCancelStop(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "", 3, 7, True, False, True, 1, True)
                        If retB = MsgBoxResult.Cancel Then
                            PaySalesTax = -333 'no tax
                            FormSettings.chkTaxNone.Checked = True
                        End If
                        Return False
                    End If
                    ' A missing zero-tax item also returns False directly after the warning,
                    ' whatever the answer.
                    If Len(FormSettings.cboNonTaxItem.Text) <= 0 Then
                        If optTempPurchaseOrder.Checked = False Then
                            Msg = "No Zero Tax Item defined. Continue? (hit yes) or terminate (hit no)"
                            lblMsg.Text = Msg
                            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, True, False, True, 1)
                            Return False
                        End If
                    End If
                    t = FormSettings.cboTaxCategory.Text
                    ' With the order-total check on, either option that lets point of sale
                    ' calculate tax stops the run.
                    If chkCheckOrderTotal.Checked = True Then
                        'I think its okay to let QB calc tax and also do the check but the check does not consider the tax so quickbooks may be different
                        If FormSettings.optTaxLetQBCalculateCheckChange.Checked = True _
                                                 Or FormSettings.optTaxLetQBCalculateCheckWarning.Checked = True Then
                            Msg = "Check Order Total is mutually exclusive with Letting QB Calculate Tax" & vbCrLf
                            lblMsg.Text = Msg
                            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, True, False, True, 1)
                            GoTo ExitHere
                        End If
                    End If
                    ' When tax is charged as an item, the tax category text is used as that item's
                    ' name. The lookup caches the item's Ret and ListID on QBPOSCommon, and its
                    ' second description is copied into TheItemTaxDesc.
                    If FormSettings.chkTaxIsItem.Checked = True Then
                        If optTempPurchaseOrder.Checked = False Then
                            If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , QBPOSCommon.TheItemTaxRet, , , QBPOSCommon.TheItemTaxListID, cJunk, , , , True, FormSettings.cboTaxCategory.Text) = False Then
                                Msg = "Tax Item Not found in QuickBooks Point Of Sale® our setting on the Xtra Settings screen via the Edit menu"
                                lblMsg.Text = Msg
                                retB = MyMsgBox(Msg)
                                GoTo ExitHere
                            End If
                            QBPOSCommon.QBPOSGetVal(QBPOSCommon.TheItemTaxRet.Desc2, QBPOSCommon.TheItemTaxDesc)
                        End If
                    End If
                End If
            End If
        End If
        WhereAT = "Main Check Requirments 1222 "
        ' Adding new items, or asking about items that are not found, needs a default item type
        ' and a default department. At each failure a No answer calls CloseEnd. Otherwise the
        ' accounts tab is shown, the missing combo gets focus and the check ends.
        If chkAddItem.Checked = True Or chkItemNotFoundAsk.Checked Then
            If (cboInvItemType.SelectedIndex < 0 Or cboInvItemType.Text = "") Then
                WhereAT = "Main Check Requirments 1222ACXD "
                Msg = "Default Item Type not set on Account and Items tab. Continue to correct? (hit yes) or terminate (hit no)"
                lblMsg.Text = Msg
                fnDebug("Require Checks " & Msg, 5, False, 1, 1)
                retB = MyMsgBox(Msg, vbYesNo, "VelmeLor")
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                SSTab1.SelectTab(TabAccntEN)
                mnuViews(TabAccntEN).Checked = True
                cboInvItemType.Focus()
                GoTo ExitHere
            End If
            WhereAT = "Main Check Requirments 1222ACXD out"
            ' DefaultDepartmentListID is cleared before the search below, so an empty value
            ' afterwards means no department matched.
            DefaultDepartmentListID = ""
            If cboDeptNewItem.Text = "" Then
                WhereAT = "Main Check Requirments 1222adfefaD "
                Msg = "Default Item Dept not set. Continue? (hit yes) or terminate (hit no)"
                lblMsg.Text = Msg
                fnDebug("Require Checks " & Msg, 5, False, 1, 1)
                retB = MyMsgBox(Msg, vbYesNo, "VelmeLor")
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                SSTab1.SelectTab(TabAccntEN)
                mnuViews(TabAccntEN).Checked = True
                cboDeptNewItem.Focus()
                GoTo ExitHere
            End If
            WhereAT = "Main Check Requirments 1222 AafdeCXD "
            ' The department combo text goes through B4Dlm with the four-space dash marker, then
            ' is trimmed and upper-cased. It is matched against each department's upper-cased
            ' name, or against its code when the code is not empty.
            ItemDeptName = Trim(B4Dlm(cboDeptNewItem.Text, "    -"))
            ItemDeptName = UCase(ItemDeptName)
            For Each DepartmentRet In DepartmentCollection
                QBPOSGetVal(DepartmentRet.DepartmentName, DepartmentNameNew)
                QBPOSGetVal(DepartmentRet.DepartmentCode, CodeStr)
                ' A department with no code uses its name as its code, so the name can match
                ' through either test. For example a department named 'Tools' with no code matches
                ' 'TOOLS'.
                If CodeStr = "" Then
                    CodeStr = DepartmentNameNew
                End If
                t = UCase(DepartmentNameNew)
                ' The first department that matches wins because of Exit For. Its ListID becomes
                ' the default department for new items.
                If t = ItemDeptName Or (ItemDeptName = UCase(CodeStr) And CodeStr <> "") Then
                    DefaultDepartmentListID = DepartmentRet.ListID.GetValue()
                    Exit For
                End If
            Next
            WhereAT = "Main Check Requirments 1222 adf334ACXD "
            ' A department text that matches nothing stops the run the same way a blank one does,
            ' with CloseEnd called on a No answer.
            If DefaultDepartmentListID = "" Then
                Msg = "Default Item Dept was not found. Continue? (hit yes) or terminate (hit no)"
                lblMsg.Text = Msg
                fnDebug("Require Checks " & Msg, 5, False, 1, 1)
                retB = MyMsgBox(Msg, vbYesNo, "VelmeLor")
                If retB = MsgBoxResult.No Then
                    CloseEnd()
                End If
                SSTab1.SelectTab(TabAccntEN)
                mnuViews(TabAccntEN).Checked = True
                cboDeptNewItem.Focus()
                GoTo ExitHere
            End If
        End If
        WhereAT = "Main Check Requirments 1222 343132AD "
        WhereAT = "Main Check Requirments 1222 34dcvcvd "
        ' Bypassing the initial item query cannot be combined with matching sub items to items, so
        ' the run stops after the message.
        If FormSettingsBase.chkBypassItemQuery.Checked = True And chkMatchSubItemsToItems.Checked = True Then
            Msg = "Matching sub items to items (Advanced Setting) is mutually exclusive with Bypassomg Intial Item Query (Control) - msg 3"
            lblMsg.Text = Msg
            retB = MyMsgBox(Msg)
            GoTo ExitHere
        End If
        ' The shipping item caches are reset to fixed starting values before the lookup. A blank
        ' shipping combo leaves them in that reset state for the import.
        TheShippingItemListID = ""
        ShippingItemXNdx = -3
        TheShippingItemOrObj = Nothing
        TheShippingItemObj = Nothing
        TheShippingItemOrType = -92
        thisString = ""
        ShipMethodNum = ""
        WhereAT = "Main Check Requirments 1222 0c9c93 "
        If cboItemShipping.Text <> "" Then
            If QBPOSCommon.DoingQBOE = False Then
                ' The lookup fills the shipping item's Ret, OR object and OR type, and it may fill
                ' the ListID. If the ListID comes back empty, it is read from the Ret.
                If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , QBPOSCommon.TheShippingItemObj, QBPOSCommon.TheShippingItemOrObj, QBPOSCommon.TheShippingItemOrType, QBPOSCommon.TheShippingItemListID, cJunk, , , , True, cboItemShipping.Text) = False Then
                    Msg = "Shipping Item Not found in QuickBooks Point Of Sale®"
                    lblMsg.Text = Msg
                    retB = MyMsgBox(Msg)
                    If Name = Me.Name Then
                        SSTab1.SelectedIndex = TabAccntEN
                        cboItemShipping.Focus()
                    End If
                    GoTo ExitHere
                End If
                If TheShippingItemListID = "" Then
                    TheShippingItemListID = CType(TheShippingItemObj.ListID.GetValue(), String)
                End If
                TheShippingItemDesc = ""
                ' The shipping item keeps its first description, while most other special items
                ' below keep Desc2.
                QBPOSGetVal(TheShippingItemObj.Desc1, TheShippingItemDesc)
            End If
        End If
        WhereAT = "Main Check Requirments 1222 3cdf3df ACXD "
        ' Ship-method-as-item choices 3 and 4 depend on the replacement table, so they require Use
        ' Ship Method Replacement to be checked.
        If chkReplaceShipMethod.Checked = False Then
            If optShipMethodAsItem(3).Checked = True Or optShipMethodAsItem(4).Checked = True Then
                Msg = "Use ship method as item with lookup / replacement table set but Use Ship Method Replacement not checked" & vbCrLf & vbCrLf & "See Ship Method as item on QB Additional Settings ANDALSO Replacements on Advanced Settings"
                Call MyMsgBox(Msg)
                GoTo ExitHere
            End If
        End If
        ' Updating customer credit cards needs credit card rights granted in point of sale. Here
        ' only a Cancel answer stops the run, and Yes or No both continue.
        If bCanDoCC = False Then
            If chkUpdateCustCC.Checked() = True Then
                Msg = "Update Customer Credit Card checked but the authorization given does not allow it in QuickBooks Point Of Sale®" & vbCrLf & "The admin user must grant Credit Card Access"
                lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, False, False, True, 1)
                If retB = MsgBoxResult.Cancel Then
                    GoTo ExitHere
                End If
            End If
        End If
        WhereAT = "Main Check Requirments 1222 dddfff "
        ' When thisPV is 7 or more, any purchase-order row set to one PO per order that also uses
        ' the preferred-vendor entry raises one warning. The loop exits after the first such row,
        ' and only Cancel ends the check.
        With frmPurchases
            If thisPV >= 7 Then
                For NdxColon = 0 To .optPOAs1PerOrder.Count - 1
                    If .optPOAs1PerOrder(NdxColon).Checked = True Then
                        If .cboVendor(NdxColon).Text = "--- Use Prefered Vendor --" Then
                            Msg = "1 PO per Order ANDALSO use Prefered Vendor may cause the items to be on PO for wrong Vendor"
                            DoErrorsNoReturn(Msg, "WARNING" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, False, False, True, 1)
                            If retB = MsgBoxResult.Cancel Then
                                lblMsg.Text = "Operation Aborted (CR0847)"
                                GoTo ExitHere
                            End If
                            Exit For
                        End If
                    End If
                Next
            End If
        End With
        fnDebug("Check Req Template=" & cboTemplate.Text & "/  -   |")
        ' B4Dlm returns the template name, and through WorkStr it supplies the text that is
        ' compared with the transaction type. An empty template name skips the comparison.
        Template = Trim(B4Dlm(cboTemplate.Text, "  -   |", WorkStr))
        If Len(Template) > 0 Then
            WorkStr = UCase(Trim(WorkStr))
            ' Both sides are upper-cased before comparing, so type 'receipt' matches DoingTrns
            ' 'Receipt'. Type 'SALESORDER' against 'Receipt' prompts the user: a retB of 2 ends
            ' the check, and any other answer drops the template.
            If UCase(DoingTrns) <> WorkStr Then
                If WorkStr <> "" Then 'just not set. Do not complain
                    Msg = "Template Type (" & WorkStr & ") not the same as transaction type (" & DoingTrns & "), Template=" & Template & vbCrLf & "Ok to not use template?"
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Hit Yes to use no template, No to terminate, Cancel to cancel Import" & vbCrLf, 3, 7, False, False, True, 1)
                    lblMsg.Text = Msg
                    If retB = MsgBoxResult.Cancel Then
                        GoTo ExitHere
                    Else
                        Template = ""
                    End If
                End If
            End If
        End If
        WhereAT = "Ckr, 4444444  "
        ' The first name-if item is looked up only when it is set, does not start with '--', and
        ' has no ListID yet. The first query also returns a code in CodeStr.
        If cboItemNameIf(0).Text <> "" AndAlso cboItemNameIf(0).Text.StartsWith("--") = False AndAlso QBPOSCommon.ItemNameIfListID(0) = "" Then
            WhereAT = "Ckr, 4444444 aaa  "
            t = cboItemNameIf(0).Text
            bResult = QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(0), cJunk, , , , True, t, , , , , , , , , , CodeStr, , , , , , , , , pOutReason)
            If bResult = False Then
                ' When that code is UPC, the lookup is retried with the text in the second
                ' argument and then in the fourth. If all three fail, the run stops.
                If CodeStr = "UPC" Then
                    If QBPOSItemQuerySub(, t, , , , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(0), cJunk, , , , False, , , , , , , , , , , CodeStr, , , , , , , , , pOutReason) = False Then
                        If QBPOSItemQuerySub(, , , t, , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(0), cJunk, , , , False, , , , , , , , , , , CodeStr, , , , , , , , , pOutReason) = False Then
                            Msg = "NameIf Blank Item not found in QuickBooks Point Of Sale®"
                            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, False)
                            bAnyTransErrs = False
                            SkipSPLs = False
                            GoTo ExitHere
                        End If
                    End If
                End If
            Else
                WhereAT = "Ckr, 4444444  dfdfd"
            End If
            ' bAnyTransErrs and SkipSPLs are cleared before the name is passed to
            ' AddItemToARandCollection with -4. A False result from that call changes nothing.
            bAnyTransErrs = False
            SkipSPLs = False
            WhereAT = "Ckr, 4444444 er3f3  "
            If AddItemToARandCollection(cboItemNameIf(0).Text, oJunk, oItemType, -4, True, , , pOutReason) = False Then
                NdxColon = NdxColon
            End If
        End If
        WhereAT = "Ckr, 4444444 d33fefe "
        ' When both name-if combos hold the same text, the second reuses the first ListID and no
        ' second query is made. This also covers the case where both combos are blank.
        If cboItemNameIf(0).Text = cboItemNameIf(1).Text Then
            QBPOSCommon.ItemNameIfListID(1) = QBPOSCommon.ItemNameIfListID(0)
        Else
            WhereAT = "Ckr, 4444444 4444434  "
            If cboItemNameIf(1).Text <> "" Then
                t = cboItemNameIf(1).Text
                NdxColon = 1
                ' NdxColon is set to 1 so that the UPC retries write into ListID(1). Unlike the
                ' first name-if item, any failure that remains after the retries stops the run.
                bResult = QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(1), cJunk, , , , True, t, , , , , , , , , , CodeStr, , , , , , , , , pOutReason)
                If bResult = False Then
                    If CodeStr = "UPC" Then
                        bResult = QBPOSItemQuerySub(, t, , , , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(NdxColon), cJunk, , , , False, , , , , , , , , , , CodeStr, , , , , , , , , pOutReason)
                        If bResult = False Then
                            bResult = QBPOSItemQuerySub(, , , t, , , , , , , , , , , , , , oJunk, oItemOr, oItemType, QBPOSCommon.ItemNameIfListID(NdxColon), cJunk, , , , False, , , , , , , , , , , CodeStr, , , , , , , , , pOutReason)
                        End If
                    End If
                    If bResult = False Then
                        Msg = "NameIf Missing Item not found in QuickBooks Point Of Sale®"
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7, False, False, True, 1, False)
                        GoTo ExitHere
                    End If
                End If
                bAnyTransErrs = False
                SkipSPLs = False
                AddItemToARandCollection(cboItemNameIf(1).Text, oJunk, oItemType, -4, True, , , pOutReason)
            End If
        End If
        WhereAT = "Ckr, 4444444  df343d3f"
        ' The donations item's Ret and ListID are cached on QBPOSCommon, and the run stops if the
        ' item is not found.
        If cboItemDonations.Text <> "" Then
            oResult = Nothing
            If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , oJunk, QBPOSCommon.ItemDonationsRet, oResult, QBPOSCommon.TheItemDonationsListID, cJunk, , , , True, cboItemDonations.Text) = False Then
                Msg = "Donations Item not found in QuickBooks Point Of Sale®"
                lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7)
                GoTo ExitHere
            End If
        End If
        ' The discount caches are cleared first, so a blank combo leaves no discount item for the
        ' import. The same Ret variable is passed for both object arguments.
        aaaBase.ItemDiscountRet = Nothing
        QBPOSCommon.TheItemDiscountListID = ""
        WhereAT = "Ckr, 55555  "
        If cboDiscountItem.Text <> "" Then
            oResult = Nothing
            If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , aaaBase.ItemDiscountRet, aaaBase.ItemDiscountRet, oResult, QBPOSCommon.TheItemDiscountListID, cJunk, , , , True, cboDiscountItem.Text, , , , , , , , , , , , , , , , , , , pOutReason) = False Then
                ' The message includes pOutReason, which the lookup fills with extended error
                ' text.
                Msg = "Discount Item (" & cboDiscountItem.Text & ") could not be found in QuickBooks Point Of Sale®" & vbCrLf & "Extended Error: " & pOutReason
                lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7)
                GoTo ExitHere
            End If
            ' Desc2 of the discount item is kept in TheItemDiscountDesc.
            QBPOSCommon.QBPOSGetVal(aaaBase.ItemDiscountRet.Desc2, TheItemDiscountDesc)
        End If
        WhereAT = "Ckr, 555556 adfd  "
        ' The line discount item follows the same pattern: the cache is cleared, both object
        ' arguments get the same Ret, a failure message includes pOutReason, and Desc2 is kept.
        aaaBase.ItemLineDiscountRet = Nothing
        QBPOSCommon.TheItemLineDiscountListID = ""
        If cboLineDiscountItem.Text <> "" Then
            oResult = Nothing
            If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , aaaBase.ItemLineDiscountRet, aaaBase.ItemLineDiscountRet, oResult, QBPOSCommon.TheItemLineDiscountListID, cJunk, , , , True, cboLineDiscountItem.Text, , , , , , , , , , , , , , , , , , , pOutReason) = False Then
                Msg = "LineDiscount Item (" & cboLineDiscountItem.Text & ") could not be found in QuickBooks Point Of Sale®" & vbCrLf & "Extended Error: " & pOutReason
                lblMsg.Text = Msg
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, 7)
                GoTo ExitHere
            End If
            QBPOSCommon.QBPOSGetVal(aaaBase.ItemLineDiscountRet.Desc2, TheItemLineDiscountDesc)
        End If
        WhereAT = "Ckr, 555556 adfdf dfd  "
        ' The other item is queried only while its cached ListID is empty, and no ListID argument
        ' is passed. Desc2 is read from the Ret the query fills.
        If cboItemOther.Text <> "" Then
            If QBPOSCommon.TheItemOtherListID = "" Then
                oResult = Nothing
                If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , Nothing, QBPOSCommon.TheItemOtherRet, oResult, , cJunk, , , , True, cboItemOther.Text) = False Then
                    Msg = "Other Item not found in QuickBooks Point Of Sale® " & cboItemOther.Text
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                    GoTo ExitHere
                End If
                QBPOSCommon.QBPOSGetVal(QBPOSCommon.TheItemOtherRet.Desc2, TheItemOtherDesc)
            End If
        End If
        WhereAT = "Ckr, 555556 54543  "
        ' The another item is handled the same way as the other item, with its own Ret and
        ' description fields.
        If cboItemAnother.Text <> "" Then
            If QBPOSCommon.TheItemAnotherListId = "" Then
                oResult = Nothing
                If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , Nothing, QBPOSCommon.TheItemAnotherRet, oResult, , cJunk, , , , True, cboItemAnother.Text) = False Then
                    Msg = "Another Item not found in QuickBooks Point Of Sale® " & cboItemAnother.Text
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                    GoTo ExitHere
                End If
                QBPOSCommon.QBPOSGetVal(QBPOSCommon.TheItemAnotherRet.Desc2, TheItemAnotherDesc)
            End If
        End If
        ' The fees Ret is cleared before the query and passed as both Ret arguments. Nothing is
        ' read from it here.
        If cboItemFees.Text <> "" Then
            If QBPOSCommon.TheItemFeesListID = "" Then
                QBPOSCommon.theItemFeesRet = Nothing
                oResult = Nothing
                If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , QBPOSCommon.theItemFeesRet, QBPOSCommon.theItemFeesRet, oResult, , cJunk, , , , True, cboItemFees.Text) = False Then
                    Msg = "Fees Item not found in QuickBooks Point Of Sale®"
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                    GoTo ExitHere
                End If
            End If
        End If
        fnDebug("main Check Reqs, 111 ")
        WhereAT = "Ckr, 77777  "
        ' The handling item is queried only while its cached ListID is empty, and the run stops if
        ' it is missing.
        If cboItemHandling.Text <> "" Then
            If QBPOSCommon.TheItemHandlingListID = "" Then
                WhereAT = "Ckr, 77777  AAAA "
                oResult = Nothing
                If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , oJunk, QBPOSCommon.TheItemHandlingRet, oResult, , cJunk, , , , True, cboItemHandling.Text) = False Then
                    Msg = "Handling Item not found in QuickBooks Point Of Sale®"
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                    GoTo ExitHere
                End If
            End If
        End If
        WhereAT = "Ckr, 77777 ad3333c  "
        ' The shortage and overage items are each resolved once, while their ListID is empty. The
        ' ListID and both descriptions are then read from oItemInventoryRet, which the query must
        ' fill.
        If cboItemShortage.Text <> "" Or cboItemOverage.Text <> "" Then
            If cboItemShortage.Text = "" OrElse cboItemOverage.Text = "" Then
                Report = Report & "Both Item Shortage and Item Overage must be specified if either is used" & vbCrLf
            End If
            If cboItemShortage.Text <> "" Then
                If ItemShortageListID = "" Then
                    WhereAT = "Ckr, 77777 ad343df fedd  "
                    oResult = Nothing
                    Dim MaybeNum As Integer = -4
                    Dim NumOrString As String = cboItemShortage.Text
                    Dim TestNumeric As Boolean = True
                    ' A numeric shortage entry is parsed into MaybeNum. The shortage query itself
                    ' always receives the combo text, with TestNumeric True.
                    If IsNumeric(cboItemShortage.Text) = True Then
                        MaybeNum = CType(cboItemShortage.Text, Integer)
                    Else
                        TestNumeric = True
                        NumOrString = cboItemOverage.Text
                        TestNumeric = True
                    End If
                    ' A missing shortage item returns False directly, which skips the exit debug
                    ' line at ExitHere.
                    If QBPOSItemQuerySub(, , , , , , , , , , , , , , , , , oItemInventoryRet, QBPOSCommon.TheItemShortageRet, oResult, ItemShortageListID, cJunk, , , , TestNumeric, cboItemShortage.Text) = False Then
                        Msg = "Shortage Item not found in QuickBooks Point Of Sale®"
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                        Return False
                    End If
                    ItemShortageListID = CType(oItemInventoryRet.ListID.GetValue(), String)
                    QBPOSGetVal(oItemInventoryRet.Desc1, ItemShortageDesc)
                    QBPOSGetVal(oItemInventoryRet.Desc2, ItemShortageDesc2)
                End If
            End If
            If cboItemOverage.Text <> "" Then
                If ItemOverageListID = "" Then
                    WhereAT = "Ckr, 77777 45dddf34  "
                    oResult = Nothing
                    Dim MaybeNum As Integer = -4
                    Dim THisStr As String = ""
                    Dim TestNumeric As Boolean = True
                    If IsNumeric(cboItemOverage.Text) = True Then
                        MaybeNum = CType(cboItemOverage.Text, Integer)
                    Else
                        TestNumeric = True
                        THisStr = cboItemOverage.Text
                        TestNumeric = True
                    End If
                    ' For overage, MaybeNum goes in the first argument and the text is passed only
                    ' when the entry is not numeric. For example '105' queries number 105 with an
                    ' empty name, while 'Over' queries by name with MaybeNum left at -4.
                    If QBPOSItemQuerySub(MaybeNum, , , , , , , , , , , , , , , , , oItemInventoryRet, QBPOSCommon.TheItemOverageRet, oResult, ItemOverageListID, cJunk, , , , TestNumeric, THisStr, , , , , , , , , , , , , , , , , , , pOutReason) = False Then
                        Msg = "Overage Item number " & MaybeNum & " not found in QuickBooks Point Of Sale®"
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg)
                        Return False
                    End If
                    ItemOverageListID = CType(oItemInventoryRet.ListID.GetValue(), String)
                    QBPOSGetVal(oItemInventoryRet.Desc1, ItemOverageDesc)
                    QBPOSGetVal(oItemInventoryRet.Desc2, ItemOverageDesc2)
                End If
            End If
        End If
        WhereAT = "Ckr, 88888  "
        With FormSettings
            ' Pick tickets need a folder that exists. An empty folder and a missing folder each
            ' stop the run after a plain MsgBox.
            If .optPickNever.Checked = False Then
                If .txtPickFolder.Text = "" Then
                    Msg = "Pick Tickets was picked but folder not found. Folder =" & .txtPickFolder.Text
                    MsgBox(Msg)
                    GoTo ExitHere
                End If
                If My.Computer.FileSystem.DirectoryExists(.txtPickFolder.Text) = False Then
                    Msg = "Pick Tickets was picked but folder was not found. Folder =" & .txtPickFolder.Text
                    MsgBox(Msg)
                    GoTo ExitHere
                End If
            End If
        End With
        WhereAT = "Ckr, 88888  aaaaaa"
        ' Asking about unknown items needs the item list. Bypassing the initial item query is
        ' therefore allowed only when caching is enabled.
        If chkItemNotFoundAsk.Checked = True Then
            If FormSettingsBase.chkBypassItemQuery.Checked = True AndAlso FormSettingsBase.chkCachingEnabled.Checked = False Then
                MsgBox("Ask for Items requires items so either turn off the Bypass Initail Item Query or enable Caching then restart")
                GoTo ExitHere
            End If
        End If
        ' The tab switch and focus run under On Error Resume Next, so a failure there does not
        ' reach ErrorHandler. The handler is restored before the exit.
        If chkItemsParentNewOnly.Checked = True AndAlso cboItemsParent.Text = "" Then
            Msg = "You have checked the Parent for new items but have not picked the item's parent"
            MsgBox(Msg)
            On Error Resume Next
            mnuViews(TabAccntEN).Checked = True
            SSTab1.SelectedIndex = TabAccntEN
            cboItemsParent.Focus()
            On Error GoTo ErrorHandler
            GoTo ExitHere
        End If
        WhereAT = "Ckr, 88888  bbbbbc "
        ' The parent item is resolved again only when its name has changed or its ListID is empty.
        ' The item arrays are scanned from 0 to ItemXndx - 1 without regard to case; for example
        ' an ItemXndx of 5 scans indexes 0 to 4.
        If cboItemsParent.Text <> "" Then
            If ParentItemGlobal <> cboItemsParent.Text _
                    OrElse ParentItemGlobalListID = "" Then
                ParentItemGlobal = cboItemsParent.Text
                t = UCase(cboItemsParent.Text)
                ParentItemGlobalItemXPtr = -1
                For NdxColon = 0 To CType(QBPOSCommon.ItemXndx - 1, Short)
                    If t = UCase(QBPOSCommon.ItemXFNAR(NdxColon)) Then
                        ParentItemGlobalItemXPtr = NdxColon
                        ParentItemGlobalListID = QBPOSCommon.ItemXListIDAR(NdxColon)
                        ParentItemGlobalOrType = QBPOSCommon.ItemXTypeAR(NdxColon)
                        ParentItemGlobalOrTypeStr = QBPOSCommon.ItemXTypeStrAR(NdxColon)
                        ParentItemGlobalOrTypeCodeStr = QBPOSCommon.ItemXTypeCodeAR(NdxColon)
                        ' A confirmed match jumps straight to HaveItemParent. An unconfirmed match
                        ' keeps the copied values and goes on to the query below.
                        If QBPOSCommon.ItemXConfirmedAR(NdxColon) = True Then
                            GoTo HaveItemParent
                        End If
                        Exit For
                    End If
                Next
                ' The query looks the parent up through the second argument with the flag False,
                ' filling the Ret, OR object and type. A miss shows the message, focuses the
                ' combo and stops the run.
                bErr = QBPOSItemQuerySub(, ParentItemGlobal, , , , , , , , , , , , , , , , oParentItemRet, oParentOrObj, ParentItemGlobalOrType, , cJunk, , , , False)
                If bErr = False Then
                    Msg = "Item Parent from drop down not found in QuickBooks Point Of Sale®"
                    MsgBox(Msg)
                    On Error Resume Next
                    mnuViews(TabAccntEN).Checked = True
                    SSTab1.SelectedIndex = TabAccntEN
                    cboItemsParent.Focus()
                    On Error GoTo ErrorHandler
                    GoTo ExitHere
                Else
                    ' On success, the type string is rebuilt from the OR type. A parent not yet in
                    ' the arrays is added through AddItemToARandCollection.
                    ParentItemGlobalOrTypeStr = QBPOSCommon.GetItemTypeStringFromOrir(ParentItemGlobalOrType, ParentItemGlobalOrTypeCodeStr)
                    If ParentItemGlobalItemXPtr < 0 Then
                        AddItemToARandCollection(ParentItemGlobal, oParentItemRet, ParentItemGlobalOrType, -4, True)
                        ParentItemGlobalItemXPtr = QBPOSCommon.ItemXndx - 1
                    Else
                        ParentItemGlobalItemXPtr = NdxColon
                    End If

                    ' Marking the entry confirmed lets a later check take the HaveItemParent
                    ' shortcut without querying again.
                    QBPOSCommon.ItemXConfirmedAR(ParentItemGlobalItemXPtr) = True
                    QBPOSCommon.ItemXConfirmedRecentAR(ParentItemGlobalItemXPtr) = True
                End If
            End If
        End If
HaveItemParent:
        WhereAT = "Ckr, 88888 ddddddd  "
        ' The cached transaction report must already be loaded from the settings base screen, or
        ' the run stops.
        If FormSettingsBase.chkCacheTransReportEnabled.Checked = True Then
            If CacheTransRptLoadedBol = False Then
                Msg = "Cache Trans Enabled but table not yet loaded. Please load from Settings Base screen"
                MsgBox(Msg)
                GoTo ExitHere
            End If
        End If
        WhereAT = "Main Check Requirments after Have Item Parent "
        XMLData = ""
        ' CartProfile or the store's cart combo selects one cart-specific check. When a cart check
        ' returns False, the function exits only if retB is 2.
        If CartProfile = "ChannelAdvisors" Then
            CheckRequirements = CheckRequirements4ChannelAdvisor(pOutReason)
            If CheckRequirements = False Then
                If retB = 2 Then
                    GoTo ExitHere
                End If
            End If
        Else
            If FormStores.cboCart(ThisStoreNdx).Text = "ProductCart{API}" Then
                CheckRequirements = CheckRequirementsProductCart(OrderStatusLst, ShoppingCNv, pOutReason)
                If CheckRequirements = False Then
                    If retB = 2 Then
                        GoTo ExitHere
                    End If
                End If
            Else
                If CartProfile = "SureDone" Then
                    CheckRequirements = CheckRequirementsSureDone(OrderStatusLst, ShoppingCNv, pOutReason)
                    If CheckRequirements = False Then
                        If retB = 2 Then
                            GoTo ExitHere
                        End If
                    End If
                Else
                    If FormStores.cboCart(ThisStoreNdx).Text = "Shopify{API}" Then
                        ' For this cart, the filters come from the accepted status codes. The list
                        ' is split on semicolons if any are present and on commas otherwise.
                        OrderStatusLst = FormStores.txtOrderStatusCodesAccept(ThisStoreNdx).Text
                        ShoppingCNv = UCase(OrderStatusLst)
                        If InStr(OrderStatusLst, ";") > 0 Then
                            sAR = Split(OrderStatusLst, ";")
                        Else
                            sAR = Split(OrderStatusLst, ",")
                        End If
                        sarCnt = UBound(sAR)
                        ' The first slot of each status array is cleared so filters from an
                        ' earlier run do not carry over.
                        ShopifyStatusAR(0) = ""
                        ShopifyShippingStatusAR(0) = ""
                        ShopifyPaymentStatusAR(0) = ""
                        ShopifyCheckOutStatusAR(0) = ""
                        ShopifyOrderStateAR(0) = ""
                        ' An empty list still splits into one empty element, and the sAR(0) test
                        ' sends that case to the defaults. The defaults are status=any,
                        ' fulfillment_status=any and financial_status=any.
                        If sarCnt > -1 AndAlso sAR(0) <> "" Then
                            For NdxColon = 0 To sarCnt
                                WorkStr = sAR(NdxColon)
                                ' Each entry's text before '=' becomes the upper-cased KeyWord,
                                ' and the text after it becomes KeyVal with quotes removed. For
                                ' example 'status = "open"' gives STATUS and open.
                                ' DoShopifyFilters receives the raw entry.
                                NextLvl = InStr(WorkStr, "=")
                                KeyWord = WorkStr
                                If NextLvl > 0 Then
                                    KeyWord = UCase(Trim(Strings.Left(WorkStr, NextLvl - 1)))
                                    KeyVal = Replace(Trim(Mid(WorkStr, NextLvl + 1)), """", "")
                                End If
                                If DoShopifyFilters(sAR(NdxColon), 0) = False Then
                                    NdxColon = NdxColon
                                End If
                            Next
                        Else
                            ShopifyStatusAR(0) = "status=any"
                            ShopifyShippingStatusAR(0) = "fulfillment_status=any"
                            ShopifyPaymentStatusAR(0) = "financial_status=any"
                        End If
                        NdxColon = NdxColon
                    Else
                        ' This cart needs XMLSoap2tdtNP.exe in the product program files folder.
                        ' If it is missing, the answer 6 (MsgBoxResult.Yes) downloads it, and a
                        ' second 6 after saving loops back to CheckNPFile to look again. Every
                        ' other path ends the check.
                        If FormStores.cboCart(ThisStoreNdx).Text = "ProStores" Then
CheckNPFile:
                            t = LorveTorProductProgramFiles & "XMLSoap2tdtNP.exe"

                            If Not My.Computer.FileSystem.FileExists(t) Then
                                Msg = "Required support module not found " & vbCrLf & t & vbCrLf & vbCrLf & "Downloads from Interface cannot be done. Download the required module now?"
                                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, False, False, True, 1, True)
                                If retB = MsgBoxResult.Cancel Then
                                    lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                                End If
                                If retB = MsgBoxResult.Yes Then
                                    If DownloadNewMod("XMLSoap2tdtNP.exe", True, True) = False Then
                                        GoTo ExitHere
                                    End If
                                    Msg = "Hit Yes after the file has been saved, DO NOT RUN IT! No to terminate "
                                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "", 3, 7, False, False, True, 1, False)
                                    If retB = MsgBoxResult.Cancel Then
                                        GoTo ExitHere
                                    End If
                                    If retB = MsgBoxResult.Yes Then
                                        GoTo CheckNPFile
                                    End If
                                End If
                                GoTo ExitHere
                            End If

                            WorkStr = SysFileObj.GetFileVersion(t)
                            fnDebug("File Version of XML Soap 2 Tdt " & t & " is " & WorkStr, 5, False, 1, True)
                            If UCase("XMLSoap2tdtNP.exe") = UCase("XMLSoap2tdtNP.exe") And WorkStr <> "" Then
                                sAR = Split(WorkStr, ".")
                                sarCnt = UBound(sAR)
                                If sarCnt = 3 Then
                                    For NdxColon = 0 To 3
                                        sAR(NdxColon) = VB6.Format(Val(sAR(NdxColon)), "0000")
                                    Next
                                End If
                                WorkStr = Join(sAR, "")
                                ' A version that sorts below the required build calls
                                ' DownloadNewMod, then offers a further download. After saving, a
                                ' 6 answer loops back to CheckNPFile to test the new file.
                                If WorkStr < Replace("0001.0000.0000.0022", ".", "") Then
                                    If DownloadNewMod("XMLSoap2tdtNP.exe", True, True) = False Then
                                        GoTo ExitHere
                                    End If
                                    Msg = "XMLSoap2tdtNP.exe is backleveled, Build=" & WorkStr & " expected=1.0.0.22" & vbCrLf & "Some functions may not work properly with this version " & vbCrLf & "You can download the latest from www.LorveTor.example/downloads/XMLSoap2tdtNP.exe" & vbCrLf & vbCrLf & "or Download it now? Then save in our program files folder. DO NOT RUN IT! " & My.Application.Info.DirectoryPath
                                    DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, False, False, True, 1, False)
                                    If retB = MsgBoxResult.Yes Then
                                        If DownloadNewMod("XMLSoap2tdtNP.exe", True, True) = False Then
                                            GoTo ExitHere
                                        End If
                                        Msg = "Hit Yes after the file has been saved, DO NOT RUN IT! No to terminate "
                                        DoErrorsNoReturnCancelStop(Msg, "ERROR", "", 3, 7, False, False, True, 1, False)
                                        If retB = MsgBoxResult.Cancel Then
                                            GoTo ExitHere
                                        End If
                                        If retB = MsgBoxResult.Yes Then
                                            GoTo CheckNPFile
                                        End If
                                    End If
                                End If
                            End If
                            WhereAT = "Ckr, 999999  "
                            ' ProStoresTemplate.xml must also exist in CMDPath. Its created and
                            ' modified times are written to the debug log.
                            t = CMDPath & "ProStoresTemplate.xml"

                            If Not My.Computer.FileSystem.FileExists(t) Then
                                Msg = "Required Template file not found " & vbCrLf & t & vbCrLf & vbCrLf & "Downloaded cannot be done ProStoresTemplate.xml"
                                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, 7, False, False, True, 1, True)
                                If retB = MsgBoxResult.Cancel Then
                                    lblMsg.Text = "Cancelled (WDCR 00628D) " & Msg
                                End If
                                GoTo ExitHere
                            End If
                            File = SysFileObj.GetFile(t)
                            t = t & "Created=" & File.DateCreated & " Modifiled=" & File.DateLastModified
                            fnDebug("Template file " & t, 5, 0, True, True)
                        End If
                    End If
                End If
            End If
        End If
        If Report <> "" Then
            Msg = "The following errors where found:" & vbCrLf & Report
            Call MyMsgBox(Msg)
            Return False
        End If
        WhereAT = "Ckr, done "
        ' Every check has passed or been accepted, so the result is set True.
        CheckRequirements = True
' ExitHere is the common exit for every stop and for success, and it logs the final result. The
' direct Return statements above bypass it.
ExitHere:
        fnDebug("Main Check Requiriments exit " & CStr(CheckRequirements))
        Exit Function
' The handler saves the error number and description into Ern and Erd. Under MyTesting it breaks
' into the debugger; otherwise it reports the error through DoErrorsNoReturn and resumes at
' ExitHere, which returns the result as it stood when the error occurred.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Main Check Requiriments Err=" & CStr(Ern) & " " & Erd
        If MyTesting Then
            Stop
            Return True
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg)
        Resume ExitHere
    End Function
End Class
