Imports System.IO
Imports SCSToolsLib
Imports MSXML2
Imports ADODB
Imports VelmeLor.BasicDataOps
Imports POSeConnectEComDemo.clsLogging
Imports Newtonsoft.Json
Imports AaaTeXAmazonSupportClass

Partial Module awsChannelAdvisorsStuff

    ' CAxxx are part of the ChannelAdvisors Web Services - migrated from AmazonTF

    ''' <summary>
    ''' Sends the codes in batches of pLimit and marks each code the service reports as not existing
    ''' by prefixing "-" to its pSKUsAR entry in place; returns True only when every batch finishes
    ''' without a cancel or an error.
    ''' </summary>
    Public Function CACheckSKUsInList(ByRef pSKUsNdx As Short, ByRef pSKUsAR() As String, ByRef pLimit As Short, ByRef pOutSKUs As Short, ByRef pExtraOne As Short, Optional ByRef pOutReason As String = "") As Boolean
        Dim soapOK As Boolean
        Dim e, i, s As Integer
        Dim t As String = ""
        Dim y As String = ""
        Dim aa As String = ""
        Dim cx As String = ""
        On Error GoTo ErrHandler
        CommonM.retB = 0
        pOutReason = ""
        Dim pos, resNdx As Short
        Dim skuName As String
        Dim startNdx, j As Short
        Dim extraOne As Short = pExtraOne
        Dim batchFailed As Boolean
        Dim req, reqTemplate As String
        CommonM.fnDebug("CA Check SKUs In List Entered ", 5, False, True, True)
        ' In testing mode a retB of 2 from CartSetup leaves before any request, with the result
        ' still False.
        If CommonM.MyTesting Then
            CommonM.B = aaaBase.FormMain.CartSetup("", False, "")
            If CommonM.retB = 2 Then
                GoTo ExitFunc
            End If
        End If
        ' Credentials are loaded lazily: the password only when empty, the account when empty or
        ' starting with "**".
        If CApswd = "" Then
            ChannelAdvisorHouseKeeper(-4, Nothing)
        End If
        If CAAccnt = "" Or Left(CAAccnt, 2) = "**" Then
            CAAccnt = CommonM.GetAuthCode(aaaBase.FormStores.txtAuthCode(aaaBase.ThisStoreNdx).Text, -2, -4, "")
        End If
        XMLRequest = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>  " & vbCrLf & "<web:APICredentials>  " & vbCrLf & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf & "</soapenv:Header>" & vbCrLf & "<soapenv:Body><web:DoesSkuExistList><web:accountID>%AccntIdKW%</web:accountID>  <web:skuList>%skulist%</web:skuList></web:DoesSkuExistList></soapenv:Body></soapenv:Envelope>"
        req = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>  " & vbCrLf & "<web:APICredentials>  " & vbCrLf & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf & "</soapenv:Header>" & vbCrLf & "<soapenv:Body><web:DoesSkuExistList><web:accountID>%AccntIdKW%</web:accountID>  <web:skuList>" & CASKUListCon & "</web:skuList></web:DoesSkuExistList></soapenv:Body></soapenv:Envelope>"
        reqTemplate = req
        ' Example with pSKUsNdx=7, pLimit=3, pExtraOne=0: the batches read indexes 0-2, then 3-5,
        ' and the third batch reads only index 6.
        For startNdx = 0 To pSKUsNdx - 1 Step pLimit
            req = reqTemplate
            pOutSKUs = 0
            For j = 0 To pLimit - 1
                s = startNdx + j + extraOne
                If s > pSKUsNdx - 1 Then
                    Exit For
                End If
                QBPOSCommon.Item = pSKUsAR(s)
                ' Empty entries are skipped and not counted, so a batch made only of blanks sends
                ' no request.
                If QBPOSCommon.Item <> "" Then
                    req = Replace(req, CASKUListCon, "<web:string>%itemname%</web:string>" & CASKUListCon, 1, 1)
                    req = Replace(req, "%itemname%", QBPOSCommon.Item, 1, 1)
                    pOutSKUs += 1
                End If
            Next
            ' The offset read at entry applies to every batch, and the caller sees
            ' pExtraOne as 1 afterwards because it is passed ByRef.
            pExtraOne = 1
            ' Strips any list-entry element still left over before sending.
            req = Replace(req, CASKUListCon, "")
            ' The text returned by CAReplaceKWs is what is sent; req is rebuilt from the template
            ' at the start of each batch.
            t = CAReplaceKWs(req)
            e = InStr(t, "eb:skuList>")
            If e > 0 Then
                cx = Mid(t, e, 350)
            End If
            My.Forms.frmWebDownLoad.lblMsg.Text = "Send Request for product info # " & (j + 1)
            If pOutSKUs > 0 Then
                If Not XMLSoapDoRequest(t, y, "", soapOK, "DoesSkuExistList", CAInventoryServiceCon, aa, True, True, Nothing, -5, 0, 0, 0, CInt(Val(aaaBase.FormSettings.txtWebDelay.Text)), "", True, False, pOutReason) Then
                    ' On failure the reply is scanned for "<h1" so a fragment of the error page
                    ' can go into the message.
                    batchFailed = True
                    e = InStr(y, "<h1")
                    aa = ""
                    If e > 0 Then
                        e = e + 3
                        i = InStr(e, y, "<")
                        If i > 0 Then
                            aa = Mid(y, e, i - e)
                        End If
                    End If
                    ' Line breaks and tabs become spaces so the text stays on one label line and
                    ' does not split the tab-separated log entry.
                    aa = Replace(Replace(Replace(Replace(aa, x, " "), vbCr, " "), vbLf, " "), vbTab, " ")
                    CommonM.Msg = "Failure to download products - Invalid Request " & aa & " reason=" & pOutReason
                    My.Forms.frmMain.lblMsg.Text = CommonM.Msg
                    ErrorLogHandling.DoErrorsNoReturnCancelStop(My.Forms.frmMain.lblMsg.Text, "ERROR" & vbTab & My.Forms.frmMain.lblMsg.Text, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    ' Only a retB of 2 (Cancel) ends the whole check with the result still False;
                    ' any other answer moves on to the next batch.
                    If CommonM.retB = MsgBoxResult.Cancel Then
                        My.Forms.frmMain.lblMsg.Text = "Cancelled (GCAID001620A) " & CommonM.Msg
                        pOutReason = aaaBase.FormMain.lblMsg.Text
                        GoTo ExitFunc
                    End If
                Else
                    ' The reply goes through RemoveWhites before the plain tag searches that
                    ' follow.
                    y = CommonM.RemoveWhites(y)
                    pos = 1
                    resNdx = startNdx + extraOne
                    ' Walks each <Sku> and the <Result> after it, stopping at the end or at any
                    ' tag that is cut off.
                    Do While pos > 0
                        pos = InStr(pos, y, "<Sku>")
                        If pos > 0 Then
                            pos = pos + Len("<Sku>")
                            i = InStr(pos, y, "<")
                            If i = 0 Then
                                Exit Do
                            End If
                            skuName = Mid(y, pos, i - pos)
                            pos = InStr(i, y, "<Result>")
                            If pos = 0 Then
                                Exit Do
                            End If
                            pos = pos + Len("<Result>")
                            i = InStr(pos, y, "<")
                            If i = 0 Then
                                Exit Do
                            End If
                            ' Only the first character of the result is read, so a result starting
                            ' with F or f marks the entry.
                            aa = UCase(Mid(y, pos, 1))
                            Do While resNdx < pSKUsNdx - 1 AndAlso pSKUsAR(resNdx) = ""
                                resNdx += 1
                            Loop
                            If Left(aa, 1) = "F" Then
                                ' resNdx starts at the batch start for each reply, so the n-th
                                ' result marks the n-th non-empty entry of that batch.
                                pSKUsAR(resNdx) = "-" & pSKUsAR(resNdx)
                            End If
                            resNdx += 1
                        End If
                    Loop
                    aa = y
                End If
            End If
        Next
        CACheckSKUsInList = Not batchFailed
ExitFunc:
        CommonM.fnDebug("CA Check SKU In List Exit " & CACheckSKUsInList & " " & pOutReason, 5, False, True, True)
        Exit Function
' In testing mode the debugger breaks and Resume retries the failing statement; otherwise the
' error is logged and the function exits returning False.
ErrHandler:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "CA Check SKUs In List Err=" & CommonM.Ern & " " & CommonM.Erd
        If CommonM.MyTesting Then
            Debugger.Break()
            Resume
        End If
        pOutReason = CommonM.Msg
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Resume ExitFunc
    End Function

    ''' <summary>
    ''' Writes a tab-separated cache of one store's inventory numbers and attribute values, built
    ''' from the module arrays; returns True only when caching is on, thisPV is at least 8, and
    ''' every row was written.
    ''' </summary>
    Public Function ChannelAdvisorWriteInvAttrCache(Optional pStoreNdx As Integer = -4, Optional ByRef pOutReason As String = "") As Boolean
        Dim fileNum As Integer
        Dim t As String = ""
        On Error GoTo ErrHandler
        Dim storeNdx As Integer
        Dim colNames() As String
        Dim rowNdx, col As Integer
        If Not aaaBase.FormSettingsBase.chkInterfaceCachingEnabled.Checked OrElse CommonM.thisPV < 8 Then
            pOutReason = "Not enabled or supported in edition " & CInt(CommonM.thisPV)
        Else
            fileNum = FreeFile()
            storeNdx = pStoreNdx
            ' A negative store index, including the default, means the current store.
            If storeNdx < 0 Then
                storeNdx = aaaBase.ThisStoreNdx
            End If
            ' The trailing comma adds an empty twelfth name, so each row has 12 slots; only the
            ' first six are filled, and the rest stay empty.
            colNames = Split("Inventory Number,Attribute1Name,Attribute1Value,Attribute2Name,Attribute2Value,ProductCost,MPN,ASIN,UPC,ISBN,ProductTaxCode,", ",")
            ' Slashes are removed from the company name so it cannot add folder levels to the
            ' path; the store name is taken from the store combo box.
            CommonM.TheFFN = CommonM.CachePath & Replace(Replace(QBPOSCommon.QBCompanyName, "/", ""), "\", "") & "_ChannelAdvisors_ItemCache_" & aaaBase.FormMain.cboStoreCurrent.Items(storeNdx).ToString() & ".tdt"
            ' Output mode replaces any existing cache file for this store.
            FileOpen(fileNum, CommonM.TheFFN, OpenMode.Output)
            ' The header uses the same list with tabs in place of commas, so it also ends with a
            ' tab.
            PrintLine(fileNum, Replace("Inventory Number,Attribute1Name,Attribute1Value,Attribute2Name,Attribute2Value,ProductCost,MPN,ASIN,UPC,ISBN,ProductTaxCode,", ",", vbTab))
            For rowNdx = 0 To SKUsAllAR.GetLength(1) - 1
                col = 0
                t = SKUsAllAR(storeNdx, rowNdx)
                If t <> "" Then
                    ' A fresh array for each row keeps values from the previous row out of this
                    ' one.
                    ReDim CommonM.sAR(colNames.Length - 1)
                    CommonM.sAR(col) = t
                    col += 1
                    t = SKUsAttributeDataAR(storeNdx, rowNdx)
                    CommonM.sAR2 = Split(t, CAAttrSepCon)
                    ' If the first attribute group holds no tab, index 1 is out of range and the
                    ' error handler ends the write.
                    CommonM.sAR3 = Split(CommonM.sAR2(0), vbTab)
                    CommonM.sAR(col) = aaaBase.AttrNamesAR(0)
                    col += 1
                    CommonM.sAR(col) = CommonM.sAR3(1)
                    col += 1
                    CommonM.sAR(col) = aaaBase.SizeNamesAR(0)
                    col += 1
                    If CommonM.sAR2.Length > 1 Then
                        CommonM.sAR3 = Split(CommonM.sAR2(1), vbTab)
                        If CommonM.sAR3.Length > 1 Then CommonM.sAR(col) = CommonM.sAR3(1)
                    End If
                    col += 1
                    ' Goes into the ProductCost slot, index 5.
                    CommonM.sAR(col) = SKUsProductDataAR(storeNdx, rowNdx)
                    PrintLine(fileNum, Join(CommonM.sAR, vbTab))
                End If
            Next
            ChannelAdvisorWriteInvAttrCache = True
        End If
ExitFunc:
        ' fileNum stays 0 when caching is off, so nothing is closed then; -3 marks the file as
        ' already closed.
        If fileNum > 0 Then
            FileClose(fileNum)
            fileNum = -3
        End If
        CommonM.fnDebug("Channel Advisor Write InvAttr Cache Exit " & ChannelAdvisorWriteInvAttrCache & " " & pOutReason, 5, False, True, True)
        Exit Function
ErrHandler:
        CommonM.Ern = Err.Number
        CommonM.Erd = Err.Description
        CommonM.Msg = "Channel Advisor Write InvAttr Cachet Err=" & CommonM.Ern & " " & CommonM.Erd
        ' Error 75 is a path or file access error, and it skips the debugger break so the user can
        ' be asked to free the file.
        If CommonM.MyTesting AndAlso Not CommonM.Ern = 75 Then
            Debugger.Break()
            Resume
        End If
        If CommonM.Ern = 75 Then
            CommonM.Msg = "File is held by another program. Please close the other program" & vbCrLf & vbCrLf & CommonM.TheFFN & vbCrLf & vbCrLf & CommonM.Msg
            ErrorLogHandling.DoErrorsNoReturnCancelStop(CommonM.Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
            ' A Yes answer (6) resumes at the failing statement, for example reopening the file
            ' once the other program has released it.
            If CommonM.retB = MsgBoxResult.Yes Then
                Resume
            End If
        End If
        pOutReason = CommonM.Msg
        ErrorLogHandling.DoErrorsNoReturn(CommonM.Msg, "CRITICAL" & vbTab & vbTab & vbTab & CommonM.Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        ' Leaving through ExitFunc makes sure an open cache file is closed even after an error.
        Resume ExitFunc
    End Function

End Module
