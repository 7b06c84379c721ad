Imports System.Reflection
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Security.Cryptography.X509Certificates
Imports Newtonsoft.Json
Imports WooCommerceNET
Imports WooCommerceNET.WooCommerce.v3
Imports QBPOSSDKLib
Imports ADODB
Imports System.Web
Imports Interop.QBPOSSDKLib

Partial Module aaaBase

    Private p As Boolean

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Tests the current line against the store's semicolon-separated payment patterns in three
    ''' steps: first Item (option 28), then DescFromStore (option 29), then DBItemType (option 30).
    ''' The first match ends the search, sets ItIsPayment and marks ItemLogicalType as "P".
    ''' </summary>
    Function IsItPayment() As Boolean
        Dim i As Integer = Nothing
        Dim j As Integer = Nothing
        Dim ndx3 As Integer = Nothing
        Dim EligibleCartsNdx As Integer = Nothing
        Dim Short3 As Short = Nothing
        Dim cInStr As String = Nothing
        Dim cList As String = Nothing
        Dim cFld As String = Nothing
        Dim cData As String = Nothing
        Dim cEligibleCartsList As String = Nothing
        Dim StoreEligible As String = Nothing

        On Error GoTo Err_Handler

        ' Takes a snapshot of the store's option checkboxes; options 28 to 30 are read below, so
        ' the list needs at least 31 entries or the error handler runs.
        Dim ckbrd(frmStoresAdvanced.lstOptsStore(ThisStoreNdx).Items.Count - 1) As Boolean
        For ndx3 = 0 To UBound(ckbrd)
            ckbrd(ndx3) = frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(ndx3)
        Next ndx3

        ' Each pattern in the text box is separated by ";" and is used as a Like pattern, so *, ?
        ' and # act as wildcards.
        Dim EligibleCartsAry() As String = Split(FormStoresAdvanced.txtCartPaymentItem(ThisStoreNdx).Text, ";")
        EligibleCartsNdx = UBound(EligibleCartsAry)

        ' Resets the shared flag so a match from an earlier line cannot carry over.
        ItIsPayment = False
        If Not ItIsPayment Then
            cInStr = UCase(Item)
            If ckbrd(28) Then
                If EligibleCartsNdx > -1 And cInStr <> "" Then
                    For i = 0 To EligibleCartsNdx
                        ' A "~" in a pattern stands for a space, and both sides are upper-cased,
                        ' so "pay~*" becomes "PAY *" and matches an Item of "Pay Pal".
                        cData = UCase(Replace(EligibleCartsAry(i), "~", " "))
                        If cInStr Like cData Then
                            ItIsPayment = True
                            Exit For
                        End If
                    Next i
                End If
            End If
        End If
        ' The description is checked only when the item name gave no match.
        If Not ItIsPayment Then
            If ckbrd(29) Then
                cInStr = UCase(DescFromStore)
                If EligibleCartsNdx > -1 And cInStr <> "" Then
                    For i = 0 To EligibleCartsNdx
                        cData = UCase(Replace(EligibleCartsAry(i), "~", " "))
                        If cInStr Like cData Then
                            ItIsPayment = True
                            Exit For
                        End If
                    Next i
                End If
            End If
        End If


        ' The database item type is checked last, again only if nothing matched before.
        If Not ItIsPayment Then
            If ckbrd(30) Then
                cInStr = UCase(DBItemType)
                If EligibleCartsNdx > -1 And cInStr <> "" Then
                    For i = 0 To EligibleCartsNdx
                        cData = UCase(Replace(EligibleCartsAry(i), "~", " "))
                        If cInStr Like cData Then
                            ItIsPayment = True
                            Exit For
                        End If
                    Next i
                End If
            End If
        End If

        IsItPayment = ItIsPayment

        If ItIsPayment Then
            ItemLogicalType = "P"
        End If
        Exit Function

' The result is assigned only after all checks, so if control returns from DoErrorsNoReturn the
' function ends with its default of False.
Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Is It Payment Err=" & Ern & " " & Erd
        ' In testing mode the debugger stops here, and Resume runs the failing line again.
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
    ''' <summary>
    ''' Max equals the number of entries before it, so it is 3.
    ''' </summary>
    Public Enum lstFTPOptionsEn
        Disabled
        DisabledForUpload
        DisabledCheckIfExist
        Max
    End Enum
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Finds which cart interface tab on the settings form matches a store's cart, and returns that
    ''' tab's position among the tabs with titles. It returns -44 when nothing matches or an error
    ''' occurs.
    ''' </summary>
    Public Function GetInterfaceNdx(Optional ByVal pName As String = "", Optional pStoreNdx As Short = -3, Optional ByRef pOutReason As String = "") As Short
        Dim iStore, ndx As Integer
        Dim cName As String = Nothing
        ' The -44 stays in place unless a tab matches.
        GetInterfaceNdx = -44
        On Error GoTo Err_Handler

        Dim cStoreNdx As Short = pStoreNdx
        ' A negative or missing store index falls back to the current store.
        If cStoreNdx < 0 Then cStoreNdx = ThisStoreNdx
        pName = Trim(pName)
        ' The reason is set only when the caller gave neither a name nor an index.
        If pName = "" AndAlso pStoreNdx < 0 Then
            pOutReason = "No name or index - This store ndx used"
        End If
        ' Once a store index resolves, the store's selected cart text replaces any name that was
        ' passed in.
        If cStoreNdx > -1 Then
            pName = FormStores.cboCart(cStoreNdx).Text
        End If
        ' Spaces are removed and the name is upper-cased so that "Big Commerce" and "BIGCOMMERCE"
        ' compare equal; the result is used as the Like pattern.
        cName = Trim(UCase(Replace(pName, " ", "")))

        ' The inner scan does not use iStore, so it runs the same search once per store entry; if
        ' the store list is empty, no search runs and -44 is returned.
        For iStore = 0 To FormMain.cboStoreCurrent.Items.Count - 1
            ndx = 0
            For Each TABPage In FormCartDefaults.tabControlSystems.TabPages
                If TABPage.Text <> "" Then
                    ' A tab matches on its title or on its title plus "S", so the cart name
                    ' "BIGCOMMERCES" matches a tab titled "Big Commerce".
                    If Replace(TABPage.Text.ToUpper, " ", "") Like cName _
                            OrElse Replace(TABPage.Text.ToUpper, " ", "") & "S" Like cName _
                            Then
                        GetInterfaceNdx = ndx
                        GoTo Exit_Function
                    End If

                    ' Tabs with a blank title are not counted, so the index counts only titled
                    ' tabs.
                    ndx = ndx + 1
                End If
            Next

        Next iStore

        iStore = iStore

Exit_Function:
        fnDebug("Get Interface Ndx Exit " & GetInterfaceNdx & " " & pOutReason & " Name=" & pName & " p Ndx=" & pStoreNdx, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

Err_Handler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Interface Ndx Err=" & Ern & " " & Erd
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' After an error, the exit log still runs and the function returns whatever index was set
        ' before the error, usually -44.
        Resume Exit_Function
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Returns True when the item's component field says it is a bundle component. It returns False
    ''' when the field is not supported or when the component setting is blank.
    ''' </summary>
    Public Function isItemAComponent(Optional ByRef pOutSupported As Boolean = False) As Boolean
        Dim strField As String = Nothing
        Dim strSearch As String = ""

        pOutSupported = False
        GetFldIfThere(strField, pgmFIsComponent, True, 0, pOutSupported, Nothing, True)
        If pOutSupported Then
            If FormSettings.cboItemAgrComponentID.Text <> "" Then
                ' The first entry of the setting means the field is read as a flag: a first
                ' character of "T", "t" or "1" means it is a component, so "True" counts and "0"
                ' does not.
                If FormSettings.cboItemAgrComponentID.SelectedIndex = 0 Then
                    strSearch = Left(strField, 1)
                    isItemAComponent = strSearch = "T" OrElse strSearch = "t" OrElse strSearch = "1"
                Else
                    ' Any other entry is upper-cased and used as a Like pattern against the field
                    ' value.
                    strSearch = FormSettings.cboItemAgrComponentID.Text.ToUpper
                    isItemAComponent = strField Like strSearch
                End If

                Exit Function
            End If
        End If
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths

    ''' <summary>
    ''' Rewrites the price of a bundle line. Components are either zeroed (and can be folded into
    ''' the description) or scaled by the master item quantity. A master line is zeroed when the
    ''' action asks for a master description. Returns True only when the line was zeroed.
    ''' </summary>
    Public Function ItemComponentSetPrice(ByRef LineAmtStr As String, ByRef LineAmtDbl As Double, ByRef LineAmtStrSave As String _
                                                ) As Boolean
        Dim i As Integer
        Dim temp As String = ""
        If isItemAComponent(B) Then
            temp = UCase(FormSettings.cboItemAgrAction.Text)
            If temp <> "" AndAlso Not temp.StartsWith(IndUseCon) Then
                ' Keeps the component's details, including the original price and extended price,
                ' in the description, and blanks Item.
                If temp.Contains("COMPONENT") AndAlso temp.Contains("DESC") Then
                    Desc = Item & " " & Desc & " Qty=" & QtyStr & " Price=" & PriceStrSave & " Ext Price=" & LineAmtStrSave

                    Item = ""
                ElseIf temp.Contains("COMPONENT") AndAlso temp.Contains("SET PRICE") Then
                    i = i
                End If
                ' Every component action that is set and not disabled zeroes the price and the
                ' line amount, whichever branch ran above.
                PriceStr = "0"
                LineAmtStr = PriceStr
                PriceDbl = 0
                LineAmtDbl = 0
                ItemComponentSetPrice = True
            Else
                ' With no active action, the unit price is multiplied by the master quantity; this
                ' path leaves the result False.
                PriceDbl = Val(PriceStr) * theMasterItemQtyDbl
                PriceStr = Format(PriceDbl, FormatPrice)
                ' A blank or "0" line amount is left as it is.
                If LineAmtStr <> "" AndAlso LineAmtStr <> "0" Then
                    LineAmtDbl = Val(LineAmtStr) * theMasterItemQtyDbl
                    LineAmtStr = Format(LineAmtDbl, FormatAmt)
                End If
            End If
        Else
            temp = UCase(FormSettings.cboItemAgrAction.Text)
            If temp <> "" AndAlso Not temp.StartsWith(IndUseCon) Then
                ' For a master item, an action naming both MASTER and DESC blanks the item and
                ' zeroes its amounts.
                If temp.Contains("MASTER") AndAlso temp.Contains("DESC") Then
                    Item = ""
                    PriceStr = "0"
                    LineAmtStr = PriceStr
                    PriceDbl = 0
                    LineAmtDbl = 0
                    ItemComponentSetPrice = True
                End If
            End If
        End If
    End Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
#Enable Warning BC42104 ' 'temp' is used before it has been assigned a value. A null reference exception could result at runtime.
    ''' <summary>
    ''' Touches a catalog item either at once, through ItemInventoryModSub, or later, by adding it
    ''' to ItemListIDsToTouchLO. A blank ListID is refused with a reason, and the function returns
    ''' False.
    ''' </summary>
    Public Function SetToTouchItem(pListID As String, pName As String, Optional pDoNow As Boolean = False, Optional pSep As String = vbTab _
                                   , Optional ByRef pOutReason As String = "" _
                                   ) As Boolean
        Dim cMsg As String = Nothing
        pListID = pListID.Trim
        pName = pName.Trim
        If pListID = "" Then
            pOutReason = "List Id is blank name=" & pName
        ElseIf pDoNow Then
            ' With blank modify fields, the call only touches the item; its result becomes the
            ' return value, and the log line below is written whether or not it succeeded.
            SetToTouchItem = ItemInventoryModSub(pListID, "", "", "", "", "", "", "", "", "", "", "", "", "", pOutReason)
            cMsg = "INFO" & vbTab & vbTab & pName & vbTab & "Item (" & pName & ") has been touched Listid=" & pListID
            WriteLog(cMsg, True, "", "", "", "", "", "")
        Else
            If ItemListIDsToTouchLO Is Nothing Then
                ItemListIDsToTouchLO = New List(Of String)
            End If

            ' Duplicates are not checked, so the same ListID can be queued more than once.
            ItemListIDsToTouchLO.Add(pListID & pSep & pName)
            SetToTouchItem = True
        End If
        ' Every path ends here, so both refusals and queued items are logged with the reason.
        fnDebug("Set to Touch Item Exit " & SetToTouchItem & " Reason=" & pOutReason & " DoNow=" & pDoNow, 5, False, True, True, False, False, 100000, 10000000)
    End Function

End Module
