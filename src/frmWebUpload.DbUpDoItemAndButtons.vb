Option Strict Off
Option Explicit On
Imports Interop.qbposfc4

Partial Public Class frmWebUpload
    Inherits System.Windows.Forms.Form

    '*** make these Public

    ''' <summary>
    ''' Records one changed inventory item into the parallel ItemChanged arrays at the next free
    ''' slot. It first links the item to the item arrays and, if needed, to the vendor arrays. It
    ''' returns True when the item was recorded, was a duplicate or was not an inventory item. It
    ''' returns False on stop, failed add or error. When pUpdateItemNdx is True, ThisItemNdx
    ''' receives the resolved item index on every path that reaches GetOut.
    ''' </summary>
    Public Function DBUpDoItem(pItemInventoryRet As IItemInventoryRet, Optional pSign As Integer = 1, Optional pIgnoreLU As Boolean = False,
                               Optional ByVal pItemNdx As Integer = -5,
                               Optional pUpdateItemNdx As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean
        Dim il As Integer
        Dim xSign As Integer

        Dim xItemVendorNdx As Integer

        Dim MemoStr As String
        Dim MemoStr2 As String

        Dim ThisXFN As String
        Dim ThisListID As String

        Dim xLookUpNdx As Integer = -33
        Dim ii As Integer = -334
        Dim jj As Integer

        ' Starts as the current ThisItemNdx. A non-negative pItemNdx overrides it. This value is
        ' what duplicates and non-inventory items hand back through GetOut.
        Dim xItemNdx As Integer = ThisItemNdx

        On Error GoTo ErrorHandler

        retB = 0

        pOutReason = ""

        If pItemNdx > -1 Then
            xItemNdx = pItemNdx
        End If

        xSign = pSign

        WhereAT = "DB Up Do Line Entered "
        If Not pItemInventoryRet Is Nothing Then
            If pItemInventoryRet.ItemType.GetValue() = ENItemType.itInventory Then
                ThisXFN = QBPOSGetItemLookUPValue(pItemInventoryRet, xLookUpNdx)
                ThisListID = pItemInventoryRet.ListID.GetValue

                QBPOSGetVal(pItemInventoryRet.Desc1, MemoStr, False, False)

                ' IndexOf gives a start point so a known ListID is matched on the first pass. When
                ' the ID is absent, the scan runs from 0 to ItemChangedNdx - 1 and ends with ii
                ' equal to ItemChangedNdx. That value becomes the new slot, so with 5 recorded
                ' items the new one goes to slot 5.
                il = Array.IndexOf(ItemChangedListIDAR, ThisListID)
                If il < 0 Then
                    il = 0
                End If

                For ii = il To ItemChangedNdx - 1

                    If ThisListID = ItemChangedListIDAR(ii) Then
                        ' An item already recorded in this run is not stored twice. Control skips
                        ' straight to the stop check and the function returns True.
                        GoTo GotItItem
                    End If

                Next

                ' Sentinel meaning "not found in the item arrays". A match by lookup value
                ' replaces it with that array index.
                xItemNdx = -8881
                If ThisXFN <> "" Then
                    il = Array.IndexOf(ItemXFNAR, ThisXFN)
                    If il < 0 Then
                        il = 0
                    End If
                    ' The loop reuses il as its counter. If IndexOf pointed at or past ItemXndx,
                    ' the loop never runs and xItemNdx keeps the sentinel.
                    For il = il To ItemXndx - 1

                        If ThisXFN = ItemXFNAR(il) Then
                            xItemNdx = il
                            Exit For
                        End If
                    Next
                End If

                If xItemNdx < 0 Then
                    ' MemoStr is overwritten here with Size, replacing the Desc1 value read
                    ' earlier. Size and Attribute narrow the second lookup done by GetThisItemNdx.
                    QBPOSGetVal(pItemInventoryRet.Size, MemoStr, False, False)
                    QBPOSGetVal(pItemInventoryRet.Attribute, MemoStr2, False, False)

                    xItemNdx = GetThisItemNdx(ThisXFN, MemoStr, MemoStr2, False, False, Nothing, ThisListID, True, -4L, pOutReason)
                    If xItemNdx < 0 Then
                        ' The item is unknown by lookup value and by name, size and attribute, so
                        ' it is appended to the item arrays and to ItemInventoryUpdateCol. On
                        ' failure the function leaves with False before anything is recorded.
                        ' An item of QBPOS has no cart product ID, whatever an import left in it.
                        TheDBProductID = ""
                        If Not FormMain.AddItemToARandCollection(ThisXFN, pItemInventoryRet, ENItemType.itInventory, -4, pUpdateItemNdx,
                                                                 ItemInventoryUpdateCol, "No", pOutReason) Then
                            GoTo GetOut
                        End If

                        ' The added item's index, which the add left in ThisItemNdx, is logged
                        ' here and later stored in ItemChangedXPtrAR.
                        xItemNdx = ThisItemNdx
                        WhereAT = "DBu, Add Item To AR and Collection complete " & xItemNdx & " id=" & ThisXFN
                    End If
                End If

                Dim MyTestNdx As Short = 0
                MyTestNdx += 1

                ' Every tenth recorded item, including when the count is 0, the label is refreshed
                ' and DoEvents lets a Stop click run. A pending stop returns False through Return,
                ' which skips GetOut, so ThisItemNdx is left unchanged.
                If (ItemChangedNdx Mod 10 = 0) Then
                    MyTestNdx = 0
                    lblMsg.Text = "Getting Items Count=" & ItemChangedNdx & ", id=" & ThisXFN
                    Me.Refresh()
                    System.Windows.Forms.Application.DoEvents()
                    If CommonM.bStop Then
                        CommonM.bStop = False
                        retB = 2
                        lblMsg.Text = "stopped"
                        Return False
                    End If

                End If

                If ii >= 15155 Then
                    jj = jj
                End If

                ' Called before any write at index ii, with the arguments used throughout this
                ' method.
                CheckItemChangedBounds(False, 1000, 1000, -99, False)

                WhereAT = "DBu, Check Item Changed Bounds complete " & ii

                If ItemRetChangedListOf Is Nothing Then
                    ItemRetChangedListOf = New List(Of IItemInventoryRet)
                End If

                ' One entry is added per recorded slot, because duplicates jump past this point.
                ItemRetChangedListOf.Add(pItemInventoryRet)

                ItemChangedNameAR(ii) = ThisXFN

                ItemChangedListIDAR(ii) = pItemInventoryRet.ListID.GetValue()

                QBPOSGetVal(pItemInventoryRet.DepartmentCode, ItemChangedDeptCodeAR(ii), False, False)

                ItemChangedItemNoAR(ii) = pItemInventoryRet.ItemNumber.GetValue()

                QBPOSGetVal(pItemInventoryRet.Desc1, ItemChangedDesc1AR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.Desc2, ItemChangedDesc2AR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.ALU, ItemChangedALUAR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.UPC, ItemChangedUPCAR(ii), False, False)

                MemoStr = Strings.Left(pItemInventoryRet.Type.GetAsString, 1)

                QBPOSGetVal(pItemInventoryRet.QuantityOnHand, ItemChangedQtyOnHandAR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.QuantityOnCustomerOrder, ItemChangedQtyOnSOAR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.QuantityOnOrder, ItemChangedQtyOnPOAR(ii), False, False)

                QBPOSGetVal(pItemInventoryRet.QuantityOnPendingOrder, ItemChangedQtyOnPendingOrderAR(ii), False, False)

                ' Available = on hand - on customer order - on pending order. Quantity on purchase
                ' order is stored but not subtracted. Example: 20 on hand, 3 on customer order and
                ' 2 pending gives 15.
                ItemChangedQtyAvailAR(ii) = ItemChangedQtyOnHandAR(ii) - ItemChangedQtyOnSOAR(ii) - ItemChangedQtyOnPendingOrderAR(ii)

                ' With the box checked, the pending quantity is added back. The example above
                ' becomes 17, which is on hand minus customer orders.
                If FormWebUpload.chkAvaiPlusPOs.Checked = True Then
                    ItemChangedQtyAvailAR(ii) += ItemChangedQtyOnPendingOrderAR(ii)
                End If

                If MyTesting Then

                End If

                QBPOSGetVal(pItemInventoryRet.VendorCode, ItemChangedVendorCodeAR(ii), False, False)

                QBPOSGetVal(pItemInventoryRet.VendorListID, ItemChangedVendorListIDAR(ii), False, False)


                ' The SKU source is picked by the prefix of the company's SKU setting. "Name" uses
                ' the lookup value and "Desc" uses Desc2, not Desc1. An empty or unmatched setting
                ' leaves this slot's SKU as it was.
                If FormQBCompany.cboSKUis.Text <> "" Then
                    MemoStr = FormQBCompany.cboSKUis.Text
                    If MemoStr.StartsWith("ALU") Then
                        ItemChangedSKUAR(ii) = ItemChangedALUAR(ii)
                    ElseIf MemoStr.StartsWith("Number") Then
                        ItemChangedSKUAR(ii) = ItemChangedItemNoAR(ii)
                    ElseIf MemoStr.StartsWith("Name") Then
                        ItemChangedSKUAR(ii) = ItemChangedNameAR(ii)
                    ElseIf MemoStr.StartsWith("Desc") Then
                        ItemChangedSKUAR(ii) = ItemChangedDesc2AR(ii)
                    ElseIf MemoStr.StartsWith("UPC") Then
                        ItemChangedSKUAR(ii) = ItemChangedUPCAR(ii)
                    Else
                        jj = jj
                    End If

                End If


                ' -3 means "no vendor index". It stays so when the item has no vendor ListID.
                xItemVendorNdx = -3

                If ItemChangedVendorListIDAR(ii) <> "" Then

                    '*** see if vendor is already in the AR
                    xItemVendorNdx = GetVendorNdx("", ItemChangedVendorCodeAR(ii), ItemChangedVendorListIDAR(ii), False, False, False, pOutReason)

                    ' An unknown vendor is fetched by ListID only when vendor querying is on.
                    ' Otherwise the company slot is left unfilled.
                    If xItemVendorNdx < 0 AndAlso DoVendorQuery = True Then

                        MemoStr2 = ItemChangedVendorListIDAR(ii)

                        If VendorQuerySub(MemoStr2, VendorRet, VendorCollection, "", "", "", "", "", "", "", Nothing, MemoStr2, False, True, 300, False, pOutReason) Then
                            ' A failed add aborts the whole item only when retB was set to 2. The
                            ' slot has been partly written, but ItemChangedNdx has not advanced,
                            ' so the next item reuses it.
                            If AddVendorToAR(VendorRet, -3, pOutReason) = False Then
                                If retB = 2 Then ''abort all
                                    GoTo GetOut
                                End If
                            Else
                                '' successfull add
                                xItemVendorNdx = VendNdx - 1
                            End If
                            ' Only a freshly added vendor fills the company name here. A vendor
                            ' already found by GetVendorNdx does not set this slot.
                            If xItemVendorNdx > -1 Then ''was successfully added
                                ItemChangedVendorCompanyAR(ii) = VendorCompanyNameAR(VendNdx - 1)
                            End If

                        End If

                    End If
                End If

                If Not pItemInventoryRet.DataExtRetList Is Nothing Then
                    ' Each custom field goes into column jj of this item's row as name, tab,
                    ' value. Example: field "Color" with value "Red" becomes "Color" & vbTab &
                    ' "Red".
                    For jj = 0 To pItemInventoryRet.DataExtRetList.Count - 1
                        DataExtRet = pItemInventoryRet.DataExtRetList.GetAt(jj)
                        DataExtName = DataExtRet.DataExtName.GetValue
                        QBPOSGetVal(DataExtRet.DataExtValue, DataExtValue, False, False)
                        ItemChangedCustomFlds(jj, ii) = DataExtName & vbTab & DataExtValue
                    Next
                End If


                WhereAT = "DBu, half way " & ii

                QBPOSGetVal(pItemInventoryRet.Price1, ItemChangedPriceStrAR(ii), False, False)

                QBPOSGetVal(pItemInventoryRet.Size, ItemChangedSizeAR(ii), False, False)
                QBPOSGetVal(pItemInventoryRet.Attribute, ItemChangedAttrbAR(ii), False, False)

                ' Links this changed-item slot to its entry in the item arrays.
                ItemChangedXPtrAR(ii) = xItemNdx

                ' Commits the slot. Any exit before this line leaves the count unchanged.
                ItemChangedNdx = ii + 1

            End If ''*** item type
        End If

' Reached after recording, for duplicates and for null or non-inventory items. A stop requested
' during DoEvents is honoured here with retB 2 and a False result.
GotItItem:
        If CommonM.bStop Then
            CommonM.bStop = False
            lblMsg.Text = "Stopped"
            retB = 2
            GoTo GetOut
        End If

        DBUpDoItem = True

GetOut:

        ' On every path through GetOut, including failed adds and stops, ThisItemNdx takes
        ' xItemNdx when pUpdateItemNdx is True.
        If pUpdateItemNdx = True Then
            ThisItemNdx = xItemNdx
        End If

        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "DB Upload Do Line Err=" & Ern & " " & Erd
        ' In testing mode the debugger breaks and Resume re-runs the failing statement. Otherwise
        ' the error is reported and the function returns False.
        If CommonM.MyTesting Then System.Diagnostics.Debugger.Break() : Resume
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Return False

    End Function


    ''' <summary>
    ''' retB briefly holds the dialog result. Setting CommonM.bStop only takes effect where the
    ''' upload code polls it, such as the DoEvents points and GotItItem in DBUpDoItem.
    ''' </summary>
    Private Sub cmdStop_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdStop.Click
        retB = MsgBox("Confirm Stop", MsgBoxStyle.YesNo)
        If retB = MsgBoxResult.Yes Then
            fnDebug("frm Web Upload, STOP entered ", 5, False, True, True, False, False, 100000, 10000000L) '' write to file that the stop happened and this is the point the system saw it
            CommonM.bStop = True
        End If
    End Sub

    ''' <summary>
    ''' Breaks into the debugger, then enables the item group box.
    ''' </summary>
    Private Sub cmdTest_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdTest.Click

        System.Diagnostics.Debugger.Break()

        grpItemsAll.Enabled = True

    End Sub

    ''' <summary>
    ''' Uploads only the clicked store. The store index is passed as both the from and to store,
    ''' with 0 minutes backward.
    ''' </summary>
    Private Sub cmdDoUpdateThisStoreItems_Click(eventSender As Object, eventArgs As EventArgs)
        Dim Index As Short = GetCTLIndex(eventSender)
        Dim sVal As Short = 0
        Dim DoErrMsg As String = ""
        ThisStoreNdx = Index


        ' The check runs before SetCtls(False), so controls are untouched when polling blocks the
        ' upload.
        If PollingIsOn Then
            MsgBox("Polling is on and uploading not allow until polling is stopped")
            Exit Sub
        End If


        SetCtls(False)

        If Not DoUpload(False, sVal, ThisStoreNdx, ThisStoreNdx, DoErrMsg) Then
            sVal = sVal
        End If

        SetCtls(True)
    End Sub

    ''' <summary>
    ''' Add run for the clicked store. Both add and update flags are set before DoUpload, and the
    ''' add flags are cleared afterwards. From and to store are both passed as -3, not the clicked
    ''' index.
    ''' </summary>
    Private Sub cmdDoAddThisStoreItems_Click(eventSender As Object, eventArgs As EventArgs)
        Dim Index As Short = GetCTLIndex(eventSender)
        Dim Ndx As Short = Index
        ThisStoreName = lblUpdateChannelItems.Item(Index).Text ''call this before GetCartProfile

        fnDebug("cmd Do Add This Interface Items Entered " & Index & " store=" & frmMain.cboStoreCurrent.Text, 5, False, True, True, False, False, 100000, 10000000L)

        If PollingIsOn Then
            MsgBox("Polling is on and uploading not allow until polling is stopped")
            Exit Sub
        End If

        DoingAddOnlyItems = True
        DoingAddOnlyAny = True

        ThisStoreNdx = Index

        Dim ThisPollMinutes As Integer = -999
        Dim ThisMsg As String = ""

        ' Reads the cart profile for ThisStoreName. That is why the name is set before this call.
        GetCartProfile(ThisPollMinutes, ThisMsg)

        DoingUpdateOnlyAny = True
        DoingUpdateOnlyItems = True

        Dim AddOtListingsToo As Boolean = False

        Dim MinutesBackWard As Integer = 0
        Dim FromStoreNdx As Short = -3
        Dim ToStoreNdx As Short = -3
        Dim MyMsg As String = ""

        If Not DoUpload(AddOtListingsToo, MinutesBackWard, FromStoreNdx, ToStoreNdx, MyMsg) Then
            Ndx = Ndx
        End If

        DoingUpdateOnlyAny = False
        DoingAddOnlyAny = False
        DoingAddOnlyItems = False
        DoingUpdateOnlyItems = True

        SetCtls(True)
    End Sub

    Private Sub cmdUpload_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdUpload.Click
        Dim ItemCount As Integer = 0
        Dim iIdx As Integer = 0
        Dim ofIdx As Integer = 0
        Dim oiIdx As Integer = 0
        Dim ii As Integer = 0
        Dim MyMsg As String = ""

        Dim CustomerNm As String = ""
        Dim SKUItem As String = ""
        Dim SKUMsg As String = ""
        Dim CustNo As String = ""
        Dim ItemNumber As String = ""
        Dim ItemDescr As String = ""


        On Error GoTo ErrorHandler

        Dim TestStr As String = ""

        fnDebug("Cmd Upload Click Entered ", 5, False, True, True, False, False, 100000, 10000000L)

        ' A stop left over from an earlier run is cleared so it cannot abort this one at the first
        ' poll.
        CommonM.bStop = False
        retB = 0

        SetCtls(False)

        ' The auto-active check box of the current store decides whether new items are also added.
        If chkUpdateAutoActiveItems.Item(ThisStoreNdx).Checked = True Then
            DoingAddOnlyItems = True
            DoingAddOnlyAny = True
        Else
            DoingAddOnlyItems = False
            DoingAddOnlyAny = False
        End If

        If DoUpload(False, 0, -3, -3, TestStr) = False Then
            TestStr = "Uploading for Items failed " & TestStr
        Else
            TestStr = "Uploading Complete Items="
        End If
        ' Builds the summary from ItemChangedNdx and the upload counters. Slots 27, 28, 26 and 25
        ' are shown as blocks sent, items sent, succeeded and failed.
        lblMsg.Text = TestStr & Format(ItemChangedNdx, "#,##0") &
            ", Request Blocks Sent=" & Format(TheCountsAR(27), "#,##0") & ", Items Sent=" & Format(TheCountsAR(28), "#,##0") &
            ", Succeeded=" & Format(TheCountsAR(26), "#,##0") & ", Failed=" & Format(TheCountsAR(25), "#,##0")
        lblMsg.Refresh()
        WriteLog("INFO" & vbTab & vbTab & vbTab & lblMsg.Text, False, "", "", "", "", "", "")

        FormMain.lblMsg.Text = lblMsg.Text
        FormMain.lblMsg.Refresh()

GetOut:

        SetCtls(True)

        Exit Sub


' When the error number is 70, the user is asked to release TheFFN. Every answer then resumes at the failing
' statement, and No also calls CloseEnd first. Errors 438 and -2147220725 continue with the next
' statement. In testing mode any other error re-runs the failing statement; otherwise the error
' dialog is shown.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "cmd Upload Err=" & Ern & " " & Erd
        If MyTesting = True Then
            System.Diagnostics.Debugger.Break()
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, vbYesNoCancel)
                If retB = vbCancel Then lblMsg.Text = "Canceled"
                If retB = vbNo Then CloseEnd()
                Resume ''' the beginning again
            Else         ''' some other error
                If Ern = 438 Or Ern = -2147220725 Then Resume Next ' *** just skip for now
                Resume ' *** just skip for now
            End If
        End If
        If Ern = 70 Then
            retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, vbYesNoCancel)
            If retB = vbCancel Then lblMsg.Text = "Canceled"
            If retB = vbNo Then CloseEnd()
            Resume ''' the beginning again
        Else         ''' some other error
            If Ern = 438 Or Ern = -2147220725 Then Resume Next ' *** just skip for now
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = vbCancel Then
            lblMsg.Text = "Canceled (UpCUF00313)"
        End If

    End Sub

    ''' <summary>
    ''' Returns the text of the ItemUpdate command file for the current store's cart, or an empty
    ''' string. The empty string is returned when no file applies, the name is blank, the file is
    ''' missing or an error occurs before the read.
    ''' </summary>
    Public Function GetUploadCmd() As String
        Dim TheCartNo As String = ""

        Dim TheSkuStr As String = ""
        Dim TheDefaultCmd As String = ""

        GetUploadCmd = ""

        On Error GoTo ErrorHandler

        TheDefaultCmd = "SQL"

        ' Cart text ending in {XML} selects the XML command. Text ending in {ODBC} or {File} keeps the
        ' SQL default, and so do the Amazon and PayPal profiles; any other text exits with an empty result.
        If Strings.Right(frmMain.cboCart.Item(ThisStoreNdx).Text, Len("{XML}")) = "{XML}" Then
            TheDefaultCmd = "XML"
        ElseIf Strings.Right(frmMain.cboCart.Item(ThisStoreNdx).Text, Len("{ODBC}")) <> "{ODBC}" AndAlso Strings.Right(frmMain.cboCart.Item(ThisStoreNdx).Text, Len("{File}")) <> "{File}" AndAlso CartProfile <> "Amazon" AndAlso CartProfile <> "PayPal" Then
            Exit Function
        ElseIf CartProfile = "Yahoo" Then
            Exit Function
        End If

        ' GetCmdName picks the file name from the command kind and default type. TheFFN is kept in
        ' the shared field so the error handler can show it.
        TheFN = GetCmdName("ItemUpdate", TheDefaultCmd, TheSkuStr)
        TheFFN = SQLPath & TheFN

        If TheFN <> "" Then
            If My.Computer.FileSystem.FileExists(TheFFN) Then
                Dim fs As New System.IO.FileStream(TheFFN, IO.FileMode.Open, IO.FileAccess.Read)
                Dim sr As New System.IO.StreamReader(fs)


                GetUploadCmd = sr.ReadToEnd()

                ' Closing the StreamReader also closes the FileStream it wraps.
                sr.Close()

                fnDebug("Get Upload Cmd " & GetUploadCmd, 5, False, True, True, False, False, 100000, 10000000L)
            End If
        End If

GetOut:

        Exit Function


' Same recovery pattern as cmdUpload_Click, including the error 70 prompt and the skip for errors
' 438 and -2147220725.
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "cmd Upload Err=" & Ern & " " & Erd
        If MyTesting = True Then
            System.Diagnostics.Debugger.Break()
            If Ern = 70 Then
                retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, vbYesNoCancel)
                If retB = vbCancel Then lblMsg.Text = "Canceled"
                If retB = vbNo Then CloseEnd()
                Resume ''' the beginning again
            Else         ''' some other error
                If Ern = 438 Or Ern = -2147220725 Then Resume Next ' *** just skip for now
                Resume ' *** just skip for now
            End If
        End If
        If Ern = 70 Then
            retB = MsgBox("The file below is locked by another process. Please release the file then hit YES, no to terminate" & vbCrLf & TheFFN, vbYesNoCancel)
            If retB = vbCancel Then lblMsg.Text = "Canceled"
            If retB = vbNo Then CloseEnd()
            Resume ''' the beginning again
        Else         ''' some other error
            If Ern = 438 Or Ern = -2147220725 Then Resume Next ' *** just skip for now
        End If
        DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                   MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = vbCancel Then
            lblMsg.Text = "Canceled (UpCUF00313)"
        End If
    End Function


End Class
