Imports VB = Microsoft.VisualBasic
Imports System.Web.HttpUtility
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Placeholder inside the skuList element of the SOAP envelope. The second pass over each batch
    ''' replaces every occurrence of it.
    ''' </summary>
    Private Const CASKUListCon As String = "<web:string>%skulist%</web:string>"

    ''' <summary>
    ''' Works through SKUsInThisFileAR in batches of Limit. Each SKU already cached in
    ''' SKUsProductDataAR is skipped. For the others, attributes are requested when the store option
    ''' allows it, and then a GetInventoryItemList envelope goes to
    ''' GetCAInventoryListAndParseIntoProductDataArray. Cancel, abort and error all end at
    ''' DoneSwExit, and pOutReason carries the reason.
    ''' </summary>
    Private Sub GetCAInventoryDataGetAll(ByRef ExtraOne As Integer, ByRef iSKUs As Integer, ByRef SKUInThisFileNdx As Integer, ByRef SKUsInThisFileAR() As String, ByRef Limit As Integer, ByRef NoMore As Boolean, ByRef Doc_Renamed As MSXML2.DOMDocument40, ByRef DocMain As MSXML2.DOMDocument40, ByRef DocMain2 As MSXML2.DOMDocument40, ByRef DocMain3 As MSXML2.DOMDocument40, ByRef DocMain4 As MSXML2.DOMDocument40, ByRef XMLNodeMain As MSXML2.IXMLDOMNode, ByRef XMLNode2 As MSXML2.IXMLDOMNode, ByRef XMLNode5 As MSXML2.IXMLDOMNode, Optional ByRef pOutReason As String = "")
        Dim Ndx As Short
        Dim Ndx2 As Short
        Dim i As Short
        Dim jx As Short
        Dim NdxTop As Short
        Dim sSKUWork As String
        Dim sSKU As String
        Dim sSKUAr As String
        Dim Resp As String
        Dim Pos As Integer
        Dim iCnt As Integer
        Dim iGot As Integer
        Dim iGotCnt As Integer
        Dim iTry As Integer
        Dim ThisSKU As String
        Dim BoolOne As Boolean
        Dim sMsg As String
        Dim askuData() As String = Nothing
        Dim NumSKUsin As Integer

        Dim BoolReturn As Boolean
        Dim SKU4AttrBase As Integer
        '------------------------------------------------------------------------------
        On Error GoTo Err_Renamed
        ' Kept as the total shown in the progress message, so the count reads "count=105 To=250".
        SKU4AttrBase = SKUInThisFileNdx
        ExtraOne = 0
        iSKUs = 0

        Dim authkey As String

        '-------
        Dim nSKU2Attr As Integer
        ' With parallel attribute requests enabled, nSKU2Attr becomes the SKU count, giving each
        ' SKU its own request object. Otherwise it stays 0 and one object is shared. For example,
        ' 250 SKUs gives objHTTPA(250), which is 251 objects.
        If thisPV >= 8 Then
            If Val(FormCartDefaults.txtCAItemAttrRequests.Text) > 1 Then
                nSKU2Attr = SKUInThisFileNdx
            End If
        End If
        Dim objHTTPA(nSKU2Attr) As MSXML2.XMLHTTP40
        '-------

        Dim SKUsReturnAR(objHTTPA.Length - 1) As String
        ' SKUsReturnAR has the same length, so slot N of the responses belongs to request object
        ' N.
        For Ndx = 0 To objHTTPA.Length - 1
            objHTTPA(Ndx) = New MSXML2.XMLHTTP()
        Next
        ' Pos advances by Limit. With 250 SKUs and Limit 100, the batches start at 0, 100 and 200.
        For Pos = 0 To SKUInThisFileNdx - 1 Step Limit
            Ndx = Ndx
            ' The envelope is rebuilt for every batch, so placeholders expanded in an earlier
            ' batch do not carry over. The credential and account keywords are not replaced in
            ' this method.
            authkey = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" &
               " <soapenv:Header>" &
               "  " & vbCrLf &
               "<web:APICredentials>" &
               "  " & vbCrLf &
               "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>" &
               "  <web:Password>%DevlPwdKW%</web:Password>" &
               "  </web:APICredentials>" &
               "  " & vbCrLf &
               "</soapenv:Header>" & vbCrLf &
               "<soapenv:Body>" &
               "<web:GetInventoryItemList><web:accountID>%AccntIdKW%</web:accountID>" &
               "<web:skuList>" &
               CASKUListCon &
            "</web:skuList>" &
            "</web:GetInventoryItemList>" &
            "</soapenv:Body>" &
            "</soapenv:Envelope>"
            For iTry = 0 To Limit - 1
                ' DoEvents lets a Cancel click set bStop during the loop. The flag is cleared so
                ' the next run does not start cancelled, and retB = 2 marks the cancel.
                System.Windows.Forms.Application.DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    frmWebDownLoad.lblMsg.Text = "Cancelled (GCAD001769)"
                    pOutReason = FormWebDownload.lblMsg.Text
                    GoTo DoneSwExit
                End If


                ' ExtraOne starts at 0 but is passed ByRef to the inventory call, so it can shift
                ' the index for later batches. For example, Pos 100, iTry 5 and ExtraOne 0 give
                ' iGot 105.
                iGot = Pos + iTry + ExtraOne
                ' The test is strictly greater, so index SKUInThisFileNdx itself is still read.
                If iGot > SKUInThisFileNdx Then Exit For
                Item = SKUsInThisFileAR(iGot)
                If Item = "AZ5700/S-1L1YY-57MM" Then Ndx = Ndx
                If Item = "DD 1165-970 -53MM" Then Ndx = Ndx
                ' A "-" or "~" prefix marks a SKU found missing earlier; failed attribute calls
                ' below add the "-". Blank entries skip straight to NextOne without counting in
                ' iSKUs. Prefixed entries warn and continue with Item blank.
                If Item = "" OrElse Item.StartsWith("-") OrElse Item.StartsWith("~") Then
                    If Item = "" Then
                        pOutReason = "Item blank ptr=" & iGot
                        GoTo NextOne
                    Else
                        Msg = VB.Mid(Item, 2) & " not found Channel Advisor trying to get product information"
                        DoErrorsNoReturnCancelStop(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        Item = ""
                    End If

                End If
                iSKUs = iSKUs + 1

                If Item <> "" Then
                    ' IndexOf returns -1 when absent, so the scan then starts from 0. The
                    ' comparison is case-insensitive through UCase.
                    Ndx = Array.IndexOf(SKUsAll4StoreAR, Item)
                    If Ndx < 0 Then Ndx = 0
                    sSKU = UCase(Item)
                    For Ndx = Ndx To SKUsAllNdxAR(ThisStoreNdx) - 1
                        If sSKU = UCase(SKUsAllAR(ThisStoreNdx, Ndx)) Then
                            sSKUWork = ""
                            ' Guards the second dimension, since SKUsProductDataAR can be shorter
                            ' than SKUsAllAR.
                            If Ndx < SKUsProductDataAR.GetLength(1) Then
                                sSKUWork = SKUsProductDataAR(ThisStoreNdx, Ndx)
                            End If
                            If sSKUWork <> "" Then
                                ' Needs at least five tab-separated fields; fewer raise an error
                                ' that goes to Err_Renamed.
                                sAR = Split(sSKUWork, vbTab)
                                CostStr = sAR(0)
                                MPN = sAR(1)
                                ASin = sAR(2)
                                UPC = sAR(3)
                                ProductTaxCode = sAR(4)
                                ' Pads a 12-digit numeric UPC to 13 digits, so "123456789012"
                                ' becomes "0123456789012".
                                If Len(UPC) = 12 AndAlso IsNumeric(UPC) Then UPC = "0" & UPC

                                sSKUWork = SKUsAttributeDataAR(ThisStoreNdx, Ndx)
                                sAR2 = Split(sSKUWork, vbTab)
                                fnDebug("Get Ca Inv Data Get ALL - Have Sku Data item=" & Item & " " & UPC & " " & sSKUWork, 5, False, True, True, False, False, 100000, 10000000)
                                ' A cache hit skips the attribute request and is not counted in
                                ' iGotCnt.
                                GoTo NextOne
                            End If
                            ' A match without cached data stops the scan and falls through to the
                            ' remote fetch.
                            Exit For
                        Else
                            Ndx = Ndx
                        End If
                        Ndx = Ndx
                    Next
                    '---------------------
                    iGotCnt = iGotCnt + 1
                    FormWebDownload.lblMsg.Text = "Getting Attributes from " & CartProfile & " " & FormMain.cboStoreCurrent.Text & " count=" & iGot & " To=" & SKU4AttrBase & " for item " & Item
                    FormWebDownload.lblMsg.Refresh()
                    FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
                    FormMain.lblMsg.Refresh()
                    fnDebug(FormWebDownload.lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    '---------------------
                    If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(17) Then ' Do Attributes
                        ' In parallel mode the SKU uses the request object and response slot at
                        ' its own index iGot. Otherwise slot 0 is reused for every SKU.
                        NdxTop = 0
                        B3 = True
                        If nSKU2Attr > 0 Then
                            NdxTop = iGot
                            B3 = False
                        End If
                        If NdxTop > 100 Then Ndx = Ndx
                        '======================================
                        If Not CAGetItemAttributeList1SKU(Item, askuData, SKUsAttributeDataAR, SKUsAttributeNdxAR, objHTTPA(NdxTop), B3, SKUsReturnAR(NdxTop), pOutReason) Then
                            pOutReason = "Message From " & CartProfile & " trying to get attributes for SKU=" & Item & " " & pOutReason
                            WriteLog("WARNING" & vbTab & vbTab & Item & vbTab & pOutReason, True)
                            If retB = 2 Then
                                GoTo DoneSwExit
                            End If
                            SKUsInThisFileAR(iGot) = "-" & Item
                            Item = ""
                        Else
                            Ndx = Ndx
                        End If
                        If NdxTop <> iGot Then Ndx = Ndx
                        If MyTesting AndAlso SKUsInThisFileAR(NdxTop) <> "" Then
                            If Not SKUsReturnAR(NdxTop).Contains(SKUsInThisFileAR(NdxTop)) Then
                                Ndx = Ndx
                            End If
                        End If
                        ' Called after every attribute request, with nSKU2Attr passed.
                        DoAttrSleep(nSKU2Attr)
                    End If ' Do Attributes
                    If Item <> "" Then

                        '------------------------------------------------------------------------------
                    End If
                Else
                    Ndx = Ndx
                End If
' Reached by blank entries and cached hits as well as normal completion.
NextOne:
                iCnt = iCnt + 1
            Next
            If MyTesting Then
                XMLDeb(SKUsReturnAR(0), False, "", "Z:\temp\CAAttr" & Pos & ".XML", "")
            End If
            ' Fixed value of 100 passed to DoCAAttrCheckStatus.
            NumSKUsin = 100
            ' AWS Item Attributes
            If nSKU2Attr > 0 AndAlso iGotCnt > 0 Then
                ' In parallel mode, this collects the responses of the batch's outstanding
                ' requests before the inventory call.
                BoolReturn = DoCAAttrCheckStatus(Pos, NumSKUsin, nSKU2Attr,
                        objHTTPA, SKUsInThisFileAR, SKUsReturnAR, askuData, "", pOutReason)
                If Not BoolReturn Then
                    If retB = 2 Then
                        GoTo DoneSwExit
                    End If
                End If
            End If
            Ndx = Ndx
            ' The second pass covers slots Pos to Pos+Limit-1, bounded by the array length rather
            ' than SKUInThisFileNdx, and ignores ExtraOne.
            For Ndx = 0 To Limit - 1
                If Ndx + Pos >= SKUsInThisFileAR.Length Then
                    Exit For
                End If
                Item = SKUsInThisFileAR(Ndx + Pos)
                If Item <> "" Then
                    ' Entries marked with "-" or "~" in the first pass raise the warning again
                    ' here.
                    If Item = "" OrElse Item.StartsWith("-") OrElse Item.StartsWith("~") Then
                        Msg = VB.Mid(Item, 2) & " not found Channel Advisor trying to get product information"
                        DoErrorsNoReturnCancelStop(Msg, "WARNING", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Else
                        ' Replace with count 1 puts an item-name entry ahead of the skuList
                        ' placeholder. The item's name is then substituted into that entry.
                        authkey = Replace(authkey, CASKUListCon, "<web:string>%itemname%</web:string>" & CASKUListCon, 1, 1)
                        authkey = Replace(authkey, "%itemname%", Item, 1, 1)
                    End If
                End If
            Next
            ' Skipped when every SKU in the batch came from the cache.
            If iGotCnt > 0 Then
                '=================================================== 
                Ndx = GetCAInventoryListAndParseIntoProductDataArray(sSKU, SKUsInThisFileAR, SKUInThisFileNdx, Doc_Renamed,
                    DocMain, DocMain2, DocMain3, DocMain4, XMLNodeMain, XMLNode2, XMLNode5, authkey, ExtraOne, iTry, iSKUs, NoMore, pOutReason)
            End If
            If MyTesting Then
                sAR = CopyArrayByNdx(SKUsProductDataAR, 1)
            End If
            Continue For
        Next Pos

        ' Shown once all batches have been processed.
        FormWebDownload.lblMsg.Text = "Now getting response for Attrs"
        FormWebDownload.lblMsg.Refresh()
        FormMain.lblMsg.Text = FormWebDownload.lblMsg.Text
        FormMain.lblMsg.Refresh()
        If Ndx < 0 Then

        End If


' Common exit for normal completion, cancel, abort and handled errors.
DoneSwExit:
        fnDebug("Get CA Inventory Data 2 Exit " & BoolOne & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Sub
Err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get CA Inventory Data 2 Exit Err=" & Ern & " " & Erd
        ' Error 70 gets a prompt, and Yes retries the failing statement through Resume.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & x & Fn & x
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then Resume
        Else
            ' In testing mode this breaks into the debugger instead of reporting.
            If MyTesting Then Stop : Resume Next : Resume
            ' Other errors store the message in pOutReason, show a critical prompt and leave
            ' through DoneSwExit.
            pOutReason = Msg
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume DoneSwExit
        End If
    End Sub
End Module
