Imports Interop.qbposfc4
Partial Module QBPOSCommon

    '****************************
    '* Common Vars
    '****************************

    '****************************
    '* Common Functions 
    '****************************
    Public Function GetThisItemNdx(ByVal pS As String, Optional pSize As String = "", Optional pAttribute As String = "",
                                   Optional ByRef pDoItemQuery As Boolean = False,
                                   Optional pAddToCol As Boolean = False,
                                   Optional ByRef pOutItemRet As IItemInventoryRet = Nothing,
                                   Optional pListId As String = "",
                                   Optional pUseGeneric As Boolean = True,
                                   Optional pItemNo As Long = -4,
                                   Optional ByRef pOutReason As String = "") As Integer
        '*******************************************************
        'was GetItemXndx   WHich is kind of misleading.
        'Looks to see if the item record is in the array.
        'If the item is passed in check that the size and attribute match the one passed in.
        'If found return the index into the item array and cols
        'If not found see if we want to try to read the item into the array
        '   and from the array.
        'If not found - do we want to add to the array.
        '********************************************************
        Dim vOutItemRetLoc As ENItemType
        ' GetThisItemNdx returns an index into the ItemX arrays, or a negative code. It tries the
        ' list id first, then the item number, then a scan by the lookup mode chosen on FormMain.
        ' After that it optionally queries the point-of-sale system and appends the result. It
        ' returns -8832 when there is no match and no query is wanted, and -1919 when the query
        ' fails. Otherwise -341 (or -1 after a missed list id lookup) means no index was produced,
        ' although pOutItemRet may still hold the queried item.
        Dim vX As Integer = 0
        Dim vMsg As String = ""
        Dim vDesc1Loc As String = ""
        Dim vX1 As Integer = 0
        Dim vRetCode As Integer = -341
        Dim vUCaseSize As String = ""
        Dim vUCaseAttribute As String = ""

        ' The outputs are cleared first so a caller never sees a previous call's item or reason.
        On Error GoTo Err_Renamed
        pOutItemRet = Nothing
        pOutReason = ""

        ' This store option makes a description or SKU match also require equal size and
        ' attribute, compared case-insensitively.
        Dim vOptByItem_SKUMustMatch As Object = FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(2)

        vUCaseSize = UCase(pSize)
        vUCaseAttribute = UCase(pAttribute)
        'there may be different names with the same sku.
        vDesc1Loc = UCase(pS)

        ' A list id match is exact and case-sensitive. When it misses, Array.IndexOf leaves
        ' vRetCode at -1 and the scan loop below exits at once, so a list id never falls back to
        ' text matching.
        If pListId <> "" Then
            'Arrays are zero based
            vRetCode = Array.IndexOf(ItemXListIDAR, pListId)
            If vRetCode > -1 Then
                GoTo SkipToReturn_Renamed
            End If
        End If

        vX = 0
        ' Only positive item numbers are looked up, so the default of -4 skips this. On a miss the
        ' scan restarts from 0.
        If pItemNo > 0 Then
            vX = Array.IndexOf(ItemXNoAR, CInt(pItemNo))
            If vX < 0 Then
                vX = 0
            Else
                vRetCode = vX

                GoTo SkipToReturn_Renamed
            End If
        End If
        For vX = vX To ItemXndx - 1
            Dim vItemSizeLoc As String = ""
            Dim vItemAttributeLoc As String = ""

            vItemSizeLoc = UCase(ItemXSizeAR(vX))
            vItemAttributeLoc = UCase(ItemXAttributeAR(vX))

            If pListId <> "" Then
                Exit For
            End If
            ' Description 1 is the rule when generic lookup is off or the Desc1 option is checked.
            ' For example, with pS "Blue Shirt", size "m" and the size option on, only a row whose
            ' Desc1 is "BLUE SHIRT", size "M" and attribute empty matches. With the option off,
            ' the first "BLUE SHIRT" row wins whatever its size.
            If Not pUseGeneric OrElse FormMain.optItemNameLookupItemDesc1.Checked Then
                If vDesc1Loc = UCase(ItemXDesc1AR(vX)) Then
                    If Not vOptByItem_SKUMustMatch Then
                        vRetCode = vX
                        GoTo SkipToReturn_Renamed
                    Else
                        If vUCaseSize = vItemSizeLoc AndAlso vUCaseAttribute = vItemAttributeLoc Then
                            vRetCode = vX
                            GoTo SkipToReturn_Renamed

                        End If
                    End If
                End If
            Else
                'use the flex attr
                If FormMain.optItemNameLookupItemNo.Checked AndAlso IsNumeric(pS) Then
                    vX1 = Val(pS)
                    If pS = ItemXNoAR(vX) Then
                        vRetCode = vX
                        GoTo SkipToReturn_Renamed

                    End If
                Else
                    If FormMain.optItemNameLookupALU.Checked Then
                        If vDesc1Loc = UCase(ItemXALUAR(vX)) Then
                            vRetCode = vX
                            GoTo SkipToReturn_Renamed
                        End If
                    ElseIf FormMain.optItemNameLookupItemDesc1.Checked Then
                        If vDesc1Loc = UCase(ItemXDesc1AR(vX)) Then
                            If Not vOptByItem_SKUMustMatch Then
                                vRetCode = vX
                                GoTo SkipToReturn_Renamed
                            Else
                                If vUCaseSize = vItemSizeLoc AndAlso vUCaseAttribute = vItemAttributeLoc Then
                                    vRetCode = vX
                                    GoTo SkipToReturn_Renamed

                                End If
                            End If
                        End If
                    ElseIf FormMain.optItemNameLookupItemDesc2.Checked Then
                        If vDesc1Loc = UCase(ItemXDesc2AR(vX)) Then
                            If Not vOptByItem_SKUMustMatch Then
                                vRetCode = vX
                                GoTo SkipToReturn_Renamed
                            Else
                                If vUCaseSize = vItemSizeLoc AndAlso vUCaseAttribute = vItemAttributeLoc Then
                                    vRetCode = vX
                                    GoTo SkipToReturn_Renamed

                                End If
                            End If
                        End If
                    ElseIf FormMain.optItemNameLookupItemWebSKU.Checked Then
                        If vDesc1Loc = UCase(ItemXSKUAR(vX)) Then
                            If Not vOptByItem_SKUMustMatch Then
                                vRetCode = vX
                                GoTo SkipToReturn_Renamed
                            Else
                                If vUCaseSize = vItemSizeLoc AndAlso vUCaseAttribute = vItemAttributeLoc Then
                                    vRetCode = vX
                                    GoTo SkipToReturn_Renamed

                                End If
                            End If
                        End If
                    ElseIf FormMain.optItemNameLookupItemUPC.Checked Then
                        ' UPC is the only mode compared without upper-casing, so case must match
                        ' exactly.
                        If pS = ItemXUPCAR(vX) Then
                            vRetCode = vX
                            GoTo SkipToReturn_Renamed
                        End If
                    End If
                End If

            End If

        Next vX
        ' Callers that only want the cached lists stop here with -8832, before any call to the
        ' point-of-sale system.
        If Not pDoItemQuery Then
            vRetCode = -8832
            GoTo SkipToReturn_Renamed
        End If

        If vRetCode < 0 Then
            ' The query is only worth making with a positive item number, a non-empty name or a
            ' list id. For example, pItemNo -4, pS "" and pListId "" skip it and return -341.
            If Not (pItemNo <= 0 AndAlso pS = "") OrElse pListId <> "" Then
                Dim vItemListId As String = ""
                Dim vItemFullname As String = ""
                Dim vItemCustFldScreen As String = ""
                Dim vItemCustFldValueScreen As String = ""
                Dim vItemIsActive As String = "0"
                Dim vItemTxtReturned As String = ""
                Dim v1Out As String = ""
                Dim v2Out As String = ""
                Dim v3Out As String = ""
                Dim v4Out As String = ""
                Dim v5Out As String = ""
                Dim vIR As Object = Nothing
                Dim vOutIrDict As Dictionary(Of String, IItemInventoryRet) = Nothing 'dictionary of items return

                ' This searches by item number, name, list id, size and attribute, and returns the
                ' item in pOutItemRet and its type in vOutItemRetLoc. pOutReason passes through so
                ' the query's reason reaches the caller.
                If QBPOSItemQuerySub(pItemNo, vItemListId, vItemFullname,
                               pS, "", "", "", "", "", "", "", "", "",
                              pListId, False, True, 100, pOutItemRet, vIR, vOutItemRetLoc, vItemTxtReturned, Nothing,
                              False, False, -9999, False, "", ENMatchStringCriterion.mscEqual, ENMatchNumericCriterion.mncEqual,
                              pAttribute, pSize, CType(-4, ENItemType), vItemCustFldScreen, vItemCustFldValueScreen, vItemIsActive, "",
                              v1Out, v2Out, v3Out, v4Out, v5Out, "", "", False, vOutIrDict, pOutReason) Then

                    'Now add it to the Collection Regardless of items found - we may be using a damaged list id.  
                    'The return code should be the index into the item/size

                    If pAddToCol Then
                        If Not FormMain.AddItemToARandCollection(vItemFullname, pOutItemRet, vOutItemRetLoc, -4, True, Nothing, "", pOutReason) Then
                            vX = vX   'Hope there is a warning written.  May have already 
                        Else
                            ' A successful add appends at the end of the arrays, so the new item's
                            ' index is ItemXndx - 1.
                            vRetCode = ItemXndx - 1
                        End If
                    End If
                Else
                    ' Any query failure maps to this single code, whatever the cause.
                    vRetCode = -1919  '   Don't know why 'not found' could be other errors.
                End If
            End If
        End If
SkipToReturn_Renamed:
        'GOTO so pOutReaosn not reset by return False for Did not find
        If vRetCode > -1 Then
            If pAddToCol Then
            End If
        End If
        Return vRetCode
Err_Renamed:
        ' Error path: the message is shown with the YES/NO prompt, then execution resumes at the
        ' return, so the caller gets vRetCode as it stood when the error hit.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get This ItemNdx Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting Then
            ' In testing mode the debugger breaks and Resume retries the failing line.
            Stop
            Resume
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCnt, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume SkipToReturn_Renamed
    End Function

    ''' <summary>
    ''' Returns a vendor index, or a negative value when none is found. The order is exact list id,
    ''' then exact name, then upper-cased name, then code, then a case-insensitive name scan. The
    ''' query step sits inside the pName check, so it only runs when a name is given. The default
    ''' result is -4, or -1 after a missed list id or code lookup.
    ''' </summary>
    Public Function GetVendorNdx(Optional ByVal pName As String = "",
                                 Optional ByVal pCode As String = "",
                                 Optional ByVal pListID As String = "",
                                 Optional ByVal pDoQueryIfNotInList As Boolean = False,
                                 Optional ByVal pDoQueryAlways As Boolean = False,
                                 Optional ByVal pAddToAR As Boolean = False,
                                 Optional ByRef pOutReason As String = "") As Integer
        Dim vX As Integer
        Dim vRetCode As Integer = -4

        On Error GoTo Err_Renamed
        ' Shared status reset to success for callers that read retB after this call.
        retB = 0 'Success
        pOutReason = ""
        Dim vVendUC As String = UCase(pName)  ' Do once out of loop
        If pListID <> "" Then
            vRetCode = Array.IndexOf(VendorListIDAR, pListID)
            If vRetCode > -1 Then Return vRetCode
        End If
        ' The vendor arrays are allocated on first use so that Array.IndexOf below has arrays to
        ' search.
        If VendorCompanyNameAR Is Nothing Then 'May not be dim'd.
            CheckVendorsBounds(True, 100, 100, -3, False)
        End If
        vX = Array.IndexOf(VendorCompanyNameAR, pName)
        If vX < 0 Then vX = Array.IndexOf(VendorCompanyNameAR, pName.ToUpper)
        ' The code lookup runs only when the name lookup gave -1.
        If pCode <> "" AndAlso vX < 0 Then
            vRetCode = Array.IndexOf(VendorCodeAR, pCode)
            If vRetCode > -1 Then Return vRetCode
        End If
        ' An exact name hit lets the scan start at that index, which it matches immediately. A
        ' miss restarts the scan at 0 for the case-insensitive compare.
        If vX < 0 Then vX = 0
        If pName <> "" Then
            For vX = vX To VendNdx - 1
                If vVendUC = UCase(VendorCompanyNameAR(vX)) Then
                    vRetCode = vX
                    Exit For
                End If
            Next
            If pListID <> "" OrElse pName <> "" OrElse pCode <> "" Then
                ' pDoQueryAlways queries even after a cached hit, while pDoQueryIfNotInList
                ' queries only when nothing was found. For example, with the name cached at 5 and
                ' pDoQueryAlways set, the query runs, and with pAddToAR the result becomes VendNdx
                ' - 1 instead of 5.
                If (pDoQueryAlways OrElse If(vRetCode < 0, pDoQueryIfNotInList, False)) Then
                    B = VendorQuerySub(vVendUC,
                                                      VendorRet,
                                                      VendorCollection,
                                                      pName, pCode,
                                                      "", "", "", "",
                                                     "", Nothing,
                                                      pListID,
                                                      False, True,
                                                    300, False, pOutReason)
                    If B Then
                        If pAddToAR Then
                            ' AddVendorToAR appends the queried VendorRet, so its slot is the last
                            ' one, VendNdx - 1.
                            If AddVendorToAR(VendorRet, -3, pOutReason) Then
                                vRetCode = VendNdx - 1
                            End If
                        End If
                    End If
                End If
            End If
        End If
SkipToReturn_Renamed:
        ' Every exit, including the error path, logs the result with the name, list id and code
        ' for tracing.
        CommonM.fnDebug("Get Vendor Ndx Exit " & vRetCode & " " & pOutReason &
              " name=" & pName & " ListId=" & pListID & " Code=" & pCode, 5, False, True, True, False, False, 100000, 10000000)
        Return vRetCode
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        ' The error text goes into pOutReason, so the caller sees why the index is missing.
        pOutReason = "Get Vendor Ndx Err=" & CStr(Ern) & " " & Erd & " " & WhereAT
        If MyTesting Then
            Stop
            Resume
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        Call DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & InCnt & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume SkipToReturn_Renamed
    End Function

    ''' <summary>
    ''' Returns pDesc unchanged unless additional setting 4 is checked and the text is longer than
    ''' ItemDescMaxLen. For example, with a maximum of 30 a 35-character description comes back as
    ''' its first 30 characters, and an INFO log line records the record number and order.
    ''' </summary>
    Public Function Desc1TruncCheck(ByVal pDesc As String, Optional pItem As String = "") As String
        Dim vRetStr As String

        vRetStr = pDesc
        If ItemDescMaxLen = Nothing Then ItemDescMaxLen = 30  'Just incase it is not spacified in the item set up query.

        If frmMain.lstOptsAddtlSettings.GetItemChecked(4) Then
            If Len(pDesc) > ItemDescMaxLen Then
                vRetStr = Left(pDesc, ItemDescMaxLen)
                Msg = "Trunacting Desc1 from " & pDesc & " to " & vRetStr & " for item=" & pItem & " rec#=" & CStr(InCntWorkingOn)
                Call WriteLog("INFO" & vbTab & CStr(InCntWorkingOn) & vbTab & OrderIDStr & vbTab & Msg, True, "", "", "", "", "", "")
            End If
        End If
        Return vRetStr
    End Function
    ''' <summary>
    ''' Returns the index of the first item, in array order, whose custom field name and value both
    ''' match pCustFld and pFnd after trimming and ignoring case. It returns -83 when nothing
    ''' matches or an input is blank, and pOutReason names the blank input.
    ''' </summary>
    Public Function FindItemByCustomFld(pCustFld As String, pFnd As String, Optional ByRef pOutReason As String = "") As Integer
        Dim vX As Integer = 0
        Dim v1 As Integer = 0
        Dim v2 As Integer = 0
        Dim v3 As Integer = 0
        Dim vItemNameLoc As String = ""
        Dim vSKULoc As String = ""
        Dim vDesc1Loc As String = ""
        Dim vDesc2Loc As String = ""
        Dim vItemNoAsStrLoc As String = ""
        Dim vRetCode As Integer = -83
        Dim vCustFldUC As String
        Dim vCustValueUC As String
        On Error GoTo Err_Renamed

        pCustFld = Trim(pCustFld)
        pFnd = Trim(pFnd)
        vCustFldUC = UCase(pCustFld)
        vCustValueUC = UCase(pFnd)


        pOutReason = ""
        If pCustFld = "" Then
            pOutReason = "Custom Fld Blank "
        ElseIf pFnd = "" Then
            pOutReason = "Fnd Blank "
        Else
            'WE can not use field constant for column heading as they do not exist.
            For v3 = 0 To ItemXndx - 1
                ' The outer loop walks items and the inner loop walks field slots, so the lowest
                ' item index wins when several items carry the same value.
                For v2 = 0 To UBound(ItemXCustomFldNamesAR) - 1
                    If vCustFldUC = UCase(ItemXCustomFldNamesAR(v2, v3)) Then
                        If vCustValueUC = UCase(ItemXCustomFldValuesAR(v2, v3)) Then
                            vRetCode = v3
                            GoTo SkipToReturn_Renamed
                        End If
                    End If
                Next v2
            Next
        End If
SkipToReturn_Renamed:
        Call CommonM.fnDebug("Find Item By Custom Fld exit " & vRetCode & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return vRetCode
        '
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Find Item By Custom Fld Err=" & Ern & " " & Erd
        If MyTesting Then Stop
        pOutReason = Msg
        Call DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' A retB of 2 after the error dialog marks the operation as aborted in pOutReason, so
        ' callers can tell it apart from a plain miss.
        If CommonM.retB = MsgBoxResult.Cancel Then pOutReason = "Operation aborted (FIBCF38) " & pOutReason
        Resume SkipToReturn_Renamed
    End Function

End Module
