Imports Interop.qbposfc4
Imports VelmeLor.CommonM
Imports VelmeLor.Customer
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports ADODB


Partial Module QBPOSCommon

    ''' <summary>
    ''' Sizes every ItemX parallel array together so that one index addresses one item across all of
    ''' them. With pNew it resets ItemXndx to 0 and allocates upper bound pInit, giving pInit+1
    ''' slots. Otherwise it grows the arrays with Preserve once the index reaches the last slot. Any
    ''' error goes to the handler at L1, and the function returns True in every case.
    ''' </summary>
    Public Function CheckItemXBounds(Optional pNew As Boolean = False, Optional pInit As Integer = 1000, Optional pIncr As Integer = 1000, Optional pVal As Integer = -99, Optional pForceRedimPreserve As Boolean = False) As Boolean
        Dim i As Integer
        Dim lastIndex As Integer
        On Error GoTo L1
        lastIndex = ItemXndx
        ' The default pVal of -99 means ItemXndx is the index checked; only a positive pVal
        ' replaces it. Growth below is still computed from ItemXndx, not from pVal.
        If pVal > 0 Then
            lastIndex = pVal
        End If
        ' Any new ItemX array must be added to both this branch and the Preserve branch, or its
        ' bounds will drift from the others.
        If pNew Then
            i = pInit
            ItemXndx = 0
            ReDim ItemXNameAR(i)
            ReDim ItemXFNAR(i)
            ReDim ItemXListIDAR(i)
            ReDim ItemXTypeAR(i)
            ReDim ItemXDesc1AR(i)
            ReDim ItemXDesc2AR(i)
            ReDim ItemXUPCAR(i)
            ReDim ItemXEditSequenceAR(i)
            ReDim ItemXsalesAndPurchaseAR(i)
            ReDim ItemXPriceAR(i)
            ReDim ItemXOrderCostAR(i)
            ReDim ItemXVendorAR(i)
            ReDim ItemXVendorListIDAR(i)
            ReDim ItemXNoAR(i)
            ReDim ItemXQtyOnHandAR(i)
            ReDim ItemxQtyOnPOAR(i)
            ReDim ItemXQtyPendingAR(i)
            ReDim ItemXQtyMyCalcAvailAR(i)
            ReDim ItemXTypeStrAR(i)
            ReDim ItemXTypeCodeAR(i)
            ' The item index is the last dimension because ReDim Preserve may only change the last
            ' dimension. Each item gets custom field slots 0 to 20.
            ReDim ItemXCustomFldValuesAR(20, i)
            ReDim ItemXCustomFldNamesAR(20, i)
            ReDim ItemXIsDupAR(i)
            ReDim ItemXConfirmedAR(i)
            ReDim ItemXConfirmedRecentAR(i)

            ReDim ItemXUOMNmAR(i)
            ReDim ItemXUOMALUAR(i)
            ReDim ItemXUOMUPCAR(i)
            ReDim ItemXUOMNoOfAR(i)
            ReDim ItemXVendorNdxAR(i)
            ReDim ItemXALUAR(i)
            ReDim ItemXQtyOnCustomerOrderAR(i)
            ReDim ItemXQtyPendingAR(i)
            ReDim ItemXDBProdIDAR(i)
            ReDim ItemXSizeAR(i)
            ReDim ItemXAttributeAR(i)
            ReDim ItemXSKUAR(i)
        Else
            ' The test uses >=, so growth happens when the index equals the current upper bound.
            ' Example: ItemXndx=1000 with UBound 1000 and pIncr 1000 gives a new upper bound of
            ' 2000. If the arrays were never allocated, UBound raises an error that lands in the
            ' handler.
            If lastIndex >= UBound(ItemXNameAR, 1) OrElse pForceRedimPreserve Then
                i = pIncr + ItemXndx
                ReDim Preserve ItemXNameAR(i)
                ReDim Preserve ItemXFNAR(i)
                ReDim Preserve ItemXListIDAR(i)
                ReDim Preserve ItemXTypeAR(i)
                ReDim Preserve ItemXDesc1AR(i)
                ReDim Preserve ItemXDesc2AR(i)
                ReDim Preserve ItemXUPCAR(i)
                ReDim Preserve ItemXEditSequenceAR(i)
                ReDim Preserve ItemXsalesAndPurchaseAR(i)
                ReDim Preserve ItemXPriceAR(i)
                ReDim Preserve ItemXOrderCostAR(i)
                ReDim Preserve ItemXVendorAR(i)
                ReDim Preserve ItemXVendorListIDAR(i)
                ReDim Preserve ItemXNoAR(i)
                ReDim Preserve ItemXQtyOnHandAR(i)
                ReDim Preserve ItemxQtyOnPOAR(i)
                ReDim Preserve ItemXQtyPendingAR(i)
                ReDim Preserve ItemXQtyMyCalcAvailAR(i)
                ReDim Preserve ItemXTypeStrAR(i)
                ReDim Preserve ItemXTypeCodeAR(i)
                ' Only the item dimension grows; the custom field dimension stays at 0 to 20.
                ReDim Preserve ItemXCustomFldValuesAR(20, i)
                ReDim Preserve ItemXCustomFldNamesAR(20, i)
                ReDim Preserve ItemXIsDupAR(i)
                ReDim Preserve ItemXConfirmedAR(i)
                ReDim Preserve ItemXConfirmedRecentAR(i)

                ReDim Preserve ItemXUOMNmAR(i)
                ReDim Preserve ItemXUOMALUAR(i)
                ReDim Preserve ItemXUOMUPCAR(i)
                ReDim Preserve ItemXUOMNoOfAR(i)
                ReDim Preserve ItemXVendorNdxAR(i)
                ReDim Preserve ItemXALUAR(i)
                ReDim Preserve ItemXQtyOnCustomerOrderAR(i)
                ReDim Preserve ItemXQtyPendingAR(i)
                ReDim Preserve ItemXDBProdIDAR(i)
                ReDim Preserve ItemXSizeAR(i)
                ReDim Preserve ItemXAttributeAR(i)
                ReDim Preserve ItemXSKUAR(i)
            End If
        End If
L0:
        Return True
L1:
        ' Saves the error number and text in the shared Ern, Erd and Msg variables for the report
        ' below.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Check Item X Bounds Err= hex(" & Hex(Ern) & ") " & Erd
        ' In testing mode the debugger stops here, and Resume retries the line that failed.
        If MyTesting Then Stop : Resume
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' A retB of 2 matches MsgBoxResult.Cancel; in that case the cancel text is also shown on
        ' the main form's label.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled " + Msg
        End If
        ' Resuming at L0 makes the function return True even after an error, so callers cannot
        ' detect a failure from the result.
        Resume L0
    End Function

    ''' <summary>
    ''' Allocates the vendor arrays when pNew is set or they do not exist yet, and resets VendNdx to
    ''' 0. Otherwise it grows them by pIncr past VendNdx. It has no error handler and always returns
    ''' True.
    ''' </summary>
    Public Function CheckVendorsBounds(Optional pNew As Boolean = False, Optional pInit As Short = 100, Optional pIncr As Short = 100, Optional pVal As Integer = -3, Optional pForceRedimPreserve As Boolean = False) As Boolean
        Dim i As Integer
        Dim lastIndex As Integer
        lastIndex = VendNdx
        If pVal > 0 Then
            lastIndex = pVal
        End If
        If pNew OrElse VendorCompanyNameAR Is Nothing Then
            i = pInit
            VendNdx = 0
            ReDim VendorCompanyNameAR(i)
            ReDim VendorCodeAR(i)
            ReDim VendorListIDAR(i)
            ReDim VendorCurrencyNameAR(i)
        Else
            ' Uses a strict >, unlike the item check, so an index equal to the upper bound causes
            ' no growth; that slot is still in range. Example: UBound 100 with VendNdx 101 gives a
            ' new upper bound of 201.
            If lastIndex > UBound(VendorCompanyNameAR, 1) OrElse pForceRedimPreserve Then
                i = pIncr + VendNdx
                ReDim Preserve VendorCompanyNameAR(i)
                ReDim Preserve VendorCodeAR(i)
                ReDim Preserve VendorListIDAR(i)
                ReDim Preserve VendorCurrencyNameAR(i)
            End If
        End If
        Return True
    End Function


    ''' <summary>
    ''' Reads only the first response in the message set. A nonzero status ends the routine and
    ''' leaves the arrays as they were. Only a data extension definition query result refills the
    ''' custom field lists, which are then trimmed to their counts.
    ''' </summary>
    Public Sub GetDataExtentions(ByRef ResponseMsgSet As Interop.qbposfc4.IMsgSetResponse)
        Dim j As Integer
        Dim i As Integer
        Dim hasAnError As Boolean
        Dim Errs As Integer
        Dim nm As String

        On Error GoTo L1
        fnDebug("Get Data Extentions Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        ' A missing message set skips straight to the exit log, so nothing changes.
        If ResponseMsgSet Is Nothing Then
        Else
            If ResponseMsgSet.ResponseList Is Nothing Then GoTo L0
            If ResponseMsgSet.ResponseList.Count <= 0 Then GoTo L0
            fnDebug("Get Data Extentions Continue ", 5, False, True, True, False, False, 100000, 10000000L)

            Dim respList As IResponseList = ResponseMsgSet.ResponseList

            'if we sent only one request, there is only one response, we'll expact it to be an error
            Dim resp As IResponse = respList.GetAt(0)
            fnDebug("QBPOSTrace Response " & vbTab & resp.StatusCode & " " & resp.StatusMessage, 39, False, True, True, False, False, 100000, 10000000L)
            If Not resp Is Nothing Then
                hasAnError = resp.StatusCode <> 0
                If hasAnError = True Then
                    ' Exit Sub here also skips the exit log written at L0.
                    If ItIsQBOE And resp.StatusCode = qbErrNotsupported Then Exit Sub
                    ' Status 1 leaves without a message; any other nonzero status is shown to the
                    ' user.
                    If (1 = resp.StatusCode) Then
                    Else
                        MyMsgBox("FillDataExts unexpexcted Error - " & resp.StatusMessage, Nothing, "", Nothing, Nothing, Nothing)
                    End If
                    GoTo L0
                End If
            End If

            If resp Is Nothing Then GoTo L0
            If resp.Type Is Nothing Or resp.Detail Is Nothing Then GoTo L0
            If resp.Detail.Type Is Nothing Then GoTo L0
            Dim enRespType As ENResponseType = resp.Type.GetValue()
            Dim enObjType As ENObjectType = resp.Detail.Type.GetValue()

            Dim DefRetList As IDataExtDefRetList
            If enRespType = ENResponseType.ortDataExtDefQueryRs And enObjType = ENObjectType.otDataExtDefRet Then
                DefRetList = resp.Detail
            Else
                GoTo L0
            End If

            ' The counters reset and the arrays are reallocated before filling, so earlier
            ' definitions are discarded.
            j = DefRetList.Count
            cfNdx = 0
            cf4Indx = 0
            cf4Cndx = 0
            cf4Vndx = 0
            ReDim CustFldAR(MaxDataExtents)
            ReDim CustFldUserAR(MaxDataExtents)
            ReDim CustFld4ItemsAR(MaxDataExtents)
            ReDim CustFld4CustAR(MaxDataExtents)
            ReDim CustFld4VendAR(MaxDataExtents)


            For i = 0 To j - 1
                Dim DefRet = DefRetList.GetAt(i)
                If Not DefRet Is Nothing Then
                    Dim DataExtTypes As String = ""
                    If Not DefRet.DataExtName Is Nothing Then
                        CustFldAR(cfNdx) = DefRet.DataExtName.GetValue()
                        cfNdx = cfNdx + 1
                    End If
                    If Not DefRet.DataExtType Is Nothing Then
                        DataExtTypes = DataExtTypes & "  |  " & DefRet.DataExtType.GetAsString() & "  |  "
                    End If
                    Dim pList As Interop.qbposfc4.IENAssignToObjectList
                    pList = DefRet.AssignToObjectList
                    ' The assignment text goes into the slot of the name most recently added, at
                    ' cfNdx-1.
                    CustFldUserAR(cfNdx - 1) = ""
                    If Not pList Is Nothing Then
                        Dim k As Integer
                        k = pList.Count
                        ' Object names are joined with no separator; names "A" then "B" give "AB".
                        For Errs = 0 To k - 1
                            nm = pList.GetAtAsString(Errs)
                            If Errs > 0 Then
                                CustFldUserAR(cfNdx - 1) = CustFldUserAR(cfNdx - 1) & nm
                            Else
                                CustFldUserAR(cfNdx - 1) = nm
                            End If
                        Next Errs

                        ' After the loop, nm holds the last object name, so only its first letter
                        ' decides the list. A definition assigned to several kinds is filed under
                        ' the last kind only. A first letter other than I, C or V files it
                        ' nowhere.
                        If Left(nm, 1) = "I" Then
                            CustFld4ItemsAR(cf4Indx) = CustFldAR(cfNdx - 1)
                            cf4Indx = cf4Indx + 1
                        ElseIf Left(nm, 1) = "C" Then
                            CustFld4CustAR(cf4Cndx) = CustFldAR(cfNdx - 1)
                            cf4Cndx = cf4Cndx + 1
                        ElseIf Left(nm, 1) = "V" Then
                            CustFld4VendAR(cf4Vndx) = CustFldAR(cfNdx - 1)
                            cf4Vndx = cf4Vndx + 1
                        Else
                        End If
                        fnDebug("Get Data Extensions name=" & CustFldAR(cfNdx - 1) & " assigned to=" & nm, 5, False, True, True, False, False, 100000, 10000000L)
                    End If
                End If
            Next i
            ' Each upper bound is set to its count, leaving one empty slot at the end. Example:
            ' three names give indices 0 to 2 filled and index 3 empty.
            ReDim Preserve CustFldAR(cfNdx)
            ReDim Preserve CustFldUserAR(cfNdx)
            ReDim Preserve CustFld4ItemsAR(cf4Indx)
            ReDim Preserve CustFld4CustAR(cf4Cndx)
            ReDim Preserve CustFld4VendAR(cf4Vndx)
        End If
L0:
        fnDebug("Get Data Extentions Exit cfNdx=" & cfNdx & " cf4Indx=" & cf4Indx & " cf4Cndx=" & cf4Cndx, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Sub

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Data Extentions Err=" & Ern & " " & Erd
        ' In testing mode execution stops, and Resume retries the failing line.
        If MyTesting Then Stop : Resume

        ' Reports the error with a Yes/No prompt, then leaves the routine; arrays may be partly
        ' filled.
        DoErrorsNoReturn(Msg, "ERROR", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Maps an item type to its record name and sets a one-letter code through pOutTypeCode.
    ''' Special order returns "ItemSpecialOrder" with code "P". Any other type returns an empty
    ''' string and leaves pOutTypeCode unchanged.
    ''' </summary>
    Public Function GetItemTypeStringFromOrir(ByVal pTT As ENItemType, Optional ByRef pOutTypeCode As String = "") As String
        Dim rv As String = ""
        Select Case pTT
            Case ENItemType.itINVENTORY
                rv = "ItemInventoryRet"
                pOutTypeCode = "I"
            Case ENItemType.itNON_INVENTORY
                rv = "ItemNonInventoryRet"
                pOutTypeCode = "N"
            Case ENItemType.itSERVICE
                rv = "ItemServiceRet"
                pOutTypeCode = "S"
            Case ENItemType.itGROUP
                rv = "ItemGroupRet"
                pOutTypeCode = "G"
            Case ENItemType.itSPECIAL_ORDER
                rv = "ItemSpecialOrder"
                pOutTypeCode = "P"
        End Select
        Return rv
    End Function

End Module
