Imports MSXML2

Partial Module awsChannelAdvisorsStuff

    Public Function GetCAInventoryData(ByRef pFFN As String, Optional ByRef pOutReason As String = "") As Boolean
        Dim SKUsAlreadyReadInThisFile As Integer
        Dim SKUFNum As Integer
        Dim WriteCnt As Integer
        Dim CATMPFileFNum As Short
        Dim CustomPropertyARCnt As Short
        Dim ValueNew As String
        Dim ValueChar As String
        Dim bGotInvData As Boolean
        Dim RecPtr As Integer
        Dim xmlItemNode, xmlChildNode, xmlRootNode As MSXML2.IXMLDOMNode
        Dim tfile As Scripting.TextStream
        Dim ndx As Integer
        Dim NewSize As Integer
        Dim SKUsInThisFileAR() As String
        Dim AllLines() As String
        Dim AllLinesHeaderAR() As String
        Dim GetFieldCnt, SKUidx, NewRecCount, CheckSKUListCnt, NewPgCnt As Integer
        Dim PgCntStr As String
        Dim xmlDoc, xmlDocCopy, xmlDocHold, xmlDocVariants, xmlDocImages As MSXML2.DOMDocument40
        Dim xmlDocParse As New MSXML2.DOMDocument40
        xmlDocParse.async = False
        Dim xmlDocItems As New MSXML2.DOMDocument40
        xmlDocItems.async = False
        Dim xmlDocAttr As New MSXML2.DOMDocument40
        xmlDocAttr.async = False
        Dim xmlDocPrices As New MSXML2.DOMDocument40
        xmlDocPrices.async = False
        Dim xmlDocSpare As New MSXML2.DOMDocument40
        xmlDocSpare.async = False
        xmlDoc = New MSXML2.DOMDocument40
        xmlDoc.async = False
        xmlDocCopy = New MSXML2.DOMDocument40
        xmlDocCopy.async = False
        xmlDocHold = New MSXML2.DOMDocument40
        xmlDocHold.async = False
        xmlDocVariants = New MSXML2.DOMDocument40
        xmlDocVariants.async = False
        xmlDocImages = New MSXML2.DOMDocument40
        xmlDocImages.async = False

        On Error Resume Next
        CommonM.retB = 0
        pOutReason = ""
        CommonM.fnDebug("Get CA Inventory Data Entered ", 5, False, True, True, False, False, 100000, 10000000L)
        ' Reading UBound of an undimensioned SKUsAllAR raises an error, and under Resume Next
        ' that error is only recorded in Ern/Erd.
        ndx = UBound(SKUsAllAR)
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description

        On Error GoTo errHand
        If CApswd = "" Then
            ChannelAdvisorHouseKeeper(-4, Nothing)
        End If
        ' The account code is decoded from the current store's auth code text on every call.
        CAAccnt = CommonM.GetAuthCode(aaaBase.FormStores.txtAuthCode(aaaBase.ThisStoreNdx).Text, -2, -4, "")

        ' With product info turned off, globally or by store option 14, the call counts as a
        ' success and the file is left untouched.
        If aaaBase.FormCartDefaults.chkChannelAdvisorDoNotGetProductInfo.Checked = True OrElse aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(14) Then
            GetCAInventoryData = True
            GoTo PgOut
        End If

        My.Forms.frmWebDownLoad.lblMsg.Text = "Getting Product Information "
        My.Forms.frmWebDownLoad.lblMsg.Refresh()
        aaaBase.FormMain.lblMsg.Text = My.Forms.frmWebDownLoad.lblMsg.Text
        aaaBase.FormMain.lblMsg.Refresh()

        ndx = QBIndStoreNdx
        ReDim SKUsInThisFileAR(ndx)
        ' A missing file is logged and the function returns False, since the result is only
        ' set True further down.
        If Not My.Computer.FileSystem.FileExists(pFFN) Then
            CommonM.Msg = "Get CA Inventory Data - missing or file not found " & pFFN
            ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "ERROR" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
            GoTo PgOut
        End If

        tfile = CommonM.SysFileObj.GetFile(pFFN).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
        AllLines = Split(tfile.ReadAll, x)
        tfile.Close()
        tfile = Nothing

        SKUidx = UBound(AllLines)

        '----- lets figure out which is the sku field in this file ----
        AllLinesHeaderAR = Split(AllLines(0), vbTab)
        GetFieldCnt = UBound(AllLinesHeaderAR)
        SKUFNum = -1

        For ndx = 0 To GetFieldCnt
            ' The first header ending in SKU, in any case, is taken as the SKU column; for
            ' example, a header of Name, Qty, ItemSku gives SKUFNum = 2.
            If UCase(Right(AllLinesHeaderAR(ndx), 3)) = "SKU" Then
                SKUFNum = ndx
                Exit For
            End If
        Next

        ' SKUFNum keeps -1 when no header matches, so a missing SKU column is rejected.
        If SKUFNum < 0 Then
            pOutReason = "CA SKU field is missing " & pFFN
            ErrorLogHandling.DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)
            GoTo PgOut
        End If
        CommonM.fnDebug("Get CA Inventory Data Cnt=" & CStr(SKUidx), 5, False, True, True, False, False, 100000, 10000000L)
        ' Fills SKUsInThisFileAR and returns the number of SKUs added in
        ' SKUsAlreadyReadInThisFile, which then serves as the count for every later step.
        GetCAInventoryDataPutSKUsInArrays(RecPtr, SKUidx, SKUFNum, SKUsAlreadyReadInThisFile, AllLines, SKUsInThisFileAR, pOutReason)

        NewPgCnt = 100

        ' Example: 50 SKUs with data arrays of length 201 gives NewSize 251, so both data
        ' arrays get an upper bound of 251.
        NewSize = SKUsAlreadyReadInThisFile + SKUsAttributeDataAR.GetLength(1)
        ' Trims the list to upper bound = count, leaving one spare slot past the last SKU.
        ReDim Preserve SKUsInThisFileAR(SKUsAlreadyReadInThisFile)
        ReDim Preserve SKUsProductDataAR(SKUsProductDataAR.GetLength(0) - 1, NewSize)
        ReDim Preserve SKUsAttributeDataAR(SKUsAttributeDataAR.GetLength(0) - 1, NewSize)
        My.Forms.frmWebDownLoad.lblMsg.Text = "Verifing SKUs for Product Information for " & Microsoft.VisualBasic.Compatibility.VB6.Support.Format(SKUsAlreadyReadInThisFile, "#,###")

        NewRecCount = 0
        CheckSKUListCnt = 0

        ' The SKU check runs when option 1 is chosen, or when option 0 is chosen with store
        ' option 15 set and option 2 not chosen.
        If aaaBase.FormCartDefaults.optSKUCheck(1).Checked = True OrElse (aaaBase.FormCartDefaults.optSKUCheck(0).Checked = True AndAlso
            aaaBase.FormStoresAdvanced.lstOptsStore(aaaBase.ThisStoreNdx).GetItemChecked(15) = True AndAlso aaaBase.FormCartDefaults.optSKUCheck(2).Checked = False) Then

            '---- see if the ca skus match the qb sku's ----
            If CACheckSKUsInList(SKUsAlreadyReadInThisFile, SKUsInThisFileAR, NewPgCnt, CheckSKUListCnt, NewRecCount, "") = False Then
                ' Only a retB of 2 from the check stops the run; any other failure carries on
                ' to the fetch.
                If CommonM.retB = 2 Then
                    pOutReason = "Canccel "
                    GoTo PgOut
                End If
            End If
        End If

        ' Set to zero again before being handed to the fetch step, so the counts from the
        ' check are not carried over.
        CheckSKUListCnt = 0

        aaaBase.FormWebDownload.lblMsg.Text = "Getting Product Information for " & Format(SKUsAlreadyReadInThisFile, "#,###") & " items"
        aaaBase.FormWebDownload.lblMsg.Refresh()
        aaaBase.FormMain.lblMsg.Text = aaaBase.FormWebDownload.lblMsg.Text
        aaaBase.FormMain.lblMsg.Refresh()

        XMLRequest = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> " &
            "<soapenv:Header>  " & vbCrLf &
            "<web:APICredentials>  " & vbCrLf &
            "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf &
            "</soapenv:Header>" & vbCrLf &
            "<soapenv:Body><web:GetInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:skuList><web:string>%skulist%</web:string></web:skuList></web:GetInventoryItemList></soapenv:Body></soapenv:Envelope>"

        ' The page size defaults to 100 SKUs per request unless the store's limit text
        ' overrides it.
        PgCntStr = CStr(NewPgCnt)

        CommonM.sAR = Split(My.Forms.frmWebDownLoad.txtLimitRecords(aaaBase.ThisStoreNdx).Text, ";")
        CommonM.sarCnt = UBound(CommonM.sAR)
        ' The second ;-separated field of the limit text is the page size; for example,
        ' "x;250" gives 250, while "x;0" or a non-numeric value keeps 100.
        If CommonM.sarCnt >= 1 Then PgCntStr = CommonM.sAR(1)

        If IsNumeric(PgCntStr) Then
            ndx = CInt(Val(PgCntStr))
            If ndx > 0 Then NewPgCnt = ndx
        End If

        ' Fetching and writing happen only when at least one SKU was recorded for this file.
        If SKUsAlreadyReadInThisFile <> 0 Then
            GetCAInventoryDataGetAll(NewRecCount, CheckSKUListCnt, SKUsAlreadyReadInThisFile, SKUsInThisFileAR, NewPgCnt, bGotInvData, xmlDoc, xmlDocParse, xmlDocItems, xmlDocAttr, xmlDocPrices, xmlRootNode, xmlItemNode, xmlChildNode, pOutReason)

            GetCAInventoryDataPutInDataThenWrite(WriteCnt, pFFN, CATMPFileFNum, AllLines, RecPtr, SKUidx, SKUFNum, ValueNew, ValueChar, CustomPropertyARCnt, SKUsInThisFileAR, SKUsAlreadyReadInThisFile, pOutReason)
        End If

        '---- 20.03.16 in case a file is open but is not finished ----
        If CATMPFileFNum > 0 Then
            FileClose(CATMPFileFNum)
            CATMPFileFNum = -4
            If pFFN <> "" Then
                If My.Computer.FileSystem.FileExists(pFFN & ".bak") Then
                    Kill(pFFN & ".bak")
                End If
                CommonM.SysFileObj.MoveFile(pFFN, pFFN & ".bak")
                CommonM.SysFileObj.MoveFile(pFFN & ".tmp", pFFN)
            End If
        End If
        GetCAInventoryData = True

' Shared exit for success, early stops and errors, with errors ignored so that closing the reader
' and the temp file cannot raise again.
PgOut:
        On Error Resume Next
        If tfile IsNot Nothing Then
            tfile.Close()
        End If
        If CATMPFileFNum > 0 Then
            FileClose(CATMPFileFNum)
        End If
        CommonM.fnDebug("Get CA Inventory Data Exit " & CStr(GetCAInventoryData) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Function

' In testing mode the code breaks into the debugger and Resume retries the failing line; otherwise
' the error is logged and the function leaves through PgOut returning False.
errHand:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Get CA Inventory Data Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting = True Then
            Stop
            Resume
        End If

        CommonM.Msg = "Internal error has failed. Unable to get product information " & vbCrLf & CommonM.Msg
        pOutReason = CommonM.Msg
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)

        Resume PgOut
    End Function

    ''' <summary>
    ''' Scans data rows 1 to MySARCnt and appends each non-blank SKU to SKUsInThisFileAR once,
    ''' registering SKUs the store has not seen before in SKUsAllAR and SKUsAll4StoreAR.
    ''' </summary>
    Private Sub GetCAInventoryDataPutSKUsInArrays(ByRef RecPtr As Integer, ByRef MySARCnt As Integer, ByRef SKUFldNo As Integer, ByRef SKUInThisFileNdx As Integer, ByRef MySAR() As String, ByRef SKUsInThisFileAR() As String, Optional ByRef pOutReason As String = "")

        Dim ndx As Integer
        Dim ndx2 As Integer
        Dim SKU As String = ""
        Dim v As String = ""
        Dim retOK As Boolean

        On Error GoTo errHand

        ndx = 0
        ' The requested number of attribute connections is clamped to 0..max; for example, a
        ' request of 12 with a max of 8 gives 8.
        If aaaBase.FormCartDefaults.txtCAItemAttrRequests.Text <> "" Then
            ndx2 = CInt(Val(aaaBase.FormCartDefaults.lblCAMaxItemsAttrRequests.Text))
            ndx = CInt(Val(aaaBase.FormCartDefaults.txtCAItemAttrRequests.Text))
            If ndx < 0 Then
                ndx = 0
            ElseIf ndx > ndx2 Then
                ndx = ndx2
            End If
        End If

        ' Creates ndx+1 XMLHTTP objects (indexes 0..ndx) and resets the shared index before
        ' ndx is reused for searching.
        ReDim XMLSoapM.AttrXMLHTTPobjAR(ndx)
        XMLSoapM.AttrHttpNdx = 0
        For ndx2 = 0 To ndx
            XMLSoapM.AttrXMLHTTPobjAR(ndx2) = New XMLHTTPClass
        Next

        For RecPtr = 1 To MySARCnt
            SKU = MySAR(RecPtr)
            ' Splits the row on tabs into CommonM.Flds, where the SKU is read by column
            ' number.
            CommonM.ParseIt(MySAR(RecPtr), CommonM.Flds, vbTab, True, 30, True, 0, 0, "")

            QBPOSCommon.Item = CommonM.Flds(SKUFldNo)
            If QBPOSCommon.Item = "" Then GoTo NextRec

            v = UCase(QBPOSCommon.Item)
            ' IndexOf matches exactly and is case-sensitive, so it only picks a start point; a
            ' miss restarts the scan from 0, and the loop then does the real case-insensitive
            ' match.
            ndx = Array.IndexOf(SKUsAll4StoreAR, QBPOSCommon.Item)
            If ndx < 0 Then ndx = 0
            For ndx = ndx To SKUsAllNdxAR(aaaBase.ThisStoreNdx) - 1
                ' An entry with a leading "-" also matches the SKU without its dash; for
                ' example, a stored "-ab12" matches an item of AB12.
                If v = UCase(SKUsAll4StoreAR(ndx)) OrElse (Left(SKUsAll4StoreAR(ndx), 1) = "-" AndAlso v = UCase(Mid(SKUsAll4StoreAR(ndx), 2))) Then

                    ndx2 = Array.IndexOf(SKUsInThisFileAR, QBPOSCommon.Item)
                    If ndx2 < 0 Then ndx2 = 0

                    ' A SKU the store already knows is skipped if it is already in this file's
                    ' list; otherwise it goes to AddToFile without being registered again.
                    For ndx2 = ndx2 To SKUsInThisFileAR.Length - 1
                        If v = UCase(SKUsInThisFileAR(ndx2)) OrElse (Left(SKUsInThisFileAR(ndx2), 1) = "-" AndAlso v = UCase(Mid(SKUsInThisFileAR(ndx2), 2))) Then
                            CommonM.fnDebug("GCIDPSIA, have sku " & QBPOSCommon.Item & " ndx=" & ndx & " rec Ptr=" & RecPtr, 5, False, True, True, False, False, 100000, 10000000L)
                            GoTo NextRec
                        End If
                    Next
                    GoTo AddToFile
                End If
            Next

            ' A SKU the store has not seen is still skipped if this file's list already holds
            ' it.
            ndx = Array.IndexOf(SKUsInThisFileAR, QBPOSCommon.Item)
            If ndx < 0 Then ndx = 0

            For ndx = ndx To SKUsInThisFileAR.Length - 1
                If v = UCase(SKUsInThisFileAR(ndx)) OrElse (Left(SKUsInThisFileAR(ndx), 1) = "-" AndAlso v = UCase(Mid(SKUsInThisFileAR(ndx), 2))) Then
                    GoTo NextRec
                End If
            Next

            ' The store register grows by 100 slots once its count reaches the array length,
            ' with both arrays resized together.
            If SKUsAllNdxAR(aaaBase.ThisStoreNdx) >= SKUsAllAR.GetLength(1) Then
                ReDim Preserve SKUsAllAR(aaaBase.MaxStores, SKUsAllNdxAR(aaaBase.ThisStoreNdx) + 100)
                ReDim Preserve SKUsAll4StoreAR(SKUsAllNdxAR(aaaBase.ThisStoreNdx) + 100)
            End If
            SKUsAll4StoreAR(SKUsAllNdxAR(aaaBase.ThisStoreNdx)) = QBPOSCommon.Item
            SKUsAllAR(aaaBase.ThisStoreNdx, SKUsAllNdxAR(aaaBase.ThisStoreNdx)) = QBPOSCommon.Item
            ' Advancing the count makes the new SKU visible to the store scan for the rest of
            ' this file.
            SKUsAllNdxAR(aaaBase.ThisStoreNdx) += 1

AddToFile:
            ' When the per-file list is full it grows by 100, and both data arrays grow past
            ' their current length by the same amount.
            If SKUInThisFileNdx > UBound(SKUsInThisFileAR) Then
                ReDim Preserve SKUsInThisFileAR(SKUInThisFileNdx + 100)
                ndx2 = SKUInThisFileNdx + 100 + SKUsProductDataAR.GetLength(1)
                ReDim Preserve SKUsProductDataAR(SKUsProductDataAR.GetLength(0) - 1, ndx2)
                ReDim Preserve SKUsAttributeDataAR(SKUsAttributeDataAR.GetLength(0) - 1, ndx2)
            End If
            SKUsInThisFileAR(SKUInThisFileNdx) = QBPOSCommon.Item
            ' The count is passed back ByRef and becomes the caller's
            ' SKUsAlreadyReadInThisFile.
            SKUInThisFileNdx += 1
NextRec:
        Next

        ' retOK is used only in the exit log line.
        retOK = True

ErrOut:
        On Error Resume Next
        CommonM.fnDebug("Get CA Inventory Data Put SKUs in Arrays Exit " & CStr(retOK) & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000L)
        Exit Sub
' Handled like the caller's error path: in testing mode the failing line is retried, otherwise the
' error is logged and the method leaves through ErrOut with whatever SKUs were already collected.
errHand:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Get CA Inventory Data Put SKUs in Arrays Err=" & CommonM.Ern & " " & CommonM.Erd

        If CommonM.MyTesting = True Then
            Stop
            Resume
        End If

        CommonM.Msg = "Internal error has failed. Unable to get product information " & vbCrLf & CommonM.Msg
        pOutReason = CommonM.Msg
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", vbYesNo, vbNo, False, False, True, vbOK, True, Nothing)

        Resume ErrOut
    End Sub
End Module
