Option Strict Off
Option Explicit On

Imports Interop.qbposfc4
Imports System.Web
Imports System.Math
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v2

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' pIIndx indexes the parallel ItemX*AR cache arrays, and pOffSet is handed to GetIfThere when
    ''' reading import columns. Returns what ItemInventoryModSub returns, and refreshes the cached
    ''' price, cost and description only on success.
    ''' </summary>
    Public Function DoItemModify(ByRef pIIndx As Integer,
                                 ByRef pOffSet As Short,
                        Optional pALU As String = "",
                        Optional ByRef pOutReason As String = "") As Boolean

        Dim tAmtSell As String
        Dim tCOGS As String
        Dim lp As Int16  'for lp's
        Dim lp2 As Int16  'for lp's
        Dim lp3 As Int16  'for lp's
        Dim w As Int16  'for lp's
        Dim qAmtSell As String
        Dim i As Int16  'for lp's
        Dim PeekN As Integer

        On Error GoTo VbErr

        pOutReason = ""
        retB = 0

        ' Progress labels in WhereAT are appended to the error message in VbErr, so they show how
        ' far the method got.
        ListID = ItemXListIDAR(pIIndx)
        WhereAT = "DIM, Enter "

        iXi = FormSpecial.chkListQueryDO(4).CheckState
        ' With option 4 checked, the item is fetched again by ListID so the modify uses a current
        ' EditSequence; otherwise only the cached name is loaded and the global EditSequence is
        ' used as it stands.
        If FormSpecial.chkListQueryDO(4).Checked = True Then  'we will get all items from QB and change if needed. do not use internal, it is slow

            ' A blank cached ListID is reported and the method jumps to L1, returning False
            ' without sending a modify.
            If ItemXListIDAR(pIIndx) = "" Then
                pOutReason = "Do Item Modify,Listid is blank " '
                DoErrorsNoReturnStd(pOutReason, "ERROR", "Click YES to continue, NO to terminate",
                                MsgBoxStyle.YesNo,
                                                                      MsgBoxResult.No, True, False, True, MsgBoxResult.Ok)
                GoTo L1
            Else
                ' If the query fails, CloseWmsg is called with a message.
                If Not QBPOSItemQuerySub(-9999, "", "", "", "", "", "", "", "", "", "", "", "", ItemXListIDAR(pIIndx),
                                         False, True, 100, oJunk, Nothing, 0, "", cJunk, False, False, -9999, False, "",
                                         0, 2, "", "", -4, "", "", "0", "", "", "", "", "", "", "", "", False, Nothing, "") Then
                    CloseWmsg("Cannot find item bylListId")
                End If
                ' The EditSequence left after the query is stored in the cache for this item.
                ItemXEditSequenceAR(pIIndx) = EditSequence

            End If
        Else
            Item = ItemXFNAR(pIIndx)
            UseItem = Item
        End If

        WhereAT = "DIM, 11111 "
        ' Each call reads a mapped import column (TheNdxAR points into Flds) shifted by pOffSet; a
        ' blank result leaves that part out of the log message.
        GetIfThere(tAmtSell, TheNdxAR, pgmFDesc2, Flds, False, pOffSet, True, False, True)
        GetIfThere(qAmtSell, TheNdxAR, pgmFLinePrice, Flds, False, pOffSet, True, False, True)
        GetIfThere(tCOGS, TheNdxAR, pgmFLineCost, Flds, False, pOffSet, True, False, True)

        ' Only price, ALU and cost are sent; the other blank arguments leave those item fields out
        ' of the request.
        DoItemModify = ItemInventoryModSub(ListID, EditSequence, "", "", "", qAmtSell, "", "", "", "", pALU, "", tCOGS, "", pOutReason)
        WhereAT = "DIM, pIIndx=" & pIIndx
        If DoItemModify Then
            Msg = "Item changed "
            If tAmtSell <> "" Then
                Msg = Msg & "Description from " & ItemXDesc2AR(pIIndx) & " to " & tAmtSell & " "
            End If

            If qAmtSell <> "" Then
                Msg = Msg & "Price from " & ItemXPriceAR(pIIndx) & " to " & qAmtSell & " "
            End If

            If tCOGS <> "" Then
                Msg = Msg & "Cost from " & ItemXOrderCostAR(pIIndx) & " to " & tCOGS & " "
            End If

            ' One tab-separated INFO log line per changed item, listing the old cached value and
            ' the new one for each part.
            WriteLog("INFO" & vbTab & InCntWorkingOn & vbTab & ItemXFNAR(pIIndx) & vbTab & Msg, True, "", "", "", "", "", "")

            WhereAT = "Dim, 33333"

            ' Desc1 is refreshed only when the pgmFDesc column is mapped (index greater than -1).
            If TheNdxAR(pgmFDesc) > -1 Then ItemXDesc1AR(pIIndx) = Flds(TheNdxAR(pgmFDesc))

            If qAmtSell <> "" Then ItemXPriceAR(pIIndx) = FixAmt(qAmtSell, False, True)

            If tCOGS <> "" Then ItemXOrderCostAR(pIIndx) = FixAmt(tCOGS, False, True) 'insure it is there

            ' Zero amounts are cached as blank; for example, a cost of "0.00" gives Val 0 and the
            ' cache stores "".
            If Val(ItemXOrderCostAR(pIIndx)) = 0 Then
                ItemXOrderCostAR(pIIndx) = ""
            End If
            If Val(ItemXPriceAR(pIIndx)) = 0 Then
                ItemXPriceAR(pIIndx) = ""
            End If

        Else
            lp = lp
        End If

        Msg = ""
        WhereAT = "Dim, done "

' Common exit for success, failure and handled errors; the debug line records the result and the
' reason.
L1:
        fnDebug("Do Item Modify " & DoItemModify & " Reason=" & pOutReason, 5)
        Exit Function

' Under MyTesting, execution stops and PeekN picks how to continue. PeekN stays 0 unless it is
' changed while stopped, and 0 retries the failing line.
VbErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Item Modify err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Select Case PeekN
                Case 0
                    Resume
                Case 1
                    Resume Next
                Case 2
                    Resume L1
                Case 3
                    Exit Function
                Case 4
                    Return True
                Case 5
                    Return False
            End Select
        End If
        ' Outside testing, the error is reported and Resume L1 clears it, returning whatever
        ' DoItemModify held.
        DoErrorsNoReturn(Msg, "ERROR" + vbTab + vbTab + vbTab + vbTab + Msg, "Click YES to continue, NO to terminate",
                        MsgBoxStyle.YesNo,
                                                 MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
        Resume L1
    End Function

    ''' <summary>
    ''' Writes changed custom-field values for the item at pIIndx through DataExtModSub, then
    ''' updates the cached values and logs one line listing every change.
    ''' </summary>
    Public Function DoItemCFModify(ByRef pIIndx As Integer, Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Int32
        Dim lp As Int32  'for lp's
        Dim CFNm As String
        Dim DelCF As String
        Dim OldCF As String
        Dim bWasOK As Boolean
        Dim PeekN As Integer

        On Error GoTo VbErr

        pOutReason = ""
        retB = 0

        WhereAT = "DICM Enter"

        ' Custom fields are updated only when option 2 of the item-update choice is selected.
        If Not FormCustomFlds.optCFItemUpdate(2).Checked Then
            pOutReason = "Entity not checked"
            GoTo L1
        End If

        fnDebug("Do item CF Modify Enter   CustomFldNames4ItemsCboAR ength=" & CustomFldNames4ItemsCboAR.Length & " pIIndx=" & pIIndx & " ItemXListIDAR.length=" & ItemXListIDAR.Length, 5)


        ' Only the lower bound is checked; the upper bound is not.
        If pIIndx < 0 Then 'out of range
            pOutReason = "Item Index is negative "
            GoTo L1
        End If

        If bCFItemDiffAny Then 'no Qty need be present
            ListID = ItemXListIDAR(pIIndx)
            Msg = tDocNum & vbTab & "Item Custom Flds Changed from" & vbTab + vbTab + vbTab + vbTab

            ' The loop stops at UBound minus one; for example, with UBound 5 it visits indexes 0
            ' to 4.
            For lp = 0 To UBound(CustomFldNames4ItemsCboAR) - 1 'write changed items lp is the cfIndx

                WhereAT = "DICM Loop1 " & lp
                ' A field is written only when its name and new value are both non-blank and its
                ' diff flag is set.
                If Len(CustomFldNames4ItemsCboAR(lp)) > 0 AndAlso Len(CustomFldValues4ItemsCboAR(lp)) > 0 AndAlso bCFItemDiffAR(lp) Then

                    ListID = ItemXListIDAR(pIIndx)
                    If Len(ListID) = 0 Then
                        pOutReason = "Pgm err Add The Item requireslListId"
                        DoErrorsNoReturn(pOutReason, "ERROR" + vbTab + vbTab + pOutReason, "Click YES to continue, NO to terminate",
                                    MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
                        GoTo L1
                    End If


                    WhereAT = "DICM Loop1 DE " & lp

                    ' A failure leaves the loop at once. Fields written earlier in the loop stay
                    ' written, and the log line is not written.
                    If Not DataExtModSub(CustomFldNames4ItemsCboAR(lp), CustomFldValues4ItemsCboAR(lp), ListID, "", 4, "0", pOutReason) Then
                        pOutReason = "Data Ext Mod Sub failed " & pOutReason
                        GoTo L1
                    End If
                    ' Becomes True as soon as any field is written.
                    DoItemCFModify = True
                    ' The old value in the message comes from the matched cache slot before it is
                    ' overwritten below.
                    OldCF = ""
                    WhereAT = "DICM Loop2 Ent " & lp

                    ' The cache slot is found by matching the field name against CustFld4ItemsAR;
                    ' only the first match is updated, in column ThisItemNdx.
                    For i = 0 To cf4Indx - 1 'correct the stored value if needed. i is QB ndx.

                        WhereAT = "DICM Loop2 Ent " & lp & "/" & i
                        CFNm = CustFld4ItemsAR(i)

                        If CFNm = CustomFldNames4ItemsCboAR(lp) Then
                            OldCF = ItemXCustomFldValuesAR(i, ThisItemNdx)
                            ItemXCustomFldValuesAR(i, ThisItemNdx) = CustomFldValues4ItemsCboAR(lp)
                            ItemXCustomFldNamesAR(i, ThisItemNdx) = CustomFldNames4ItemsCboAR(lp)
                            Exit For
                        End If
                    Next

                    Msg = Msg & vbTab & CustomFldNames4ItemsCboAR(lp) & vbTab & OldCF &
                            vbTab & " to " & vbTab & CustomFldValues4ItemsCboAR(lp) & vbTab
                    WhereAT = "DICM Loop2 Exit " & lp & "/" & i
                End If
            Next

            WhereAT = "DICM Loop1 Exit " & lp

            DelCF = ""
            ' The log line is written after the loop whenever bCFItemDiffAny is set, even if no
            ' field passed the test.
            CFNm = "INFO" + vbTab + ItemXFNAR(pIIndx) & vbTab + Msg
            WriteLog(CFNm, True, DelCF, DelCF, DelCF, DelCF, DelCF, DelCF)

        End If

L1:
        CFNm = "Do item CF Modify Exit " & DoItemCFModify & " IINdx=" & pIIndx
        fnDebug(CFNm, 5)
        Exit Function

VbErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Item CF Modify err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Select Case PeekN
                Case 0
                    Resume
                Case 1
                    Resume Next
                Case 2
                    Resume L1
                Case 3
                    Exit Function
                Case 4
                    Return True
                Case 5
                    Return False
            End Select
        End If
        ' After reporting, the method returns bWasOK, which holds its default of False here.
        DoErrorsNoReturn(Msg, "ERROR" + vbTab + vbTab + vbTab + vbTab + Msg, "Click YES to continue, NO to terminate",
                        MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
        Return bWasOK
    End Function

    ''' <summary>
    ''' Builds the name, tax code, accounts and type code for a new item, then hands them to
    ''' AddTheItem. Returns True without adding when the parent-prefixed name already exists.
    ''' </summary>
    Public Function PreAddTheItem(Optional ByRef pName As String = "", Optional ByRef pTaxable As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim tIITP As Object  'item type param
        Dim tInvRet As Object
        Dim tCOGS As String
        Dim tAmtSell As String
        Dim tCOGSAcct As String
        Dim tIncAcct As String
        Dim tExpAcct As String
        Dim tBthAcct As String
        Dim lp As Integer       'for lp's
        Dim lp2 As Integer       'for lp's
        Dim lp3 As Integer       'for lp's
        Dim w As Integer       'for lp's
        Dim tCat4TaxSt As String
        Dim i As Int32

        On Error GoTo VbErr
        pOutReason = ""

        Dim tItem As String
        Dim tParICode As String = ""
        Dim tVR As String

        ' The name comes from pName when it is given, otherwise from the global Item; a blank name
        ' exits through L0 with False.
        tItem = Item
        If pName <> "" Then
            tItem = pName
        End If

        fnDebug("Pre Add the Item item=" & tItem & "/" & pTaxable, 5)

        If tItem = "" Then
            GoTo L0
        End If

        ' The prefix is applied once. For example, with ParentItemGlobal "Shirts", the item "Red"
        ' becomes "Shirts: Red", while "Shirts: Red" is left as it is. The globals Item and
        ' UseItem follow the new name.
        If chkItemsParentNewOnly.Checked AndAlso cboItemsParent.Text <> "" AndAlso Strings.Left(tItem, Len(ParentItemGlobal)) <> ParentItemGlobal AndAlso ParentItemGlobal <> "" Then
            tItem = (ParentItemGlobal & ": " & tItem)
            Item = tItem
            UseItem = Item
            tAmtSell = UCase(tItem)
            ' A non-blank tParICode overrides the type letter from cboInvItemType when the item is
            ' added.
            tParICode = ParentItemGlobalOrTypeCodeStr  'save SO =T, this will be reset by matching correct lvl.

            ' An existing match (index greater than -1) means the prefixed item is already known,
            ' so nothing is added.
            ThisItemNdx = GetThisItemNdx(tItem, UseTheSizeForItemName, UseTheAttributeForItemName, False, False, Nothing, "", True, -4, "")  'returns neg one for no match
            If ThisItemNdx > -1 Then
                tParICode = Strings.Left(ParentItemGlobalOrTypeStr, 1)
                If ParentItemGlobalOrType = CType(3, ENItemType) Then tParICode = "A"
                Return True
            End If
        End If

        tCat4TaxSt = DefaultNonTaxableSalesTaxCode

        ' The non-taxable code is chosen only when PaySalesTax is -1 or lower, the checkbox is
        ' checked, and pTaxable starts with neither "F" nor "N". For example, pTaxable "" gives
        ' cboNonTaxItem, while "False" or "N" gives cboTaxCategory.
        If Not (PaySalesTax <= -1 AndAlso chkItemIsNotTaxable.Checked AndAlso
            UCase(Strings.Left(pTaxable, 1)) <> "F") OrElse UCase(Strings.Left(pTaxable, 1)) = "N" Then
            tCat4TaxSt = FormSettings.cboTaxCategory.Text
        Else
            tCat4TaxSt = FormSettings.cboNonTaxItem.Text
        End If

        ' Cleared so the add does not carry the ListID or EditSequence of a previously handled
        ' item.
        ListID = "" : EditSequence = ""
        fnDebug("Add the Item Entered ", 5)

        ' B4Dlm keeps the text before the delimiter in each account combo entry.
        tIncAcct = B4Dlm(cboAccntIncome.Text)
        tCOGSAcct = B4Dlm(cboAccntCOGS.Text)
        tExpAcct = B4Dlm(cboAccntExpense.Text)
        tBthAcct = B4Dlm(cboAccntAsset.Text)

        GetIfThere(tAmtSell, TheNdxAR, pgmFLineCostAmt, Flds, False, 0, True, False, True)
        If tAmtSell = "" Then
            GetIfThere(tAmtSell, TheNdxAR, pgmFLineCost, Flds, False, 0, True, False, True)
            If tAmtSell <> "" Then
                i = i
            End If
        End If

        tCOGS = ""
        ' tCOGS is filled with the manufacturer column here and passed in that form to AddTheItem.
        GetFldIfThere(tCOGS, pgmfManufacturer, False, 0, B3, Nothing, True)

        ' The type is the first letter of the combo text, unless the parent branch set tParICode.
        tAmtSell = Strings.Left(cboInvItemType.Text, 1)        's, i
        If tParICode <> "" Then
            tAmtSell = tParICode
        End If

        If tAmtSell = "" Then
            i = i
        End If

        ' A blank sCost falls back to CostStr before it is passed to AddTheItem along with
        ' PriceStr.
        If sCost = "" Then
            sCost = CostStr
        End If

        tVR = ""
        ' With "If not found bring up Not Found Dialog" the user adds, maps or skips the item there.
        If chkItemNotFoundAsk.Checked Then
            TestNotFound()
            PreAddTheItem = True
            GoTo L0
        End If
        PreAddTheItem = AddTheItem(tItem, tAmtSell, tIITP, tInvRet, tIncAcct, tCOGSAcct, tBthAcct, tExpAcct, PriceStr, sCost, tCat4TaxSt, "", tCOGS, tVR)

L0:
        fnDebug("Pre Add The Item Exit " & PreAddTheItem & " " & pOutReason & " Tax=" & tCat4TaxSt, 5)
        Exit Function

VbErr:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Add The mItem err=" & Ern & " " & Erd & " " & WhereAT
        ' Under MyTesting, execution stops and then retries the failing line; otherwise the error
        ' is reported and Resume L0 returns the current result.
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnStd(pOutReason, ErrorToString(),
                       "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
        Resume L0
    End Function


End Class
