Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True only when the item stored at TempItem has the group type; nothing in this method
    ''' sets it back to False.
    ''' </summary>
    Dim bIsItemGroup As Boolean

    ''' <summary>
    ''' Returns True only when control reaches the end of the main path. Every failure jumps to
    ''' PrError with the result still False and a message in pOutReason. The default pItemNdx of -4
    ''' means "use QBPOSCommon.ThisItemNdx".
    ''' </summary>
    Public Function AddItemToARandCollection(ByVal pItem As String, ByRef pObj As Interop.qbposfc4.IItemInventoryRet,
    ByVal pItemType As Interop.qbposfc4.ENItemType, Optional ByVal pItemNdx As Integer = -4, Optional pUpdateItemNdx As Boolean = True,
    Optional ByRef pOutInCol As Collection = Nothing, Optional pUseColKey As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim Ndx As Integer
        Dim i As Integer
        Dim ListId As String
        Dim ItemNo As String
        Dim Orir As String
        Dim OrirResult As String
        Dim RStr As String = ""
        On Error GoTo ERP
        ' Picks the row for type and SKU: ThisItemNdx unless pItemNdx is 0 or more. For example,
        ' pItemNdx 5 gives row 5, while the default -4 keeps ThisItemNdx.
        Dim TempItem As Integer = QBPOSCommon.ThisItemNdx
        If pItemNdx > -1 Then
            TempItem = pItemNdx
        End If
        ' Cleared so that the check of retB after the bad-type dialog reflects only this call's
        ' answer.
        CommonM.retB = 0
        pOutReason = ""

        ' Saved so the loop below can put QBPOSCommon.ListID back if it becomes empty while custom
        ' fields are written.
        ListId = QBPOSCommon.ListID
        Dim EditSeq As String
        EditSeq = QBPOSCommon.EditSequence

        ' Asks for a bounds check with 30 rows of room past the current item row. Ndx is reused as
        ' the loop counter right after.
        Ndx = QBPOSCommon.ItemXndx + 30
        QBPOSCommon.CheckItemXBounds(False, 1000, 1000, Ndx, False)

        ' The loop runs to UBound - 1, so the last slot of the combo-name array is never visited.
        For Ndx = 0 To UBound(QBPOSCommon.CustomFldNames4ItemsCboAR) - 1
            If Len(QBPOSCommon.ListID) = 0 Then QBPOSCommon.ListID = ListId
            If Len(QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx)) > 0 Then
                ' Linear search: i ends at the matching custom-field index, or at cf4Indx when no
                ' name matches.
                For i = 0 To QBPOSCommon.cf4Indx - 1
                    If QBPOSCommon.CustFld4ItemsAR(i) = QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx) Then Exit For
                Next
                If i >= QBPOSCommon.cf4Indx Then
                    CommonM.Msg = "Custom Fld for Items - " & QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx) & " was not found"
                    ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & CommonM.InCntWorkingOn & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    pOutReason = CommonM.Msg
                    GoTo PrError
                End If
            End If

            ' A field is written only when it has both a name and a value.
            If Len(QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx)) > 0 AndAlso Len(QBPOSCommon.CustomFldValues4ItemsCboAR(Ndx)) > 0 Then
                If Len(QBPOSCommon.ListID) = 0 Then
                    CommonM.Msg = "Pgm err Add The Item requireslListId " & CommonM.InCnt - 1
                    ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Else
                    ' Custom-field values are sent to the item only when the third update option
                    ' on the custom-fields form is checked.
                    If aaaBase.FormCustomFlds.optCFItemUpdate(2).Checked Then
                        If QBPOSCommon.DataExtAddListSub(QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx), QBPOSCommon.CustomFldValues4ItemsCboAR(Ndx), QBPOSCommon.ListID,
                                CType(4, Interop.qbposfc4.ENListDataExtType), "0", False) Then
                            Ndx = Ndx
                            ' On success, the value and name are recorded at custom-field index i
                            ' in the current item row ItemXndx.
                            QBPOSCommon.ItemXCustomFldValuesAR(i, QBPOSCommon.ItemXndx) = QBPOSCommon.CustomFldValues4ItemsCboAR(Ndx)
                            QBPOSCommon.ItemXCustomFldNamesAR(i, QBPOSCommon.ItemXndx) = QBPOSCommon.CustomFldNames4ItemsCboAR(Ndx)
                        Else
                            Ndx = Ndx
                        End If
                    End If
                End If
            End If

        Next
        CommonM.WhereAT = "After Items"
        ' Keeps the last colon-separated segment as the short name, so "Apparel:Shirts:Blue" gives
        ' RStr "Blue".
        CommonM.sAR = Split(pItem, ":")
        CommonM.sarCnt = UBound(CommonM.sAR)
        RStr = pItem
        If CommonM.sarCnt > -1 Then
            RStr = CommonM.sAR(CommonM.sarCnt)
        End If

        ' An empty short name with a found item falls back to the item's Desc1. Otherwise the
        ' checked lookup option decides which column of the current row receives pItem.
        If Not pObj Is Nothing AndAlso RStr = "" Then
            RStr = pObj.Desc1.GetValue()
            pItem = RStr
            QBPOSCommon.ItemXNameAR(QBPOSCommon.ItemXndx) = RStr
            QBPOSCommon.ItemXFNAR(QBPOSCommon.ItemXndx) = pItem
            QBPOSCommon.ItemXDesc1AR(QBPOSCommon.ItemXndx) = pItem
        ElseIf optItemNameLookupItemDesc1.Checked Then
            QBPOSCommon.ItemXNameAR(QBPOSCommon.ItemXndx) = RStr
            QBPOSCommon.ItemXFNAR(QBPOSCommon.ItemXndx) = pItem
            QBPOSCommon.ItemXDesc1AR(QBPOSCommon.ItemXndx) = pItem
        ElseIf optItemNameLookupItemDesc2.Checked Then
            QBPOSCommon.ItemXNameAR(QBPOSCommon.ItemXndx) = RStr
            QBPOSCommon.ItemXFNAR(QBPOSCommon.ItemXndx) = pItem
            QBPOSCommon.ItemXDesc2AR(QBPOSCommon.ItemXndx) = pItem
        ElseIf optItemNameLookupItemNo.Checked Then
            ' Val reads leading digits, so "123abc" stores 123.
            QBPOSCommon.ItemXNoAR(QBPOSCommon.ItemXndx) = CInt(Val(pItem))
        ElseIf optItemNameLookupALU.Checked Then
            QBPOSCommon.ItemXALUAR(QBPOSCommon.ItemXndx) = pItem
        ElseIf optItemNameLookupItemUPC.Checked Then
            QBPOSCommon.ItemXUPCAR(QBPOSCommon.ItemXndx) = pItem
        ElseIf optItemNameLookupItemWebSKU.Checked Then
            QBPOSCommon.ItemXSKUAR(QBPOSCommon.ItemXndx) = pItem
        End If
        Ndx = QBPOSCommon.ItemXndx
        QBPOSCommon.ItemXDBProdIDAR(QBPOSCommon.ItemXndx) = CommonM.TheDBProductID
        If Not pObj Is Nothing Then
            ' When an item object is given, type and SKU always go to the current row ItemXndx,
            ' overriding pItemNdx.
            TempItem = QBPOSCommon.ItemXndx
            ' Fills the current row from the item. On failure, the global message is appended to
            ' the reason before leaving.
            If Not aaaBase.AddItemToAR(pItem, Nothing, pObj, pItemType, False, pOutReason) Then
                Ndx = Ndx
                pOutReason = pOutReason & " " & CommonM.Msg
                GoTo PrError
            End If
            CommonM.WhereAT = "After Items 222"
            Orir = pObj.Type.GetAsString()
            ' Converts the item's type string to a numeric type code. A negative result means the
            ' type was not recognised.
            Dim oResult As Object = QBPOSCommon.GetItemOrirFromString(Orir)
            OrirResult = CStr(oResult)

            CommonM.WhereAT = "After Items 222111"
            ' OrirResult is a string, so it is converted to a number for this comparison.
            If OrirResult < 0 Then
                CommonM.Msg = "Process it - bad Orir Type=" & Orir
                ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' An answer stored as 2 in retB is shown on the form as a cancelled operation.
                If CommonM.retB = MsgBoxResult.Cancel Then lblMsg.Text = "Operation canceled (AITC 120)"
                pOutReason = CommonM.Msg
                GoTo PrError
            End If
            CommonM.WhereAT = "After Items 222112"
            ' Stores the numeric type and its display string, which is built from the type plus
            ' the row's type code.
            QBPOSCommon.ItemXTypeAR(TempItem) = OrirResult
            QBPOSCommon.ItemXTypeStrAR(TempItem) = QBPOSCommon.GetItemTypeStringFromOrir(OrirResult, QBPOSCommon.ItemXTypeCodeAR(TempItem))
            CommonM.WhereAT = "After Items 222113"
            If pOutInCol Is Nothing Then
                ' Created when the caller passes none; because the parameter is ByRef, the caller
                ' receives the new collection.
                pOutInCol = New Collection
            End If
            ItemNo = pObj.ItemNumber.GetValue()
            ListId = pObj.ListID.GetValue()
            ' Key modes: an empty key adds without a key, so duplicates are allowed. "no" keys by
            ' item number and "listid" keys by ListID, in any letter case. Any other value adds
            ' nothing.
            If pUseColKey = "" Then
                pOutInCol.Add(pObj)
            Else
                If pUseColKey.ToLower = "no" Then
                    ' Checking Contains first avoids the duplicate-key error from Collection.Add,
                    ' which would otherwise jump to ERP. The duplicate is only logged.
                    If pOutInCol.Contains(ItemNo) Then
                        CommonM.fnDebug("Collection contains item no key - not added " & ItemNo, 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        pOutInCol.Add(pObj, ItemNo)
                    End If
                ElseIf pUseColKey.ToLower = "listid" Then
                    If pOutInCol.Contains(ListId) Then
                        CommonM.fnDebug("Collection contains item listid key - not added " & ItemNo, 5, False, True, True, False, False, 100000, 10000000L)
                    Else
                        pOutInCol.Add(pObj, ListId)
                    End If
                End If
            End If
            CommonM.WhereAT = "After Items 222114"
        Else
            Ndx = Ndx
        End If
        ' The default SKU is the short name. The combo below can replace it with another column of
        ' the same row.
        QBPOSCommon.ItemXSKUAR(TempItem) = RStr
        If cboSKUis.Text = "" OrElse cboSKUis.Text.StartsWith("N") Then
            QBPOSCommon.ItemXSKUAR(TempItem) = RStr
        ElseIf cboSKUis.Text.StartsWith("ALU") Then
            QBPOSCommon.ItemXSKUAR(TempItem) = QBPOSCommon.ItemXALUAR(TempItem)
        ElseIf cboSKUis.Text.StartsWith("Desc") Then
            ' The "Desc" choice takes Desc2, not Desc1.
            QBPOSCommon.ItemXSKUAR(TempItem) = QBPOSCommon.ItemXDesc2AR(TempItem)
        ElseIf cboSKUis.Text.StartsWith("Number") Then
            ' ItemXNoAR holds a number, which is converted to text for the SKU.
            QBPOSCommon.ItemXSKUAR(TempItem) = QBPOSCommon.ItemXNoAR(TempItem)
        ElseIf cboSKUis.Text.StartsWith("UPC") Then
            QBPOSCommon.ItemXSKUAR(TempItem) = QBPOSCommon.ItemXUPCAR(TempItem)
        Else
            Ndx = Ndx
        End If
        If TempItem > -1 Then
            CommonM.WhereAT = "after items 222555"
            If QBPOSCommon.ItemXTypeAR(TempItem) = Interop.qbposfc4.ENItemType.itGroup Then
                CommonM.WhereAT = "after items 222556"
                bIsItemGroup = True
            End If
            CommonM.WhereAT = "after items 222557"

        End If
        ' This is the only line that sets the result to True.
        AddItemToARandCollection = True
PrError:
        ' Runs after both success and failure, so ThisItemNdx moves to TempItem even when the
        ' method returns False.
        If pUpdateItemNdx Then QBPOSCommon.ThisItemNdx = TempItem
        Exit Function
ERP:
        ' WhereAT in the message shows the last checkpoint passed before the error.
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Add Item To AR and Collection err=" & CommonM.Ern & " " & CommonM.Erd & " " & CommonM.WhereAT
        ' In testing mode, execution breaks into the debugger, then retries the statement that
        ' failed.
        If CommonM.MyTesting Then
            Stop
            Resume
        End If
        pOutReason = CommonM.Msg
        ErrorLogHandling.DoErrorsNoReturnStd(CommonM.Msg, ErrorToString(), "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Clears the error and finishes through PrError, so the method returns False with
        ' pOutReason set.
        Resume PrError
    End Function

End Class
