Partial Module aaaBase
    ''' <summary>
    ''' Copies one POS item into the slot ItemXndx of the parallel ItemX arrays and then moves
    ''' ItemXndx on by one. It returns True when the slot is written, or when the item query option
    ''' skips storing. On an error it returns False and ItemXndx stays unchanged.
    ''' </summary>
    Function AddItemToAR(ByRef pItem As String, Optional ByRef pOrItemObjNotUsed As Object = Nothing, Optional ByRef pItemObj As Interop.qbposfc4.IItemInventoryRet = Nothing, Optional ByRef pItemType As Interop.qbposfc4.ENItemType = Nothing, Optional ByRef pAddToORCol As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim C As Integer, D As Integer, B As Integer, E As Integer
        Dim pVendor As String
        Dim ordcost As String
        Dim Custom5 As String, Custom4 As String, Custom3 As String, Custom2 As String, CustomStr As String
        Dim DataExtRetListli As Interop.qbposfc4.IDataExtRet
        On Error GoTo ErrorHandler
        retB = 0
        pOutReason = ""
        ' Bar gets one entry for each item query option button, copied from its Checked state.
        ReDim Bar(frmSettingsBase.optItemQuery.Count)

        For C = 0 To frmSettingsBase.optItemQuery.Count - 1
            Bar(C) = frmSettingsBase.optItemQuery(C).Checked
        Next C
        ' Storing goes ahead only when option 0 is checked. If option 1 is checked instead, the
        ' function returns True without touching the arrays or ItemCollection.
        If Bar(0) = True Then
        ElseIf Bar(1) = True Or Bar(0) = True Then
            AddItemToAR = True
            GoTo ExitDebug
        End If

        ' Keeps ItemCollection at one entry per ALU. A match is removed and pItemObj goes back in
        ' at the same 1-based position; otherwise pItemObj is appended.
        If pAddToORCol Then
            ' When there is no collection yet, CollectionClear is called and pItemObj is not added
            ' on this call.
            If ItemCollection Is Nothing Then
                CollectionClear(ItemCollection)
            Else
                For C = 0 To ItemCollection.Count - 1
                    ItemInventoryRet = ItemCollection.Item(C + 1)
                    ' A missing ALU is ignored and leaves pVendor empty, so that entry can only
                    ' match an empty pItem. Only pItem is upper-cased: "ab12" matches an ALU of
                    ' "AB12" but not "ab12".
                    On Error Resume Next
                    pVendor = ""
                    pVendor = ItemInventoryRet.ALU.GetValue
                    If pVendor = UCase(pItem) Then
                        ItemCollection.Remove(C + 1)
                        On Error GoTo ErrorHandler
                        If C + 1 > ItemCollection.Count Then
                            ItemCollection.Add(pItemObj)
                        Else
                            ItemCollection.Add(pItemObj, , C + 1)
                        End If
                        GoTo Cont1
                    End If
                Next C
                ItemCollection.Add(pItemObj)
            End If
        End If


Cont1:
        CheckItemXBounds(False, 1000, 1000, -99, False)
        Dim AddItemNdx As Integer
        ' Both branches take ItemXndx, so the item always goes into the current end slot.
        If ThisItemNdx > -1 Then
            AddItemNdx = ItemXndx
        Else
            AddItemNdx = ItemXndx
        End If
        ' A missing number or description is ignored here. A failure reading ListID, after the
        ' handler is restored, goes to ErrorHandler and aborts the add.
        On Error Resume Next
        ItemXNoAR(AddItemNdx) = pItemObj.ItemNumber.GetValue
        ItemXNameAR(AddItemNdx) = pItemObj.Desc1.GetValue
        ItemXFNAR(AddItemNdx) = pItemObj.Desc1.GetValue
        On Error GoTo ErrorHandler
        ItemXListIDAR(AddItemNdx) = pItemObj.ListID.GetValue
        ' Takes the type from the item object when there is one, and falls back to the pItemType
        ' argument otherwise.
        If Not IsNothing(pItemObj) Then
            ItemXTypeAR(AddItemNdx) = pItemObj.ItemType.GetValue
        Else
            ItemXTypeAR(AddItemNdx) = pItemType
        End If

        ItemXTypeStrAR(AddItemNdx) = GetItemTypeStringFromOrir(ItemXTypeAR(ItemXndx), ItemXTypeCodeAR(AddItemNdx))
        ' These fields are blanked before the guarded reads. A read that fails under Resume Next
        ' then leaves "" instead of a value from an earlier item that used this slot.
        ItemXDesc1AR(AddItemNdx) = ""
        ItemXPriceAR(AddItemNdx) = ""
        ItemXOrderCostAR(AddItemNdx) = ""
        On Error Resume Next
        pVendor = ""
        ' The calls go through CObj, so they are late-bound. The preferred vendor is tried first
        ' on the item itself, then under ORSalesPurchase.SalesAndPurchase. If either member is
        ' absent, the error is swallowed and pVendor stays "".
        QBPOSGetValFN(CObj(pItemObj).PrefVendorRef, pVendor)
        If pVendor = "" Then
            QBPOSGetValFN(CObj(pItemObj).ORSalesPurchase.SalesAndPurchase.PrefVendorRef, pVendor)
        End If
        On Error GoTo ErrorHandler
        ItemXVendorAR(AddItemNdx) = pVendor
        On Error Resume Next
        ItemXDesc1AR(AddItemNdx) = ""
        ItemXDesc2AR(AddItemNdx) = ""
        ItemXPriceAR(AddItemNdx) = ""
        QBPOSGetVal(pItemObj.Price1, ItemXPriceAR(AddItemNdx), False, True)
        QBPOSGetVal(pItemObj.OrderCost, ItemXOrderCostAR(AddItemNdx), False, True)
        ItemXDesc1AR(AddItemNdx) = pItemObj.Desc1.GetValue
        QBPOSGetVal(pItemObj.Size, ItemXSizeAR(AddItemNdx), False, False)
        QBPOSGetVal(pItemObj.Attribute, ItemXAttributeAR(AddItemNdx), False, False)
        ItemXsalesAndPurchaseAR(AddItemNdx) = True
        On Error GoTo ErrorHandler
        ' Val gives 0 for both "0.00" and "", so a zero or non-numeric cost or price is stored as
        ' "". A value such as "12.50" is kept.
        If Val(ItemXOrderCostAR(AddItemNdx)) = 0 Then
            ItemXOrderCostAR(AddItemNdx) = ""
        End If
        If Val(ItemXPriceAR(AddItemNdx)) = 0 Then
            ItemXPriceAR(AddItemNdx) = ""
        End If
        ItemXDBProdIDAR(AddItemNdx) = TheDBProductID
        ' Quantity on hand, on PO, pending and on customer order are read only for inventory-type
        ' items.
        If pItemObj.ItemType.GetValue = Interop.qbposfc4.ENItemType.itInventory Then
            ItemXQtyOnHandAR(AddItemNdx) = pItemObj.QuantityOnHand.GetValue
            ItemxQtyOnPOAR(AddItemNdx) = pItemObj.QuantityOnOrder.GetValue
            ItemXQtyPendingAR(AddItemNdx) = pItemObj.QuantityOnPendingOrder.GetValue
            ItemXQtyOnCustomerOrderAR(AddItemNdx) = pItemObj.QuantityOnCustomerOrder.GetValue
        End If
        ' Each data extension whose name is listed in CustFld4ItemsAR(0 .. cf4Indx-1) has its
        ' value and name stored in column D of this item's custom-field arrays. The first matching
        ' D wins.
        If Not pItemObj.DataExtRetList Is Nothing Then
            C = pItemObj.DataExtRetList.Count
            For N As Int16 = 0 To pItemObj.DataExtRetList.Count - 1
                DataExtRetListli = pItemObj.DataExtRetList.GetAt(N)
                DataExtName = DataExtRetListli.DataExtName.GetValue
                QBPOSGetVal(DataExtRetListli.DataExtValue, DataExtValue, False, False)
                ' The outer C loop repeats the same name match once for each custom-field combo
                ' entry, so the same column is written each time.
                For C = 0 To UBound(CustomFldNames4ItemsCboAR) - 1
                    For D = 0 To cf4Indx - 1
                        If CustFld4ItemsAR(D) = DataExtName Then
                            ItemXCustomFldValuesAR(D, AddItemNdx) = DataExtValue
                            ItemXCustomFldNamesAR(D, AddItemNdx) = DataExtName
                            Exit For
                        End If
                    Next D
                Next C
            Next N
        End If

' ThisItemNdx records the slot just written, and ItemXndx moves past it so the next call uses a
' fresh slot. The error path resumes at ExitDebug and skips both steps.
ExitHandler:
        ThisItemNdx = AddItemNdx
        ItemXndx += 1
        AddItemToAR = True
ExitDebug:
        fnDebug("Add Items to AR exit " & AddItemToAR & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        pOutReason = "Add Item to AR err=" & Ern & " " & Erd & " " & WhereAT
        ' In test mode the debugger stops and Resume re-runs the failing statement.
        If MyTesting = True Then Debugger.Break() : Resume
        pOutReason = "Error occurred attempting to add an item" & vbNewLine & pOutReason
        DoErrorsNoReturnStd(pOutReason, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


        Resume ExitDebug
    End Function
    ''' <summary>
    ''' Loads the current store's reset script into SQLReset as a single line. It returns True only
    ''' when the file was found and read.
    ''' </summary>
    Public Function GetResetSQLRecords() As Boolean
        Dim C As Short, D As Short, B As Short, E As Short, iCnt As Short
        Dim s As String, ss As String, sss As String
        On Error GoTo ErrorHandler
        With frmWebDownLoad
            SQLReset = ""
            ' For thisPV below 7, the function returns False and SQLReset stays empty.
            If thisPV < 7 Then Exit Function
            s = .txtResetSQLFile(ThisStoreNdx).Text
            ' A name with no backslash is treated as a bare file name and placed under SQLPath.
            ' "reset.sql" becomes SQLPath & "reset.sql", while "C:\sql\reset.sql" is used as it
            ' stands.
            sAR = Split(s, "\")
            sarCnt = UBound(sAR)
            If sarCnt = 0 Then s = SQLPath & s
            If My.Computer.FileSystem.FileExists(s) Then
                ' File number 1 is fixed here, unlike the FreeFile numbers used in
                ' GetSQLRecordsOther.
                FileOpen(1, s, OpenMode.Input)
                Do While Not EOF(1)
                    s = LineInput(1)
                    SQLReset &= s & vbNewLine
                Loop
                FileClose(1)
                ' Each CR and LF becomes a space, so "UPDATE t" + vbCrLf + "SET x=1" turns into
                ' "UPDATE t  SET x=1".
                SQLReset = Replace(Replace(SQLReset, vbLf, " ", 1), vbCr, " ", 1)
            Else
                Msg = "Reset SQL File (" & s & ") missing  " & vbNewLine
                DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Hit Yes to continue and not reset, No to terminate, Cancel to cancel operation", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                ' Hiding and showing the form brings it back to the front after the message box.
                .Hide()
                .Show()
                ' The value 2 is MsgBoxResult.Cancel. Cancel returns False with a status message,
                ' and the other answers return False after focusing the file box.
                If retB = MsgBoxResult.Cancel Then
                    frmWebDownLoad.lblMsg.Text = "Operation Canceled (GRSR1618)"
                    Exit Function
                End If
                .txtResetSQLFile(ThisStoreNdx).Focus()
                Exit Function
            End If

            GetResetSQLRecords = True
        End With
CleanReturn:
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get SQL Records Err=" & Ern & " " & Erd
        If MyTesting = True Then Debugger.Break() : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume CleanReturn
    End Function
    ''' <summary>
    ''' Reads up to four per-store scripts: transaction OK, transaction error, file OK and file
    ''' error. Each is read only when its checkbox is ticked, and split on ";" into its array. The
    ''' first missing file stops the run with False and pOutReason set. Scripts loaded before it
    ''' keep their new values, and later ones keep their old ones.
    ''' </summary>
    Public Function GetSQLRecordsOther(Optional ByRef pOutReason As String = "") As Boolean
        Dim C As Short, D As Short, B As Short, E As Short, iCnt As Short

        On Error GoTo ErrorHandler
        pOutReason = ""
        Dim aSQL As Short
        Dim fFN As String, ss As String, sss As String
        With frmWebDownLoad
            aSQL = FreeFile()
            If .chkSQLTransOK(ThisStoreNdx).Checked Then
                fFN = .txtTrnsOKSQLStringFFN(ThisStoreNdx).Text
                fnDebug("Get SQL Records Other TOK=" & fFN, 5, False, True, True, False, False, 100000, 10000000L)
                sAR = Split(fFN, "\")
                sarCnt = UBound(sAR)
                If sarCnt = 0 Then fFN = SQLPath & fFN
                If My.Computer.FileSystem.FileExists(fFN) Then
                    ' Any file still open on this number is closed before the script is opened.
                    FileClose(aSQL)
                    FileOpen(aSQL, fFN, OpenMode.Input)
                    SQLStringTransOK = ""
                    Do While Not EOF(aSQL)
                        fFN = LineInput(aSQL)
                        SQLStringTransOK &= fFN & vbNewLine
                    Loop
                    FileClose(aSQL)
                    ' This script is split as read, without SQLReplacements.
                    SQLStringTransOKAR = Split(SQLStringTransOK, ";")
                Else
                    Msg = "SQL File (" & fFN & ") missing  " & vbNewLine
                    pOutReason = Msg
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Hit Yes to continue without the file, No to terminate, Cancel to cancel operation", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    .Hide()
                    .Show()
                    ' Cancel and the other answers both end the function with False. Cancel just
                    ' skips focusing the file box.
                    If retB = MsgBoxResult.Cancel Then GoTo CleanReturn
                    .txtTrnsOKSQLStringFFN(ThisStoreNdx).Focus()
                    GoTo CleanReturn
                End If

            Else

            End If

            aSQL = FreeFile()

            If .chkSQLTransErr(ThisStoreNdx).Checked Then
                fFN = .txtTrnsErrQLStringFFN(ThisStoreNdx).Text
                sAR = Split(fFN, "\")
                sarCnt = UBound(sAR)
                If sarCnt = 0 Then fFN = SQLPath & fFN
                If My.Computer.FileSystem.FileExists(fFN) Then
                    FileOpen(aSQL, fFN, OpenMode.Input)
                    SQLStringTransErr = ""
                    Do While Not EOF(aSQL)
                        fFN = LineInput(aSQL)
                        SQLStringTransErr &= fFN & vbNewLine
                    Loop
                    FileClose(aSQL)
                    'now do replacements
                    SQLStringTransErr = SQLReplacements(SQLStringTransErr, Nothing)
                    'work it
                    SQLStringTransErrAR = Split(SQLStringTransErr, ";")
                Else
                    Msg = "SQL File (" & fFN & ") missing  " & vbNewLine
                    pOutReason = Msg
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    .Show()
                    .txtTrnsErrQLStringFFN(ThisStoreNdx).Focus()
                    FileClose(aSQL)
                    GoTo CleanReturn
                End If

            Else

            End If

            ' Each script takes a fresh FreeFile number after the previous file was closed.
            aSQL = FreeFile()
            If .chkSQLFileOK(ThisStoreNdx).Checked Then
                fFN = .txtFileOKSQLStringFFN(ThisStoreNdx).Text
                sAR = Split(fFN, "\")
                sarCnt = UBound(sAR)
                If sarCnt = 0 Then fFN = SQLPath & fFN
                If My.Computer.FileSystem.FileExists(fFN) Then
                    FileOpen(aSQL, fFN, OpenMode.Input)

                    SQLStringFileOK = ""
                    Do While Not EOF(aSQL)
                        fFN = LineInput(aSQL)
                        SQLStringFileOK &= fFN & vbNewLine
                    Loop
                    FileClose(aSQL)
                    'now do replacements
                    SQLStringFileOK = SQLReplacements(SQLStringFileOK, Nothing)
                    'work it
                    SQLStringFileOKAR = Split(SQLStringFileOK, ";")
                Else
                    Msg = "SQL File (" & fFN & ") missing "
                    pOutReason = Msg
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    .Show()
                    .txtFileOKSQLStringFFN(ThisStoreNdx).Focus()
                    FileClose(aSQL)
                    GoTo CleanReturn
                End If
            Else

            End If
            aSQL = FreeFile()
            If .chkSQLFIleErr(ThisStoreNdx).Checked Then
                fFN = .txtFileERRSQLStringFFN(ThisStoreNdx).Text
                sAR = Split(fFN, "\")
                sarCnt = UBound(sAR)
                If sarCnt = 0 Then fFN = SQLPath & fFN
                If My.Computer.FileSystem.FileExists(fFN) Then
                    FileOpen(aSQL, fFN, OpenMode.Input)

                    SQLStringFileErr = ""
                    Do While Not EOF(aSQL)
                        fFN = LineInput(aSQL)
                        SQLStringFileErr &= fFN & vbNewLine
                    Loop
                    FileClose(aSQL)
                    'now do replacements
                    SQLStringFileErr = Replace(SQLStringFileErr, "%dbprefix%", DBNamePrefix, 1)
                    'work it
                    SQLStringFileErrAR = Split(SQLStringFileErr, ";")
                Else
                    Msg = "SQL File (" & fFN & ") missing  "
                    pOutReason = Msg
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    .Show()
                    .txtFileERRSQLStringFFN(ThisStoreNdx).Focus()
                    FileClose(aSQL)
                    GoTo CleanReturn
                End If

            Else

            End If
            ' True is reached only when every ticked script was found and read.
            GetSQLRecordsOther = True
        End With

CleanReturn:


        Dim Sout As String, QSQL As String
        Sout = ""
        QSQL = ""
        ' The close is guarded because the file is usually already closed, or was never opened
        ' when no box was ticked.
        On Error Resume Next
        FileClose(aSQL)

        On Error GoTo ErrorHandler
        fnDebug("Get SQL Records Other Exit " & GetSQLRecordsOther & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get SQL Records Err=" & Ern & " " & Erd
        If MyTesting = True Then Debugger.Break() : Resume
        ' The open script file is closed before the message box, so the handle is not held while
        ' the user decides.
        If aSQL > 0 Then FileClose(aSQL)
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Cancel on an error writes a status message to the main form. The function still returns
        ' False through CleanReturn.
        If retB = MsgBoxResult.Cancel Then frmMain.lblMsg.Text = "Operation Canceled (GSR 2323)"
        Resume CleanReturn
    End Function
End Module
