Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports VelmeLor.CommonM
Imports VelmeLor.aaaBase
Imports System
Imports Interop

Partial Module QBPOSCommon

    ''' <summary>
    ''' Adds one inventory item, whose name may be a colon path such as "Shoes:Boots:Red". Only the
    ''' last segment is the new item. Any parent path the item query does not find is added first by
    ''' a recursive call. Returns True only when the POS response reports success. Every early exit
    ''' returns False, and pOutReason is cleared on entry and passed down to parent adds.
    ''' </summary>
    Function QBPOSItemInventoryAddSub(ByVal pName As String, ByVal pType As qbposfc4.ENItemType, ByVal pDeptListID As String, Optional ByVal pParent As String = "",
                                      Optional ByVal pDesc1 As String = "",
                                      Optional ByVal pDesc2 As String = "",
                                      Optional ByVal pPrice As String = "", Optional ByVal pAccnt As String = "", Optional ByVal pAccntCOGS As String = Nothing, Optional ByVal pAccntAsset As String = "", Optional ByVal pTax As String = "", Optional ByVal pCost As String = "", Optional ByVal pUPC As String = "", Optional ByVal pALU As String = "", Optional ByVal pSize As String = "",
                                      Optional ByVal pAttribute As String = "", Optional ByVal pVendorListID As String = "", Optional ByVal pManufacturer As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim i As Integer
        Dim iatt As Integer
        Dim ParentNdx As Int16
        Dim t As String
        Dim tmpPrice As String
        Dim tmpCost As String
        Dim orig As String
        Dim Desc1 As String = Trim(pDesc1)
        Dim Desc2 = Trim(pDesc2)
        Dim ParentAR() As String
        Dim Parent As String = ""
        ' Static, so one counter is shared by every call, recursive ones included. It rises on
        ' entry and is reset at L1, so it tracks nesting depth. Before jumping to L1 the code stores
        ' a negative value such as -3, -5, -43, -44 or -55 to record why the call ended, and the
        ' exit log prints it as level.
        Static ndxx As Int16 = 0
        Dim EntryLevel As Int16 = ndxx
        Dim ndxy As Int16
        Dim lookupFlds() As String
        Dim i2 As Integer
        Dim LookUPDescName As String
        Dim UseName As String
        Dim ItemName As String
        Dim NextParent As String
        Dim HoldName As String
        Dim retn As Boolean

        LookUPDescName = ""
        UseName = ""
        ItemName = ""

        ' Any runtime error from here on goes to the handler at L2.
        On Error GoTo L2
        ' retB becomes 2 when the operator asks to stop, either through bStop below or through the
        ' error dialogs, and it is checked after each of them.
        retB = 0

        pOutReason = ""
        fnDebug("Item Inventory AddSub Entered " + pName + "\" + pParent, 5)

        ' With neither a name nor a UPC there is nothing to add, and the function returns False.
        If pName = "" AndAlso pUPC = "" Then GoTo L1

        ' The stop request is consumed here, so one press ends only this call.
        If bStop Then
            bStop = False
            retB = 2
            frmMain.lblMsg.Text = "STOPPED"
            GoTo L1
        End If

        ' Location-suffix mode splits the current ItemXDesc1AR entry on the configured separator,
        ' with "~" standing for a space. If the last piece is in the suffix list at an index above
        ' 0, the ALU is dropped. Example: separator "~-~" becomes " - ", and "Widget - NY" splits
        ' to "Widget" and "NY".
        If FormSettings.cboItemNameCustomization.Text = ItemCustomizationLocationSuffixCon Then
            If ItemCustomizationItemSuffixesAR IsNot Nothing AndAlso ItemCustomizationItemSuffixesAR.Length > 0 Then
                ItemCustomizationSplitValue = Replace(FormSettings.txtItemCustomizationOpt1.Text, "~", " ")
                sAR3 = Split(ItemXDesc1AR(ItemXndx), ItemCustomizationSplitValue)
                If sAR3.Length > 0 Then
                    If ItemSuffixesAR Is Nothing OrElse ItemSuffixesAR.Length < 0 Then
                        ItemSuffixesAR = Microsoft.VisualBasic.Compatibility.VB6.Support.CopyArray(ItemCustomizationItemSuffixesAR)
                    End If
                    iatt = Array.IndexOf(ItemSuffixesAR, sAR3(sAR3.Length - 1))
                    If iatt > 0 Then pALU = ""
                End If
            End If
        End If

        ' The POS session must be open before any query or request below.
        QBPOSOpen("", True, False, "", "")

        Parent = pParent

        orig = Trim(pName)
        UseName = orig

        If Len(ItemName) = 0 Then ItemName = UseName
        ' A non-empty pName is used exactly as passed, so the trimmed copy only survives when
        ' pName is empty.
        If Len(pName) > 0 Then
            UseName = pName
        End If
        t = UseName

        ParentAR = Split(UseName, ":")

        ndxy = UBound(ParentAR)

        ' No segments at all is reported as a blank row, and the call ends with level -3.
        If ndxy < 0 Then
            Msg = "Blank row # " & InCnt
            DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

            ndxx = -3
            GoTo L1
        End If

        ' Captured before the array is altered below, because sAR shares ParentAR's array and
        ' blanking sAR(i2) also blanks ParentAR's last element.
        HoldName = ParentAR(ndxy)

        ndxx = ndxx + 1
        NextParent = ""

        If ndxy > 0 Then
            sAR = ParentAR
            i2 = UBound(sAR)
            ' Blanking the last element and joining gives the parent path with a trailing colon,
            ' which is then cut. Example: "Shoes", "Boots", "Red" gives "Shoes:Boots:" and then
            ' "Shoes:Boots".
            If i2 <= 0 Then
            Else
                sAR(i2) = ""
                NextParent = Join(sAR, ":")
                If Right(NextParent, 1) = ":" Then
                    NextParent = Left(NextParent, Len(NextParent) - 1)
                End If
            End If
            ' A name such as ":Red" leaves an empty parent path, which is reported as an error and
            ' ends the call with level -5.
            If NextParent = "" Then
                Msg = "Item Inventory add sub - Parent is blank err:"
                DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate",
                                    MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

                ndxx = -5
                GoTo L1
            End If
            Parent = NextParent
            ' A ten-slot field array for the lookup; the slot chosen by ParentNdx receives the
            ' parent path, and slots 0 to 4 feed the query arguments below.
            lookupFlds = New String(9) {}
            LookUPDescName = QBPOSGetItemLookUPValue(Nothing, ParentNdx)
            lookupFlds(ParentNdx) = NextParent

            'POS001100
            Dim Level As Integer = lookupFlds(1)
            Dim ParentItemName As String = lookupFlds(0)
            Dim ParentUPC As String = lookupFlds(2)
            Dim ParentDesc1 As String = lookupFlds(3)
            Dim ParentDesc2 As String = lookupFlds(4)
            Dim ParentPrice As String = ""
            Dim ParentCost As String = ""
            Dim ParentTaxCode As String = ""
            Dim ParentAccount As String = ""
            Dim ParentALU As String = ""
            Dim ParentSize As String = ""
            Dim ParentAttribute As String = ""
            Dim ParentManufacturer As String = ""
            Dim ParentVendorListID As String = ""
            Dim IncludePriceList As Boolean = False
            Dim IncludeAccount As Boolean = True
            Dim PriceListNdx As Int32 = 100
            Dim ItemRet As qbposfc4.IItemInventoryRet = oJunk
            Dim ItemIDNO As Object = Nothing
            Dim ItemType As qbposfc4.ENItemType = Nothing
            Dim CharMsg As String = ""
            Dim ItemCollection As Collection = Nothing
            Dim IncludeMatrix As Boolean = False
            Dim IncludeSpecial As Boolean = False
            Dim PriceScheme As Int32 = -9999
            Dim GetVariation As Boolean = False
            Dim LookupFullName As String = ""
            Dim RCode As Integer = 0
            Dim QuantityOperator As qbposfc4.ENMatchNumericCriterion = qbposfc4.ENMatchNumericCriterion.mncEqualTo
            Dim ItemNumberFirst As String = ""
            Dim ItemNumberLast As String = ""
            Dim RecType As Int32 = -4
            Dim ChangeSince As String = ""
            Dim ChangeBefore As String = ""
            Dim Qty As String = "0"
            Dim ItemFullName As String = ""
            Dim xUpdateQty As String = ""
            Dim ArQty As String = ""
            Dim Msg1 As String = ""
            Dim Msg2 As String = ""
            Dim Msg3 As String = ""
            Dim ForWhat As String = ""
            Dim Flds As String = ""
            Dim ConfirmOnFirstMatchOnly As Boolean = False
            Dim ItemRetAR As Dictionary(Of String, qbposfc4.IItemInventoryRet) = Nothing
            Dim ActSummary As String = ""

            ' Searches for the parent item. False means it was not found, so it must be created
            ' before this child.
            retn = QBPOSItemQuerySub(Level, ParentItemName, ParentUPC, ParentDesc1, ParentDesc2, ParentPrice, ParentCost, ParentTaxCode, ParentAccount, ParentALU, ParentSize, ParentAttribute, ParentManufacturer, ParentVendorListID, IncludePriceList, IncludeAccount, PriceListNdx, ItemRet, ItemIDNO, ItemType, CharMsg, ItemCollection, IncludeMatrix, IncludeSpecial, PriceScheme, GetVariation, LookupFullName, RCode, QuantityOperator, ItemNumberFirst, ItemNumberLast, RecType, ChangeSince, ChangeBefore,
                           Qty, ItemFullName, xUpdateQty, ArQty, Msg1, Msg2, Msg3, ForWhat, Flds, ConfirmOnFirstMatchOnly, ItemRetAR, ActSummary)

            ' ItemRet started from oJunk and is written back, so the query result carries over to
            ' the next call.
            oJunk = ItemRet
            If retn = False Then 'Not found - great
                'add parent
                'POS001100 update desc1, Department, pname
                tmpPrice = pPrice
                ' Non-zero price text is reformatted, so "12.5" is passed as Format(12.5,
                ' FormatAmt), while empty or zero text is passed unchanged.
                D = Val(tmpPrice)
                If tmpPrice <> "" AndAlso D <> 0 Then tmpPrice = Format(D, FormatAmt)
                ' The parent gets the same type, department, descriptions, price, accounts, tax,
                ' cost, vendor and manufacturer, but no UPC, ALU, size or attribute. Its own
                ' parent path recurses in turn. If it fails, the child is not added and the level
                ' is -43.
                If QBPOSItemInventoryAddSub(Parent, pType, pDeptListID, , pDesc1, pDesc2, tmpPrice, pAccnt, pAccntCOGS, pAccntAsset, pTax, pCost,
                                            , , , , pVendorListID, pManufacturer, pOutReason) = False Then
                    ndxx = -43
                    GoTo L1
                End If
                UseName = Trim(ParentAR(ndxy - 1)) 'ok...get the parent...continue
            End If
        ElseIf ndxy = 0 Then
            UseName = Trim(ParentAR(ndxy))
        End If

        ' Whatever branch ran, the item actually requested is the last path segment.
        UseName = HoldName

        ' This reset comes after any recursive parent add has finished with the shared request
        ' set, so the child's fields are built fresh.
        RequestMsgSetI.ClearRequests()
        'Specify how transaction-level errors should be treated
        RequestMsgSetI.Attributes.OnError = qbposfc4.ENRqOnError.roeStop
        ' Add an ItemInventoryAdd request to msgset request
        ItemInventoryAdd = RequestMsgSetI.AppendItemInventoryAddRq

        'Create a Request based on Item Type
        ItemInventoryAdd.ItemType.SetValue(pType)

        'POS001150
        lookupFlds = New String(9) {}
        ParentNdx = -1111
        LookUPDescName = QBPOSGetItemLookUPValue(Nothing, ParentNdx)
        lookupFlds(ParentNdx) = NextParent

        QBPOSSetVal(ItemInventoryAdd.Manufacturer, pManufacturer, , , , , True)
        QBPOSSetVal(ItemInventoryAdd.ALU, pALU, , , , , True)
        QBPOSSetVal(ItemInventoryAdd.UPC, pUPC, , , , , True)
        ' Desc1 and Desc2 also pass the placeholder arrays and counters that the
        ' description-length option reads below.
        QBPOSSetVal(ItemInventoryAdd.Desc1, Desc1, , , QBPOSXMLDesc1AR, QBPOSXMLDesc1Ndx, True)
        QBPOSSetVal(ItemInventoryAdd.Desc2, Desc2, , QBPOSXMLDesc2Con, QBPOSXMLDesc2AR, QBPOSXMLDesc2Ndx, True)
        QBPOSSetVal(ItemInventoryAdd.Size, pSize, , , , , True)
        QBPOSSetVal(ItemInventoryAdd.Attribute, pAttribute, , , , , True)
        tmpPrice = pPrice
        D = Val(tmpPrice)
        If tmpPrice <> "" AndAlso D <> 0 Then tmpPrice = Format(D, FormatAmt)

        QBPOSSetVal(ItemInventoryAdd.Price1, tmpPrice, , , , , True)
        ' Cost is always sent with two decimals, so empty text becomes "0.00", unlike price, which
        ' may stay empty.
        tmpCost = Format(Val(pCost), "0.00")

        QBPOSSetVal(ItemInventoryAdd.OrderCost, tmpCost, , , , , True)

        QBPOSSetVal(ItemInventoryAdd.TaxCode, pTax, , , , , True)

        QBPOSSetVal(ItemInventoryAdd.VendorListID, pVendorListID, , , , , True)
        ' The name field is set from pName as passed, not from the leaf segment alone; failure
        ' ends the call with level -44.
        If Not QBPOSSetLookUPName(ItemInventoryAdd, pName) Then
            ndxx = -44
            GoTo L1
        End If

        QBPOSSetVal(ItemInventoryAdd.DepartmentListID, pDeptListID, , , , , True)

        ' Serializes the request and swaps each "<Desc1>%desc1NN%" placeholder for the stored
        ' text, replacing only the first occurrence, then sends the edited XML string instead of
        ' the request object. Example: i = 3 searches for "<Desc1>%desc103%".
        If frmSpecial.chkPOSXMLDescLenFix.Checked Then
            t = RequestMsgSetI.ToXMLString()
            If MyTesting Then Debug.Print(t)
            Dim search As String = ""
            Dim repl As String = ""
            For i = 0 To QBPOSXMLDesc1Ndx - 1
                search = "<Desc1>" + "%desc1" + Format(i, "00") + "%"
                repl = "<Desc1>" + QBPOSXMLDesc1AR(i)
                t = Replace(t, search, repl, 1, 1)
            Next
            For i = 0 To QBPOSXMLDesc2Ndx - 1
                search = "<Desc2>" + "%desc2" + Format(i, "00") + "%"
                repl = "<Desc2>" + QBPOSXMLDesc2AR(i)
                t = Replace(t, search, repl, 1, 1)
            Next
            fnDebug("QBPOSTrace Request " + vbTab & t, 39)
            ResponseMsgSetI = QBPOSSessionManager.DoRequestsFromXMLString(t)

        Else
            fnDebug("QBPOSTrace Request " + vbTab & RequestMsgSetI.ToXMLString(), 39)
            ResponseMsgSetI = QBPOSSessionManager.DoRequests(RequestMsgSetI)
        End If

        ' Only one request was appended, so the first response is the only one.
        Response = ResponseMsgSetI.ResponseList.GetAt(0)

        fnDebug("QBPOSTrace Response " + vbTab & Response.StatusCode & " " & Response.StatusMessage, 39)

        Msg = Response.Type.GetAsString() + " Status: Code = " + _
                CStr(Response.StatusCode) + ", " + _
                "Message = " + Response.StatusMessage + ", " & _
                "Severity = " + Response.StatusSeverity + vbCrLf

        ' Cleared before the status is read, so a failed add leaves ListID empty; EditSequence is
        ' not filled even on success.
        ItemInventoryRet = Nothing
        ListID = ""
        EditSequence = ""

        StatusCode = Response.StatusCode
        StatusMessage = Response.StatusMessage


        If Response.StatusCode = 0 Or (DoingQBOE And Response.StatusCode = qbErrIgnore) Then
            'status = 0 is "SUCCESS"
            ItemInventoryRet = Response.Detail
            ListID = ItemInventoryRet.ListID.GetValue()
            QBPOSItemInventoryAddSub = True
        Else
            'Any other status code means we have an error.  We're going to create 
            'an error message for the user, and we're going to log this error. 
            If InStr(UCase(Msg), "ALREADY IN USE") > 0 Then
                ' A name already in use, code 3100, ends the call without the error dialog at
                ' level -55 and returns False.
                If Response.StatusCode = 3100 Then 'name already in use
                    ndxx = -55 'set so the caller has ability to handle as the name can be changed***
                    GoTo L1
                End If
            End If

            ' If the operator picks Cancel, retB becomes 2, and the exit below skips the logging
            ' at L1 but restores the level first.
            DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ")

            If retB = 2 Then
                frmMain.lblMsg.Text = "Operation Stopped (050107)"
                frmMain.SetCtls(True)
                ndxx = EntryLevel
                Exit Function
            End If

            ' Failures log the status message plus the full response and request XML at debug
            ' level 5.
            fnDebug(Msg, 5, , , True)
            fnDebug("ResponseXML " & ResponseMsgSetI.ToXMLString(), 5, , , True)
            fnDebug("RequestXML " & RequestMsgSetI.ToXMLString(), 5, , , True)

        End If

L1:
        fnDebug("ItemInventory AddSub Exit " & QBPOSItemInventoryAddSub & " " & pOutReason & " level=" & ndxx, 5)
        ' Restores the level held on entry, so the next call, including a caller resuming after
        ' recursion, sees the depth as before.
        ndxx = EntryLevel
        Exit Function

L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Item Inventory Add Sub Err=" & Ern & " " & Erd

        ' Adds the item name to the message for this error number before the generic report. In
        ' testing, Stop and Resume retry the failing statement under the debugger.
        If Ern = -2147220480 Then 'this has occured when the vendor is inactive...
            If MyTesting Then
                Stop
                Resume
            End If
            Msg = "Error in trying to add the item " + pName + vbCrLf & Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & InCntWorkingOn & vbTab &
                         pName & vbTab & Msg, "Click YES to continue, NO to terminate",
                                  MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        ' This error number resumes at the statement after the one that failed, skipping only that
        ' statement.
        If Ern = -2147220725 Then
            Resume Next
        End If

        Msg = "Unable to complete Item Inventory Add " & vbCrLf & Msg

        DoErrorsNoReturnStd(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ")
        If retB = 2 Then
            frmMain.lblMsg.Text = "Operation aborted (IIA38)"
        End If

        ' Every other error ends through the normal exit at L1, so the level is still logged and
        ' restored, and the result stays False unless success was already set.
        Resume L1
    End Function


End Module
