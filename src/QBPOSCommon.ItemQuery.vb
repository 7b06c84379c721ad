Partial Module QBPOSCommon

    ''' <summary>
    ''' Builds one item inventory query from whichever search arguments are filled, sends it, and
    ''' reads every returned item. When iteration is on, it pages with an iterator until the
    ''' remaining count is zero. Returns True once at least one item has been read. The ByRef
    ''' outputs (object, list id, item number, name, ALU, tax code) describe the last item read, and
    ''' matches can also be gathered into pCol or pOutSortedNameNoDict. Errors and cancellation
    ''' leave a message in pOutReason.
    ''' </summary>
    Public Function QBPOSItemQuerySub(Optional ByVal pNo As Integer = -9999,
                                                Optional ByVal pALU As String = "",
                                                Optional ByVal pUPC As String = "",
                                                Optional ByVal pDesc1 As String = "",
                                                Optional ByVal pDesc2 As String = "",
                                                Optional ByVal pFromModDate As String = "",
                                                Optional ByVal pFromModTime As String = "",
                                                Optional ByVal pToModDate As String = "",
                                                Optional ByVal pToModTime As String = "",
                                                Optional ByVal pFromCreatedDate As String = "",
                                                Optional ByVal pToCreatedDate As String = "",
                                                Optional ByVal pItemType As String = "",
                                                Optional ByVal pListIDar As String = "", Optional ByVal pListID As String = "",
                                                Optional ByVal pReportErr As Boolean = False,
                                                Optional ByVal pUseIteration As Boolean = True,
                                                Optional ByVal pIterationMax As Integer = 100,
                                                Optional ByRef pOutObj As Global.Interop.qbposfc4.IItemInventoryRet = Nothing,
                                                Optional ByRef pOutOrObj As Object = Nothing,
                                                Optional ByRef pOutOrType As Interop.qbposfc4.ENItemType = Nothing,
                                                Optional ByRef pOutListID As String = "",
                                                Optional ByRef pCol As Collection = Nothing,
                                                Optional ByVal pDoCol As Boolean = False,
                                                Optional ByVal pIsUNOrderable As Boolean = False,
                                                Optional ByRef pOutNo As Integer = -9999,
                                                Optional ByVal pGetDefaultSearch As Boolean = False,
                                                Optional ByVal pName As String = "",
                                                Optional ByVal pMatchTypeEn As Interop.qbposfc4.ENMatchStringCriterion = Nothing,
                                                Optional ByVal pMatchTypeNum As Interop.qbposfc4.ENMatchNumericCriterion = Global.Interop.qbposfc4.ENMatchNumericCriterion.mncEqual,
                                                Optional ByVal pAttribute As String = "", Optional ByVal pSize As String = "", Optional ByVal pType As Interop.qbposfc4.ENItemType = Global.Interop.qbposfc4.ENItemType.itNone,
                                                Optional ByVal pDeptCode As String = "", Optional ByVal pDeptListId As String = "", Optional ByVal pOwnerId As String = "0", Optional ByVal pSKU As String = "", Optional ByRef pOutSearchType As String = "",
                                                  Optional ByRef pOutTaxCode As String = "", Optional ByRef pOutName As String = "", Optional ByRef pOutItemNo As String = "", Optional ByRef pOutALU As String = "", Optional ByVal pUseColKey As String = "", Optional ByVal pQtyOHStr As String = "", Optional ByVal pDOSortedNameNo As Boolean = False, Optional ByRef pOutSortedNameNoDict As Dictionary(Of String, Interop.qbposfc4.IItemInventoryRet) = Nothing,
            Optional ByRef pOutReason As String = "") As Boolean

        ' Stays False unless the reading loop sees at least one item, so an empty result, a bad
        ' status or an early exit all return False.
        QBPOSItemQuerySub = False

        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim s As String = ""
        Dim s2 As String = ""
        Dim iter As String = ""
        Dim listcounter As Integer = 0
        Dim bIterationIsOn As Boolean = True
        Dim bGotRecNo As Boolean = False
        Dim i16 As Short = 0
        Dim irf As Long = 0
        retB = 0
        ' Outputs are cleared before any early exit so a caller never sees values left over from
        ' an earlier call.
        pOutReason = ""
        pOutListID = ""
        pOutSearchType = ""
        pOutName = ""
        pOutALU = ""
        pOutItemNo = ""
        If pDOSortedNameNo Then
            ' The dictionary is only created when sorted output is asked for; otherwise whatever
            ' the caller passed is left alone.
            pOutSortedNameNoDict = New Dictionary(Of String, Interop.qbposfc4.IItemInventoryRet)
        End If

        Try
            ' The request set is shared module state, so it is cleared before the new query is
            ' appended; otherwise earlier requests would be sent again. With roeContinue, a
            ' failing request does not abort the set.
            QBPOSOpen()
            RequestMsgSetI.ClearRequests()
            RequestMsgSetI.Attributes.OnError = Global.Interop.qbposfc4.ENRqOnError.roeContinue
            ItemInventoryQuery = RequestMsgSetI.AppendItemInventoryQueryRq

            fnDebug("Item Query Sub entered " & pNo & "/" & pALU & "/" & pUPC & "/" & pDesc1 & "/" & pDesc2 & "/" & pName & " ListId=" & pListID & " SKU=" & pSKU & " Attr=" & pAttribute & " size=" & pSize & " frommod=" & pFromModDate & " " & pFromModTime & "  tomod=" & pToModDate & " " & pToModTime)

            pOutObj = Nothing
            pOutOrObj = Nothing
            pOutOrType = Nothing
            pOutTaxCode = ""
            If pDoCol Then
                ' The caller's collection is emptied so it holds only this query's matches.
                CollectionClear(pCol)
            End If
            ' Paging is used only when iteration is supported and the caller wants it.
            bIterationIsOn = IterationSupportedBol
            If bIterationIsOn Then
                bIterationIsOn = pUseIteration
            End If
            ' Any single-item key (ALU, list id, positive item number, UPC, descriptions, name or
            ' SKU) turns paging off. For example, a date-only query keeps paging, but pALU = "X"
            ' sends one plain request.
            If bIterationIsOn AndAlso pALU = "" AndAlso pListID = "" AndAlso
                            pNo <= 0 AndAlso
                            pUPC = "" AndAlso pDesc1 = "" AndAlso pDesc2 = "" AndAlso pName = "" AndAlso
                            pSKU = "" Then
                bIterationIsOn = True
                If pListID = "" AndAlso pALU = "" Then
                    ' The unorderable filter is only applied on the paged, keyless path.
                    ItemInventoryQuery.IsUnorderable.SetValue(pIsUNOrderable)
                End If
            Else
                bIterationIsOn = False
            End If
            fnDebug("Item Query Sub Dates=" & pToModDate & "/" & pToModTime & "/" & pFromCreatedDate & " " & bIterationIsOn)
            bDoingListAR = False
            ' A modified-from date has priority over the default search and the key-based branch
            ' below, so those filters are not set when dates are given.
            If pFromModDate <> "" Then
                ' B is True when only a date was given and False once a time is added, and it is
                ' passed as the second argument to the range SetValue calls.
                B = True
                s = pFromModDate
                If pFromModTime <> "" Then
                    B = False
                    s = GetDateTimeDBFormat(pFromModDate, pFromModTime)
                Else
                    s = GetDateTimeDBFormat(pFromModDate)
                End If

                s = TimeGMTAdjust(s)

                Dim DoMod As Boolean = True

                ' With no end date, a single time filter of "modified on or after s" is used; with
                ' an end date, the range filter's from value is used instead.
                If pToModDate = "" Then
                    ItemInventoryQuery.ORTimeModifiedFilters.TimeModifiedFilter.MatchNumericCriterion.SetValue(Global.Interop.qbposfc4.ENMatchNumericCriterion.mncGreaterThanEqual)
                    ItemInventoryQuery.ORTimeModifiedFilters.TimeModifiedFilter.TimeModified.SetValue(s, False)
                Else
                    ItemInventoryQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.FromTimeModified.SetValue(s, B)
                End If

                ' The end of the range is written whenever an end date is given, with or without
                ' an end time.
                If pToModDate <> "" Then
                    B = True
                    s = pToModDate
                    If pToModTime <> "" Then
                        B = False
                        s = GetDateTimeDBFormat(pToModDate, pToModTime)
                    Else
                        s = GetDateTimeDBFormat(pToModDate)
                    End If
                    s = TimeGMTAdjust(s)
                    ItemInventoryQuery.ORTimeModifiedFilters.TimeModifiedRangeFilter.ToTimeModified.SetValue(s, B)
                End If
            ElseIf pGetDefaultSearch AndAlso (pName <> "") AndAlso pListID = "" Then
                ReDim sAR(9)
                ' Sentinel value passed by reference; the lookup call replaces it with a code that
                ' picks the Case below: 0 ALU, 1 item number, 2 UPC, 3 Desc1, 4 Desc2, 5 web SKU.
                listcounter = -1111
                s = QBPOSGetItemLookUPValue(, listcounter)
                ' A name that is not numeric, even with hyphens removed, cannot be an item number
                ' or range, so item-number lookup falls back to Desc1. For example, "blue mug"
                ' with code 1 becomes code 3.
                If listcounter = 1 Then
                    If Not IsNumeric(pName) AndAlso Not IsNumeric(Replace(pName, "-", "")) Then
                        listcounter = 3
                    End If
                End If
                ' A code outside 0 to 5 sets no key filter, and pOutSearchType stays empty.
                Select Case listcounter
                    Case 1
                        pOutSearchType = "NO"
                        ' A comma separates a from/to pair; a hyphen is only used as the separator
                        ' when there is no comma. For example, "100-200" gives ["100","200"], and
                        ' "100" gives a single element.
                        Dim sarStr() As String = Split(pName, ",")
                        If pName <> "" AndAlso
                           Not pName.Contains(",") AndAlso pName.Contains("-") Then
                            sarStr = Split(pName, "-")
                        End If
                        If sarStr.Length > 1 Then
                            ' "1,2,3" has three parts and is rejected; the error is shown and Exit
                            ' Try jumps to the output fill-in.
                            If sarStr.Length > 2 Then
                                pOutReason = "Only 2 (from,to) values can be entered for Item Numbers " & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            End If
                            For listcounter = 0 To sarStr.Length - 1
                                If Not IsNumeric(sarStr(listcounter)) Then
                                    pOutReason = "Item Number must be numeric. Item=" & sarStr(listcounter)
                                    DoErrorsNoReturnStdCancel(pOutReason)
                                    Exit Try
                                End If
                            Next
                            ' Val compares the two values as numbers, so "12,9" is rejected
                            ' because 12 > 9, while "9,12" sets a range from 9 to 12.
                            If Val(sarStr(0)) > Val(sarStr(1)) Then
                                pOutReason = "Item Number from > to " & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            End If
                            'it is numeric!
                            ItemInventoryQuery.ORItemNumberFilters.ItemNumberRangeFilter.FromItemNumber.SetValue(sarStr(0))
                            ItemInventoryQuery.ORItemNumberFilters.ItemNumberRangeFilter.ToItemNumber.SetValue(sarStr(1))
                        Else
                            If Not IsNumeric(pName) Then
                                pOutReason = "Item Number must be numeric. Item=" & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            Else 'it is numeric!
                                ' A single numeric name matches with the caller's numeric
                                ' criterion, which defaults to equal.
                                ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.ItemNumber.SetValue(pName)
                                If pName <> "" Then
                                    ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.MatchNumericCriterion.SetValue(pMatchTypeNum)
                                End If
                            End If
                        End If
                    Case 0
                        pOutSearchType = "ALU"
                        QBPOSSetVal(ItemInventoryQuery.ORALUFilters.ALUFilter.ALU, pName)
                        If pName <> "" Then
                            ItemInventoryQuery.ORALUFilters.ALUFilter.MatchStringCriterion.SetValue(pMatchTypeEn)
                        End If
                    Case 3 'DESC1:
                        pOutSearchType = "DESC1"
                        QBPOSSetVal(ItemInventoryQuery.ORDesc1Filters.Desc1Filter.Desc1, pName, , , QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                        If pName <> "" Then
                            ItemInventoryQuery.ORDesc1Filters.Desc1Filter.MatchStringCriterion.SetValue(pMatchTypeEn)
                        End If
                    Case 4 'Desc2
                        pOutSearchType = "DESC2"
                        QBPOSSetVal(ItemInventoryQuery.ORDesc2Filters.Desc2Filter.Desc2, pName, , QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
                        If pName <> "" Then
                            ItemInventoryQuery.ORDesc2Filters.Desc2Filter.MatchStringCriterion.SetValue(pMatchTypeEn)
                        End If
                    Case 2 'UPC
                        pOutSearchType = "UPC"
                        s = pUPC
                        ' The UPC argument is preferred for validation; pName is only checked when
                        ' pUPC is empty.
                        If s = "" Then s = pName
                        If isUPCValid(s, pOutReason) Then
                            QBPOSSetVal(ItemInventoryQuery.ORUPCFilters.UPCFilter.UPC, pName)
                            If pName <> "" Then
                                ItemInventoryQuery.ORUPCFilters.UPCFilter.MatchStringCriterion.SetValue(pMatchTypeEn)
                            End If
                        Else
                            ' This assignment replaces any message isUPCValid wrote into
                            ' pOutReason. The error is only shown when pReportErr is set, but the
                            ' query always stops here.
                            pOutReason = "UPC code is not valid UPC=" & s
                            If pReportErr Then
                                DoErrorsNoReturnStdCancel(pOutReason)
                            End If
                            Exit Try
                        End If
                    Case 5
                        pOutSearchType = "SKU"
                        QBPOSSetVal(ItemInventoryQuery.ORWebSKUFilters.WebSKUFilter.WebSKU, pName)
                        If pName <> "" Then
                            ItemInventoryQuery.ORWebSKUFilters.WebSKUFilter.MatchStringCriterion.SetValue(pMatchTypeEn)
                        End If
                End Select

            Else
                ' Direct keys are tried in a fixed priority: list id, item number, ALU, UPC,
                ' Desc1, Desc2, SKU, then plain name as Desc1. Only the first one filled becomes
                ' the key filter.
                If pListID <> "" Then
                    pOutSearchType = "LISTID"
                    QBPOSSetVal(ItemInventoryQuery.ListID, pListID)
                ElseIf pNo > 0 Then
                    pOutSearchType = "NO"
                    ' With a positive pNo, pName can carry an item-number range in the same comma
                    ' or hyphen form as the default search.
                    If pName <> "" Then
                        Dim sarStr() As String = Split(pName, ",")
                        If pName <> "" AndAlso
                           Not pName.Contains(",") AndAlso pName.Contains("-") Then
                            sarStr = Split(pName, "-")
                        End If
                        If sarStr.Length > 1 Then
                            If sarStr.Length > 2 Then
                                pOutReason = "Only 2 (from,to) values can be entered for Item Numbers " & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            End If
                            For listcounter = 0 To sarStr.Length - 1
                                If Not IsNumeric(sarStr(listcounter)) Then
                                    pOutReason = "Item Number must be numeric. Item=" & sarStr(listcounter)
                                    DoErrorsNoReturnStdCancel(pOutReason)
                                    Exit Try
                                End If
                            Next
                            ' The from/to order is checked numerically, and again as text when
                            ' both parts have the same length. For example, "12-9" fails because
                            ' 12 > 9.
                            If (IsNumeric(sarStr(0)) AndAlso IsNumeric(sarStr(1)) AndAlso Val(sarStr(0)) > Val(sarStr(1))) OrElse
                                            (sarStr(0).Length = sarStr(1).Length AndAlso
                                            sarStr(0) > sarStr(1)) Then
                                pOutReason = "Item Number from > to " & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            End If
                            'it is numeric!
                            ItemInventoryQuery.ORItemNumberFilters.ItemNumberRangeFilter.FromItemNumber.SetValue(sarStr(0))
                            ItemInventoryQuery.ORItemNumberFilters.ItemNumberRangeFilter.ToItemNumber.SetValue(sarStr(1))
                            ' pNo is forced below zero so the block after this branch does not
                            ' replace the range just set with a single equal-to-pNo filter.
                            pNo = -333
                        Else
                            If Not IsNumeric(pName) Then
                                pOutReason = "Item Number must be numeric. Item=" & pName
                                DoErrorsNoReturnStdCancel(pOutReason)
                                Exit Try
                            Else 'it is numeric!
                                ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.ItemNumber.SetValue(pName)
                                If pName <> "" Then
                                    ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.MatchNumericCriterion.SetValue(pMatchTypeNum)
                                End If
                            End If
                        End If

                    Else
                        ' Because pNo stays positive here, the block after the branch sets the
                        ' item number again with the criterion equal.
                        ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.ItemNumber.SetValue(pNo)
                        ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.MatchNumericCriterion.SetValue(pMatchTypeNum)
                    End If

                ElseIf pALU <> "" Then
                    pOutSearchType = "ALU"
                    QBPOSSetVal(ItemInventoryQuery.ORALUFilters.ALUFilter.ALU, pALU)
                    ItemInventoryQuery.ORALUFilters.ALUFilter.MatchStringCriterion.SetValue(pMatchTypeEn)
                ElseIf pUPC <> "" Then
                    pOutSearchType = "UPC"
                    s = pUPC
                    If s = "" Then s = pName
                    If isUPCValid(s, pOutReason) Then
                        QBPOSSetVal(ItemInventoryQuery.ORUPCFilters.UPCFilter.UPC, pUPC)
                        ItemInventoryQuery.ORUPCFilters.UPCFilter.MatchStringCriterion.SetValue(pMatchTypeEn)
                    Else
                        ' The message quotes pName and keeps isUPCValid's reason after it.
                        pOutReason = "UPC code is invalid UPC=" & pName & " " & pOutReason
                        If pReportErr Then
                            DoErrorsNoReturnStdCancel(pOutReason)
                        End If
                        Exit Try
                    End If
                ElseIf pDesc1 <> "" Then
                    pOutSearchType = "DESC1"
                    QBPOSSetVal(ItemInventoryQuery.ORDesc1Filters.Desc1Filter.Desc1, pDesc1, , , QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                    ItemInventoryQuery.ORDesc1Filters.Desc1Filter.MatchStringCriterion.SetValue(pMatchTypeEn)
                ElseIf pDesc2 <> "" Then
                    pOutSearchType = "DESC2"
                    QBPOSSetVal(ItemInventoryQuery.ORDesc2Filters.Desc2Filter.Desc2, pDesc2, , QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
                    ItemInventoryQuery.ORDesc2Filters.Desc2Filter.MatchStringCriterion.SetValue(pMatchTypeEn)
                ElseIf pSKU <> "" Then
                    pOutSearchType = "SKU"
                    ' On this direct path, SKU always matches by prefix, whatever pMatchTypeEn is.
                    ItemInventoryQuery.ORWebSKUFilters.WebSKUFilter.MatchStringCriterion.SetValue(Global.Interop.qbposfc4.ENMatchStringCriterion.mscStartsWith)
                    QBPOSSetVal(ItemInventoryQuery.ORWebSKUFilters.WebSKUFilter.WebSKU, pSKU)
                ElseIf pName <> "" Then
                    ' A name alone is searched as Desc1, and pOutSearchType records that.
                    pOutSearchType = "Name/DESC1"
                    QBPOSSetVal(ItemInventoryQuery.ORDesc1Filters.Desc1Filter.Desc1, pName, , , QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
                    ItemInventoryQuery.ORDesc1Filters.Desc1Filter.MatchStringCriterion.SetValue(pMatchTypeEn)
                End If
            End If

            ' A positive item number identifies one item, so attribute and size filters are only
            ' added when no item number is set.
            If pNo > 0 Then
                pOutSearchType = "NO"
                ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.ItemNumber.SetValue(pNo)
                ItemInventoryQuery.ORItemNumberFilters.ItemNumberFilter.MatchNumericCriterion.SetValue(Global.Interop.qbposfc4.ENMatchNumericCriterion.mncEqual)

            Else
                If pAttribute <> "" Then
                    ' Filter tags are appended to the search type, so a Desc1 search with
                    ' attribute and size reports "DESC1ATTRSIZE".
                    pOutSearchType = pOutSearchType & "ATTR"
                    ItemInventoryQuery.ORAttributeFilters.AttributeFilter.MatchStringCriterion.SetValue(Global.Interop.qbposfc4.ENMatchStringCriterion.mscStartsWith)
                    ItemInventoryQuery.ORAttributeFilters.AttributeFilter.Attribute.SetValue(pAttribute)
                End If
                If pSize <> "" Then
                    pOutSearchType = pOutSearchType & "SIZE"
                    ItemInventoryQuery.ORSizeFilters.SizeFilter.MatchStringCriterion.SetValue(Global.Interop.qbposfc4.ENMatchStringCriterion.mscStartsWith)
                    ItemInventoryQuery.ORSizeFilters.SizeFilter.Size.SetValue(pSize)
                End If
            End If
            ' Quantity on hand in store 01: zero or a negative value matches items at or below it,
            ' and a positive value must match exactly. For example, "0" finds items with at most 0
            ' on hand, and "5" finds exactly 5.
            If pQtyOHStr <> "" Then
                ItemInventoryQuery.OROnHandStore01Filters.OnHandStore01Filter.OnHandStore01.SetAsString(pQtyOHStr)
                If Val(pQtyOHStr) <= 0 Then
                    ItemInventoryQuery.OROnHandStore01Filters.OnHandStore01Filter.MatchNumericCriterion.SetValue(Global.Interop.qbposfc4.ENMatchNumericCriterion.mncLessThanEqual)
                Else
                    ItemInventoryQuery.OROnHandStore01Filters.OnHandStore01Filter.MatchNumericCriterion.SetValue(Global.Interop.qbposfc4.ENMatchNumericCriterion.mncEqual)
                End If
            End If
            ' The item type is only filtered when the enum value is not negative.
            If pType >= 0 Then
                pOutSearchType = pOutSearchType & "TYPE"
                ItemInventoryQuery.ItemType.SetValue(pType)
            End If

            QBPOSSetVal(ItemInventoryQuery.ORDepartmentCodeFilters.DepartmentCodeFilter.DepartmentCode, pDeptCode)
            QBPOSSetVal(ItemInventoryQuery.DepartmentListID, pDeptListId)

            Dim iteratorID As String = "ItemIt"
            ' DoEvents lets the form handle a stop click before any request is sent. bStop is
            ' reset so the next query does not stop at once, and the function returns without
            ' running the output fill-in at ExitFunction.
            If bIterationIsOn Then
                System.Windows.Forms.Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    Return False
                End If

                ' Ern is cleared first, so a nonzero value after setting the iterator means the
                ' iterator start was refused. The query then runs as a single unpaged request.
                Ern = 0
                ItemInventoryQuery.iterator.SetValue(Global.Interop.qbposfc4.ENiterator.itrStart)
                If Ern = 0 Then
                    If Ern = 0 Then
                        ' pIterationMax caps the size of each page, 100 by default.
                        ItemInventoryQuery.MaxReturned.SetValue(pIterationMax)
                    End If
                Else
                    bIterationIsOn = False
                End If
            End If

            Dim total As Integer = 0
            ' Starts at 1 only so the loop runs once. Without paging, the loop always leaves after
            ' the first response.
            Dim iremain As Integer = 1
            irf = 0
            While iremain <> 0
                ' Owner id "0" is always requested, and pOwnerId is added when it differs.
                ItemInventoryQuery.OwnerIDList.Add("0")
                If pOwnerId <> "0" Then
                    ItemInventoryQuery.OwnerIDList.Add(pOwnerId)
                End If

                ResponseMsgSetI = Nothing

                fnDebug("Item Query Sub - Issue QB POS Request ")
                fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSetI.ToXMLString, 9)
                ' Stop requests are checked before and after the server call. Both checks jump to
                ' ExitFunction, so outputs from items already read are still filled in.
                DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    GoTo ExitFunction
                End If
                ResponseMsgSetI = QBPOSSessionManager.DoRequests(RequestMsgSetI)
                DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    GoTo ExitFunction
                End If

                ' Each request set holds one query, so only the first response is read.
                Response = ResponseMsgSetI.ResponseList.GetAt(0)
                fnDebug("QBPOSTrace Response " & vbTab & Response.StatusCode & " " & Response.StatusMessage)
                StatusCode = Response.StatusCode
                StatusMessage = Response.StatusMessage
                StatusSeverity = Response.StatusSeverity
                Msg = Response.Type.GetAsString & " Status: Code = " & StatusCode & ", Message = " & StatusMessage & ", Severity = " & StatusSeverity & vbCrLf
                fnDebug("Item Query Sub - Returning from QB Do Req " & Msg)

                Dim ItemInventoryRetList As Interop.qbposfc4.IItemInventoryRetList = Response.Detail
                ResponseType = Response.Type.GetValue
                ' A nonzero status code ends the loop with the status message in pOutReason. Items
                ' from earlier pages stay in the outputs.
                If StatusCode <> 0 Then
                    pOutReason = "Item Query Sub - Returning Status code " & StatusCode & " " & StatusMessage
                    GoTo ExitFunction
                End If
                If ItemInventoryRetList Is Nothing Then
                    pOutReason = "Item Query Sub - Returning ret List is nothing Status code " & StatusCode & " " & StatusMessage
                    GoTo ExitFunction
                End If

                fnDebug("Item Query Response XML" & vbCrLf & ResponseMsgSetI.ToXMLString, 7)
                ' At a debug level above 6, each page's response XML is written to a file and
                ' overwrites the previous page. The declared encoding text is changed to utf-8 in
                ' the copy.
                If Val(aaaBase.FormSettingsBase.txtDebugLevel.Text) > 6 Then
                    My.Computer.FileSystem.WriteAllText(ProdPath & "~ItemQuery4Upload.XML", Replace(ResponseMsgSetI.ToXMLString, "encoding=""windows-1252""", "encoding=""utf-8"""), False)
                End If

                Dim retCount As Integer = ItemInventoryRetList.Count
                Dim i2 As Short = 0
                fnDebug("Item Query Sub - Return count=" & retCount)
                ' irf counts items across all pages, while i counts only within the current page.
                For i = 0 To retCount - 1


                    irf += 1
                    WhereAT = "Item Query - indx=" & i
                    ItemInventoryRet = ItemInventoryRetList.GetAt(i)
                    ' Each item overwrites the single-item outputs, so they end up describing the
                    ' last item of the last page read.
                    pOutObj = ItemInventoryRet

                    pOutOrType = ItemInventoryRet.ItemType.GetValue
                    pOutItemNo = pOutObj.ItemNumber.GetValue
                    If True Then


                        QBPOSItemQuerySub = True



                        s = ItemInventoryRet.TimeModified.GetValue
                        j = j


                        pOutListID = ItemInventoryRet.ListID.GetValue

                        If pDOSortedNameNo Then
                            s = ItemInventoryRet.Desc1.GetValue & vbTab & pOutItemNo
                            ' The key is Desc1, a tab, then the item number. A repeated key makes
                            ' Dictionary.Add throw, and the Catch below handles it.
                            pOutSortedNameNoDict.Add(s, ItemInventoryRet)

                        End If
                        If pDoCol Then

                            ' With no key, every item is added. "no" keys by item number and
                            ' "listid" by list id, with case ignored, and an item whose key is
                            ' already present is skipped and logged. Any other key text adds
                            ' without a key.
                            If pUseColKey = "" Then
                                pCol.Add(ItemInventoryRet)
                            Else
                                If pUseColKey.ToLower = "no" Then
                                    If Not pCol.Contains(pOutItemNo) Then
                                        pCol.Add(ItemInventoryRet, pOutItemNo)
                                    Else
                                        fnDebug("QBPOS Item Query Sub - item no key already in collection " & pOutItemNo)
                                    End If

                                ElseIf pUseColKey.ToLower = "listid" Then
                                    If Not pCol.Contains(pOutListID) Then
                                        pCol.Add(ItemInventoryRet, pOutListID)
                                    Else
                                        fnDebug("QBPOS Item Query Sub - item listid already in collection " & pOutListID)
                                    End If
                                Else
                                    If pCol Is Nothing Then
                                        pCol = New Collection()
                                    End If
                                    pCol.Add(ItemInventoryRet)
                                End If
                            End If
                        End If

                        Dim s3 As String = ""
                        Dim d2 As Double = 0
                        QBPOSGetVal(ItemInventoryRet.QuantityOnOrder, s3)
                        d2 = Val(s3)
                        If d2 <> 0 Then
                            listcounter = listcounter
                        End If
                        If ItemInventoryRet.DataExtRetList IsNot Nothing Then
                            j = j
                        End If
                        ' The tax code output is overwritten by each item, so it ends as the last
                        ' item's code.
                        QBPOSGetVal(ItemInventoryRet.TaxCode, pOutTaxCode)
                        ' i2 is set back to 0 on each page, so the status label is refreshed after
                        ' every 101 items of a page.
                        i2 += 1
                        If i2 > 100 Then
                            frmMain.lblMsg.Text = ("Getting Items completed " & Format(irf, "#,###,##0") & " remaining in block=" & Format(iremain, "#,###,##0"))
                            i2 = 0
                        End If
                    End If

                Next
                ' When paging, the remaining count and iterator id come from the current response,
                ' and a fresh continue request is built with the same page size. For example, 250
                ' matches with a page size of 100 come back as 100, 100, then 50, with remaining
                ' counts of 150, 50 and 0, ending the loop with irf = 250.
                If bIterationIsOn Then
                    frmMain.lblMsg.Text = ("Getting Items Iteration To Go=" & Format(iremain, "#,###,##0"))
                    System.Windows.Forms.Application.DoEvents()
                    If bStop Then
                        bStop = False
                        retB = 2
                        GoTo ExitFunction
                    End If
                    iteratorID = Response.iteratorID
                    iremain = Response.iteratorRemainingCount
                    WhereAT = "Item Query - bIterationIsOn"

                    ' The continue request replaces the previous one in the shared set; it carries
                    ' only the iterator id and page size, not the original filters.
                    RequestMsgSetI.ClearRequests()
                    RequestMsgSetI.Attributes.OnError = Global.Interop.qbposfc4.ENRqOnError.roeContinue
                    ItemQuery = RequestMsgSetI.AppendItemInventoryQueryRq
                    With ItemQuery
                        .iterator.SetValue(Global.Interop.qbposfc4.ENiterator.itrContinue)
                        .iteratorID.SetValue(iteratorID)
                        .MaxReturned.SetValue(pIterationMax)
                        fnDebug("QIQS, Iteration - Done=" & Format(irf, "#,###,##0") & " togo=" & Format(iremain, "#,###,##0"))
                    End With

                Else
                    Exit While
                End If
            End While
            i16 = 0

        Catch ex As Exception
            ' Any exception, including a duplicate collection or dictionary key, ends here. The
            ' error number and inner exception message are added to pOutReason, and the message is
            ' logged with the current working context.
            pOutReason = "Item Inventory Query Sub  Err=" & Err.Number & " " & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then
                Debugger.Break()
            End If
            DoErrorsNoReturn(pOutReason, "CRITICAL" & vbTab & InCntWorkingOn & vbTab & TheName & vbTab & pOutReason)
        End Try
ExitFunction:
        ' Every path that reaches this point copies the last item into the generic output and
        ' fills in its description, ALU and item number. When nothing was read, these outputs stay
        ' empty.
        pOutOrObj = pOutObj
        If pOutObj IsNot Nothing Then
            QBPOSGetVal(pOutObj.Desc1, pOutName)
            QBPOSGetVal(pOutObj.ALU, pOutALU)
            pOutItemNo = pOutObj.ItemNumber.GetValue
        End If
        ' The exit log shows the collection count, or "none" when no collection was passed.
        s = " none "
        If pCol IsNot Nothing Then
            s = pCol.Count
        End If
        fnDebug("Item Query Sub Exit " & QBPOSItemQuerySub & " " & pOutReason & ", Done=" & Format(irf, "#,###,##0") & " ListId=" & pOutListID & " TaxCode=" & pOutTaxCode & " Name=" & pOutName & " ALU=" & pOutALU & " Number=" & pOutItemNo & " pCol.count=" & s)
    End Function


End Module
