Option Strict Off
Option Explicit On
Imports Interop.qbposfc4
Imports System.Data.SqlClient
Imports org.phprpc.client
Imports Newtonsoft.Json.Linq
Imports Microsoft.VisualBasic.Compatibility

Partial Module QBPOSCommon

    ''' <summary>
    ''' Appends one line to SalesOrderAdd and returns True on success, on a blank row (no item
    ''' and no description) and on a description-only line; pOffSet is passed to most field
    ''' reads, but quantity and sales-tax fields are read with offset 0, and pOutReason returns
    ''' the error text to the caller.
    ''' </summary>
    Public Function SalesOrderItemAddSubComHdr(ByVal pOffSet As Short, ByVal pName As String, Optional ByVal pDoTax As Boolean = True, Optional ByVal pShipMethod As String = "", Optional ByVal pGroup As Boolean = False, Optional ByVal pListID As String = "", Optional ByVal pDesc As String = Nothing, Optional pDescOnly As Boolean = False, Optional ByVal pDesc2 As String = "", Optional ByVal pItem As String = "", Optional ByVal pCFAR() As String = Nothing, Optional ByRef pRep As String = "", Optional ByVal pItemListID As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim SalesOrderItemIndex As Short
        Dim Inv As String
        Dim Field As String
        Dim SOILine As String
        Dim J As Integer
        Dim k As Integer
        ' pItemListID, when given, overrides ThisItemListID; an empty result stops the line
        ' unless MyTesting is set.
        Dim ItemListID As String = ""
        Dim a As String
        Dim DO2 As String
        Dim AmountNew As Double
        Dim ItemString As String
        Dim ThisTag As String
        Dim ThisVal As String
        Dim ThisResp As String
        Dim GMItemPrice As String
        Dim SerialNumberIDX As Integer
        Dim UPC As String

        ' Set False first so every early exit through the labels below returns False.
        SalesOrderItemAddSubComHdr = False
        ' A pending stop ends the call before anything is appended, with retB left at 2.
        If bStop Then
            bStopIgnore = False
            retB = 2
            GoTo OutaHere
        End If
        ' Reset so the cancel check after the dialog sees only this call's answer.
        retB = 0
        pOutReason = ""
        Try
            ItemListID = ThisItemListID
            If pItemListID <> "" Then ItemListID = pItemListID
            If ItemListID = "" Then
                If pItem = "" Then
                    Msg = "Transactions need an Item it is missing from SO, Cust=" & pName & ", Row#=" & InCntWorkingOn
                Else
                    Msg = "Transactions need an Item ListID and it is missing from SO item=" & pItem & ", Cust=" & pName & ", Row#=" & InCntWorkingOn
                End If
                ' The dialog sets retB; 2 is treated as Cancel and returns at once, while any
                ' other answer leaves through OutaHereFalse unless MyTesting lets the line
                ' continue.
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", vbYesNoCancel, vbNo, False, False, True, vbOK, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    'cancel
                    frmMain.lblMsg.Text = "Cancelled (SOIASCH0064444)"
                    Return False
                End If
                If MyTesting = False Then
                    GoTo OutaHereFalse
                End If
            End If
            fnDebug("Sales Order Line Add Sub ComHd entered ", 5, False, True, True, False, False, 100000, 10000000L)
            ' The header is created first on every call except when Doing is "L"; if that
            ' fails the line is never appended.
            If Doing <> "L" Then
                WhereAT = "SOLASCH, Doing "
                If Not SalesOrderAddSubComHdr(pName, pShipMethod, "", pListID, "", Nothing, pRep, CType(-1, ENSalesOrderType), pOutReason) Then
                    GoTo OutaHereFalse
                End If
            End If

            WhereAT = "SOLASCH, Executing "
            Dim b As Boolean
            ' b records whether either description came from the caller and is passed as the
            ' third argument when Desc1 is written at the end.
            b = False
            If pDesc <> "" Then
                Desc = pDesc
                b = True
            Else
                Desc = ""
                ' Trimmed fields are joined with no separator, so " Blue " and "Widget " give
                ' "BlueWidget".
                For i = pgmFDesc To pgmFDesc19
                    Call GetFldIfThere(Field, i, False, pOffSet, False, Nothing, True)
                    Desc = Desc & Trim(Field)
                Next
            End If
            If pDesc2 <> "" Then
                Desc2 = pDesc2
                b = True
            Else
                Desc2 = ""
                For i = pgmFDesc2 To pgmFDesc29
                    Call GetFldIfThere(Field, i, False, pOffSet, False, Nothing, True)
                    Desc2 = Desc2 & Trim(Field)
                Next
            End If
            Desc = RemoveTags(Desc, True, True, Nothing, True, True, True)
            Desc2 = RemoveTags(Desc2, True, True, Nothing, True, True, True)
            WhereAT = "SOLASCH, 11111 "
            SOILine = ""
            If pItem <> "" Then
                SOILine = pItem
            Else
                If Item <> "" Then
                    pItem = Item
                    SOILine = Item
                Else
                    ' The item name is built from the level fields joined with ":", skipping
                    ' empty levels, so "Parts", "" and "Bolt" give "Parts:Bolt".
                    Call GetFldIfThere(Field, pgmFInvItem, False, pOffSet, False, Nothing, True)
                    SOILine = Field
                    For i = pgmFInvItem2 To pgmFInvItemF
                        Call GetFldIfThere(Field, i, False, pOffSet, False, Nothing, True)
                        If Len(Field) > 0 Then
                            SOILine = SOILine & ":" & Field
                        End If
                    Next
                    ' One stray colon is trimmed from either end, so an empty first level with
                    ' "Bolt" next gives "Bolt" rather than ":Bolt".
                    If Right(SOILine, 1) = ":" Then
                        SOILine = Left(SOILine, Len(SOILine) - 1)
                    End If
                    If Left(SOILine, 1) = ":" Then
                        SOILine = Mid(SOILine, 2)
                    End If
                End If
            End If
            pItem = SOILine
            ' A row with no item and no description counts as success and returns before any
            ' line is appended, without the exit log entry.
            If pItem = "" And Item = "" And Desc = "" Then
                fnDebug("Sales Order Item Add Sub Com Hdr ---- Blank row (SO) itemn=" & pItem & ", Cust=" & pName & ", Row#=" & InCntWorkingOn, 5, False, True, True, False, False, 100000, 10000000L)
                SalesOrderItemAddSubComHdr = True
                GoTo OutaHereTrue
            End If
            If pItem = "" And Item <> "" Then
                pItem = Item
            End If

            ' The line is appended before any check below, so the exits at the
            ' description-only step and the missing ListID step leave it on the list.
            SalesOrderItemAdd = SalesOrderAdd.SalesOrderItemAddList.Append()
            SalesOrderItemIndex = 0
            UPC = ""
            Dim pNew(9) As String
            ' SalesOrderItemIndex is preset before the lookup call, and the Select below
            ' branches on its value after that call to choose which field carries the item
            ' name.
            SalesOrderItemIndex = -1111
            UPC = QBPOSGetItemLookUPValue(Nothing, SalesOrderItemIndex)
            pNew(SalesOrderItemIndex) = pItem
            ' DO2 is the text written to Desc1; ItemTitle wins over the built description.
            DO2 = Desc
            If ItemTitle <> "" Then DO2 = ItemTitle

            Select Case SalesOrderItemIndex
                ' Lookup 0 puts the item name in ALU, 3 puts it in Desc1 with the description
                ' moved to Desc2, 4 puts it in Desc2, and 2 puts it in UPC only after
                ' isUPCValid accepts it.
                Case 0
                    ' "ItemCode" Is the ITEM name.
                    Call QBPOSSetVal(SalesOrderItemAdd.ALU, pItem, False, "", Nothing, 0, True)
                    If QBPOSXMLDesc1Ndx = 0 Then
                        Call QBPOSSetVal(SalesOrderItemAdd.Desc1, Desc1TruncCheck(DO2, pItem), False, "", Nothing, 0, True)
                    End If
                Case 3 '   uses Desc1 and desc2
                    'NOTHING IN SOURCE WOULD EVER SET UPC AS ITEM LOOK UP, IMPOSSIBLE
                    Call QBPOSSetVal(SalesOrderItemAdd.Desc1, pItem, False, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                    If Desc2 = "" Then
                        If QBPOSXMLDesc1Ndx = 0 Then
                            Call QBPOSSetVal(SalesOrderItemAdd.Desc2, DO2, False, "", Nothing, 0, True)
                        End If
                    Else
                        If QBPOSXMLDesc1Ndx = 0 Then
                            Call QBPOSSetVal(SalesOrderItemAdd.Desc2, Desc2, False, "", Nothing, 0, True)
                        End If
                    End If
                Case 4  '   uses "desc1" and "desc2"
                    'NOTHING IN SOURCE WOULD EVER SET UPC AS ITEM LOOK UP, IMPOSSIBLE
                    Call QBPOSSetVal(SalesOrderItemAdd.Desc2, pItem, False, QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
                Case 2  ' "UPC"
                    If isUPCValid(pItem, pOutReason) = False Then
                        pOutReason = "Invalid UPC used " & pOutReason
                        GoTo OutaHereFalse
                    Else
                        Call QBPOSSetVal(SalesOrderItemAdd.UPC, pItem, False, "", Nothing, 0, True)
                        If QBPOSXMLDesc1Ndx = 0 Then
                            Call QBPOSSetVal(SalesOrderItemAdd.Desc1, Desc1TruncCheck(DO2, pItem), False, "", Nothing, 0, True)
                        End If
                    End If
                Case Else
                    If QBPOSXMLDesc1Ndx = 0 Then
                        Call QBPOSSetVal(SalesOrderItemAdd.Desc1, Desc1TruncCheck(DO2, pItem), False, "", Nothing, 0, True)
                    End If
            End Select

            ' Description-only lines stop here with True, so no ListID, quantity, price, tax
            ' or custom fields are set.
            If pDescOnly Then
                'for adding items with both desc lines in one desc1
                'mainly for adding disc lines to groups
                Call QBPOSSetVal(SalesOrderItemAdd.Desc1, Desc1TruncCheck(DO2, pItem), True, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                SalesOrderItemAddSubComHdr = True
                GoTo OutaHere
            End If

            Call QBPOSSetVal(SalesOrderItemAdd.Desc2, Desc2, True, QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
            WhereAT = "SOLASCH, 2222 "
            ' Reached with an empty ListID only when MyTesting let the line past the first
            ' check; the line then leaves as False.
            If ItemListID = "" Then
                Msg = "Transactions needs an Item ListID and it is missing (SO)"
                Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
                GoTo OutaHere
            End If
            ' ALU and Desc1 are written here after the lookup branch, whatever lookup was
            ' chosen.
            SalesOrderItemAdd.ListID.SetValue(ItemListID)
            Call QBPOSSetVal(SalesOrderItemAdd.ALU, pItem, False, "", Nothing, 0, True)
            Call QBPOSSetVal(SalesOrderItemAdd.Desc1, DO2, b, "", QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)

            If ThisItemNdx > -1 Then
                Dim M3$
                Dim O2$
                For i = 0 To UBound(SupQtyTypesAR)
                    If Len(SupQtyTypesAR(i)) = 0 Then Exit For
                    If ItemXTypeAR(ThisItemNdx) = SupQtyTypesAR(i) Then
                        Exit For
                    End If
                Next

                WhereAT = "SOLASCH, 333333 "
                ' Quantity is read with offset 0, not pOffSet.
                Call GetFldIfThere(Field, pgmFLineQty, False, 0, False, Nothing, True)
                D4 = Val(Field)
                Call QBPOSSetValNdx(SalesOrderItemAdd.Qty, pgmFLineQty, False, 0, True)
                'Which level do we find A class for this line, level 1, 2, 3 etc
                WhereAT = "SOLASCH, 4444444 "
                Call GetFldIfThere(Field, pgmFLineClass, False, pOffSet, False, Nothing, True)
                If Len(Field) > 0 Then
                Else
                End If

                ' M3$ and O2$ start empty, and an empty string below means no unit price or no
                ' extended price was found.
                Inv = ""
                M3$ = ""
                O2$ = ""
                D = 0.0#
                D1 = 0.0#
                D2 = 0.0#
                D3 = 0.0#
                ' Unit price is read only when TheNdxAR holds an index above -1 for the price
                ' field, and only the third add-on is scaled by the exchange rate; price 4,
                ' add-ons 0.5 and 0, and 2 at a rate of 1.25 give 4.5 + 2.5 = "7.00".
                If TheNdxAR(pgmFLinePrice) > -1 Then
                    D2 = Val(FixAmt(GetAmt(pgmFLinePrice, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D2 = D2 + Val(FixAmt(GetAmt(pgmFAddToEachPrice1, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D2 = D2 + Val(FixAmt(GetAmt(pgmFAddToEachPrice2, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D3 = (Val(FixAmt(GetAmt(pgmFAddToEachPrice3, Nothing, pOffSet, False, 0, "", ""), False, True))) * MultiCurrency.ThisXRateToBaseDbl
                    D2 = D2 + D3
                    M3$ = Format(D2, "0.00")
                End If
                WhereAT = "SOLASCH, 55555 "
                D = 0.0#
                D1 = 0.0#
                D2 = 0.0#
                D3 = 0.0#
                ' Extended price is summed the same way; amount 10, add-ons 2 and 0, and 5 at
                ' a rate of 1.1 give 12 + 5.5 = "17.50".
                If TheNdxAR(pgmFLineAmt) > -1 Then
                    Inv = ""
                    Call GetFldIfThere(Field, pgmFLineAmt, False, pOffSet, False, Nothing, True)
                    D2 = Val(FixAmt(GetAmt(pgmFLineAmt, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D2 = D2 + Val(FixAmt(GetAmt(pgmFAddToExtPrice1, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D2 = D2 + Val(FixAmt(GetAmt(pgmFAddToExtPrice2, Nothing, pOffSet, False, 0, "", ""), False, True))
                    D3 = (Val(FixAmt(GetAmt(pgmFAddToExtPrice3, Nothing, pOffSet, False, 0, "", ""), False, True))) * MultiCurrency.ThisXRateToBaseDbl
                    D2 = D2 + D3
                    ' O2$ is still empty here, so it is set only when the total is non-zero,
                    ' and a zero total leaves the line without an extended price.
                    If O2$ <> "" Or D2 <> 0.0# Then
                        O2$ = Format(D2, "0.00")
                    End If
                End If
                If isStoreComponentsSupported Then
                    ' When ItemComponentSetPrice returns True, M3$ is copied from O2$, so the
                    ' choice below then depends only on O2$.
                    If ItemComponentSetPrice(O2$, AmountNew, "") Then
                        M3$ = O2$
                    End If
                End If
                ' An extended price always wins over a unit price; Price is set only when no
                ' extended price was found, and with neither the line keeps no price.
                If M3$ <> "" AndAlso O2$ <> "" Then
                    Call QBPOSSetVal(SalesOrderItemAdd.ExtendedPrice, VB6.Format(Val(O2$), "0.00"), False, "", Nothing, 0, True)
                ElseIf M3$ = "" AndAlso O2$ <> "" Then
                    Call QBPOSSetVal(SalesOrderItemAdd.ExtendedPrice, VB6.Format(Val(O2$), "0.00"), False, "", Nothing, 0, True)
                ElseIf M3$ <> "" And O2$ = "" Then
                    Call QBPOSSetVal(SalesOrderItemAdd.Price, VB6.Format(Val(M3$), "0.00"), False, "", Nothing, 0, True)
                ElseIf M3$ = "" AndAlso O2$ = "" Then
                    i = i
                End If

                Call GetFldIfThere(Field, pgmFServiceDate, False, pOffSet, False, Nothing, True)
                i = InStr(Field, " ")
                If i > 0 Then Field = Trim(Left(Field, i - 1))

                ' With the non-taxable option checked, a taxed line gets the default
                ' non-taxable code only when PaySalesTax is above -1; unchecked, the taxed
                ' code is used only when the row's sales tax fields sum beyond 0.01 either
                ' way, so 0.005 sets no code.
                If FormSettings.chkTaxDoLineSetNonTax.Checked Then
                    If pDoTax AndAlso PaySalesTax > -1 Then
                        Call QBPOSSetVal(SalesOrderItemAdd.TaxCode, DefaultNonTaxableSalesTaxCode, False, "", Nothing, 0, True)
                    End If
                ElseIf pDoTax Then
                    i = i
                    D = 0.0#
                    ' Sales tax fields are read with offset 0, not pOffSet.
                    For J = pgmFSalesTax To pgmFSalesTax3
                        Call GetFldIfThere(Field, J, False, 0, False, Nothing, True)
                        D = D + Val(Field)
                    Next
                    If Math.Abs(D) > 0.01 Then
                        Call QBPOSSetVal(SalesOrderItemAdd.TaxCode, FormSettings.cboTaxCodeTaxed.Text, False, "", Nothing, 0, True)
                    End If
                End If

            End If

            WhereAT = "SOLASCH, 777777777 "

            ' Custom fields are added to the line just appended, and only when a pCFAR array
            ' was passed.
            If bQBLineDEsNotSupported = False And Not IsNothing(pCFAR) Then
                DEAddSub(SalesOrderItemAdd, pCFAR)
            End If

            ' True is set only after every step has run; the Catch leaves the result False.
            SalesOrderItemAddSubComHdr = True
        Catch ex As Exception
            ' The reason joins Err.Number, the exception text and any inner exception text,
            ' and is returned through pOutReason as well as reported with the current row
            ' count and name.
            pOutReason = "Sales order Line Add Err=" & Err.Number & " " & ex.Message
            If Not ex.InnerException Is Nothing Then pOutReason = pOutReason & " " & ex.InnerException.Message
            If MyTesting Then Stop
            Call DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
        End Try
' OutaHere and OutaHereFalse both write the exit log entry with the result and reason.
OutaHere:
OutaHereFalse:
        fnDebug("Sales Order Item Add sub Com Hdr exit " & SalesOrderItemAddSubComHdr & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
' OutaHereTrue is reached only from the blank-row exit and skips the exit log entry.
OutaHereTrue:
    End Function

    ''' <summary>
    ''' Always returns True and never reads s.
    ''' </summary>
    Public Function CheckClass(s As Object) As Boolean
        Return True
    End Function
End Module
