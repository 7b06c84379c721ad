#Region "Imports"

Imports System.Xml
Imports System.Xml.XPath

Imports MSXML2

Imports Newtonsoft.Json
Imports System.Text
Imports System.Web

#End Region

Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Returns True once the reply has been read through to the item stage, and False when the
    ''' request never started, on a fault or unreadable reply, on a stop request, or after the error
    ''' handler gives up. Each filled slot of pOutItemResultsAR holds one tab-separated line: SKU,
    ''' result, new quantity and reason.
    ''' </summary>
    Public Function CACheckItemResults(ByRef pOutXMLResponse As String,
                                      Optional pNoDataString As String = "",
                                      Optional ByRef pOutNoMore As Boolean = False,
                                      Optional ByRef pOutFaultMessage As String = "",
                                      Optional pReportErr As Boolean = False,
                                      Optional ByRef pXMLHTTPObj As XMLHTTP = Nothing,
                                      Optional ByRef pOutItemResultsAR() As String = Nothing,
                                      Optional ByRef pOutReason As String = "") As Boolean

        ' gcnt is only used to number the debug dump file name.
        Dim gcnt As Integer

        Dim FoundIt As Boolean = False
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim k As Integer = 0
        Dim n As Integer = 0
        Dim p As Integer = 0
        Dim s As Integer = 0
        Dim thisData As String = ""
        Dim thisTag As String = ""
        Dim listData As String = ""
        Dim listTag As String = ""
        Dim tagMyItem As String = ""
        Dim tagMyDescription As String = ""
        Dim tagMyState As String = ""
        Dim tagMyCity As String = ""
        Dim tagMySKU As String = ""
        Dim tagMyResult As String = ""
        Dim tagMyReason As String = ""
        Dim tagMyTitle As String = ""
        Dim errCnt As Short = 0
        Dim errMsg As String = ""
        ' The store index is captured once so that fault messages can name the store interface.
        Dim storeNdx As Short = ThisStoreNdx

        Dim sRequest As String
        Dim sResponse As String

        Dim xmlStr As String = ""

        ' Any runtime error jumps to Err999, which may retry the failing statement, skip it, or
        ' end the call through wrapup.
        On Error GoTo Err999

        ' retB is shared state: it is set to 2 when the run is cancelled and read again after the
        ' error dialogs, and Ern/Erd carry the last error.
        retB = 0
        pOutReason = ""
        pOutXMLResponse = ""
        pOutFaultMessage = ""
        Ern = 0
        listData = ""

        ' A request object that was never opened has nothing to wait for, so the call returns
        ' False at once.
        If pXMLHTTPObj.readyState = xmlReadyState.UNINITIALIZED Then
            pOutReason = "Not Intialized "
            pOutFaultMessage = pOutReason
            GoTo wrapup
        End If

        ' Polls up to 100 times, pumping the UI message queue on each pass so the form stays
        ' responsive, then sleeps the configured web delay in seconds. For example, a delay of 2
        ' waits up to 200 seconds; once the state is complete, a 200 ms pause comes before leaving
        ' the loop.
        For i = 1 To 100
            If pXMLHTTPObj.readyState <> xmlReadyState.UNINITIALIZED Then
                System.Windows.Forms.Application.DoEvents()
                If pXMLHTTPObj.readyState = xmlReadyState.COMPLETED Then
                    Sleep(200)
                    Exit For
                End If
                Sleep(Val(FormSettings.txtWebDelayUp.Text) * 1000)
            End If
        Next
        ' <responseText><![CDATA[<?xml version="1.0" encoding="utf-8"?>
        ' <soap12:Envelope
        ' xmlns:soapenv="http://eComServices.channeladvisor.com/">
        '  <soapenv:Header/><soapenv:Body><GetItemEventCheckpointsResponse>
        '<CheckpointID>0</CheckpointID><eventData><EventData><ResultData>
        ' <UpdateInventoryItemQuantityAndPriceListResult>
        '<ErrorMessage i:nil="true" />
        '<Result>TRUE</Result>
        '<Sku>141411188</Sku></UpdateInventoryItemQuantityAndPriceListResult>
        ' <UpdateInventoryItemQuantityAndPriceListResult>
        '<ErrorMessage>One or more items with matching SKU not found.</ErrorMessage>
        '<Result>FALSE</Result><Sku>NP402979</Sku></UpdateInventoryItemQuantityAndPriceListResult>
        '</ResultData></EventData> </eventData></GetItemEventCheckpointsResponse></soapenv:Body></soap12:Envelope>  
        '    ]]> </responseText>

        Dim xmlEndTag As String = "</soap:Envelope>" & x

        ' Error state is cleared so the checks below only react to errors raised while reading the
        ' status.
        Ern = 0 : Erd = ""

        ' A non-200 status is only logged, because fault replies still carry details in the body.
        ' If reading the status raised an error that was skipped by Resume Next, Ern is set and
        ' the call ends with that error text.
        If pXMLHTTPObj.statusText <> "OK" OrElse pXMLHTTPObj.status <> 200 Then
            If Ern <> 0 Then
                pOutXMLResponse = "Failed " & Erd
                pOutFaultMessage = Erd
                pOutReason = Ern & " " & Erd
                GoTo wrapup
            Else
                fnDebug("XML Soap Do Request, status not ok " & pXMLHTTPObj.status &
                        " " & pXMLHTTPObj.statusText)
            End If

        End If

        ' This second check catches an error recorded while reading the status even when the
        ' status comparison itself passed.
        If Ern <> 0 Then
            pOutXMLResponse = "Failed " & Erd
            pOutFaultMessage = Erd
            pOutReason = Ern & " " & Erd
            GoTo wrapup
        End If

        xmlStr = pXMLHTTPObj.responseText
        ' A reply whose reading raised an error skipped by Resume Next ends the call, as a failed
        ' status read does.
        If Ern <> 0 Then pOutXMLResponse = "Failed " & Erd : pOutFaultMessage = Erd : pOutReason = Ern & " " & Erd : GoTo wrapup

        ' Logs when the body ends with neither the envelope closing tag plus line break nor the
        ' bare tag; parsing continues either way.
        If Right(xmlStr, Len(xmlEndTag)) <> xmlEndTag AndAlso Right(xmlStr, Len(xmlEndTag) - 2) <> Left(xmlEndTag, Len(xmlEndTag) - 2) Then
            fnDebug("XML Soap Do Request, end tag not found  " & Right(xmlStr, Len(xmlEndTag)))
        End If

        ' In testing mode the raw reply is saved to a file named with the counter, a timestamp and
        ' the seconds since midnight, so repeated calls write separate files.
        If MyTesting = True Then XMLDeb(xmlStr, True,, , "CAResp" & Format(gcnt, "0000") & "_" & Format(Now, "yyyyMMddHHmmss") & "_" & DateAndTime.Timer & ".xml")

        DoEvents()

        ' A user stop request ends the call with retB 2 and clears the flag so the next run can
        ' start.
        If bStop = True Then bStop = False : retB = 2 : GoTo wrapup

        ' at this point there is something to do 
        p = InStr(xmlStr, "<faultstring>")
        ' Handles failure replies without an opening faultstring tag: a failure status or a plain
        ' bad-request page.
        If p = 0 AndAlso (InStr(xmlStr, "<Status>Failure</Status>") > 0 OrElse xmlStr = "<html><body>Bad Request</body></html>" OrElse InStr(xmlStr, "</faultcode><faultstring>") > 0) Then
            Msg = "Failure getting XML Page " & FormMain.txtStoreName(storeNdx).Text
            fnDebug("Web Do, XML " & Msg & x & xmlStr)

            ' The text between <Message> and the next tag becomes the fault message, e.g.
            ' <Message>Bad SKU</Message> gives "Bad SKU".
            n = InStr(xmlStr, "<Message>")
            If n > 0 Then
                n += Len("<Message>")
                k = InStr(n, xmlStr, "<")
                If k > 0 Then
                    pOutFaultMessage = Mid(xmlStr, n, k - n)
                    pOutReason = "Error Code " & pOutFaultMessage
                End If
            Else

                n = InStr(xmlStr, "<Message>")
                If n > 0 Then
                    n += Len("<Message>")
                    k = InStr(n, xmlStr, "<")
                    If k > 0 Then
                        tagMyTitle = Mid(xmlStr, n, k - n - 1)
                        pOutFaultMessage = tagMyTitle
                        pOutReason = "Error Code 2 "
                    End If
                End If

            End If


            ' A line break is inserted after every closing angle bracket, so the text returned to
            ' the caller shows one tag per line.
            xmlStr = Replace(xmlStr, ">", ">" & vbCrLf)
            pOutXMLResponse = xmlStr

            ' Replaces the reason set above with a generic prefix followed by the extracted
            ' message.
            pOutReason = "Error response " & pOutFaultMessage


            ' With thisPV at 8 or more, a failure reply can still hold per-item results, so
            ' parsing goes on to the item loop instead of returning False.
            If thisPV >= 8 AndAlso xmlStr <> "" AndAlso xmlStr.Contains("UpdateInventoryItemQuantityAndPriceListResult") Then
                ' should have some results
            Else
                GoTo wrapup
            End If
        Else

            ' look for a fault string
            If p > 0 Then
                ' <faultstring>Value cannot be null.
                '   Parameter name: model</faultstring>()
                fnDebug("CA Check Item Results, XML " & Msg & x & xmlStr)
                ' The fault text is taken from between the opening and closing faultstring tags
                ' and trimmed.
                p += Len("<faultstring>")
                k = InStr(p, xmlStr, "</faultstring>")
                Msg = "At least 1 failure to reset the export state occurred "
                pOutReason = Msg
                If k > 0 Then
                    pOutFaultMessage = Trim(Mid(xmlStr, p, k - p))
                    Msg = "Failure in communicating. Fault String=" & vbCrLf & Trim(Mid(xmlStr, p, k - p)) & " Interface " & FormMain.txtStoreName(storeNdx).Text
                    ' The label shows the message on a single line, with line breaks replaced by
                    ' spaces.
                    frmWebDownLoad.lblMsg.Text = Replace(Msg, x, " ")
                    ' After the dialog, retB equal to 2 ends the call at once and the label is
                    ' marked as cancelled.
                    If pReportErr = True Then
                        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                           MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343) " & Msg
                            GoTo wrapup
                        End If
                    Else
                        fnDebug(Msg)
                        If retB = 2 Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343B) " & Msg
                            GoTo wrapup
                        End If
                    End If
                Else
                    ' An opening faultstring tag without its closing tag is reported generically;
                    ' the reformatted reply is returned and retB is set to 2.
                    Msg = "Error in communications. For Interface " & FormMain.txtStoreName(storeNdx).Text
                    If pReportErr = True Then
                        DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ",
                           MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343E) " & Msg : GoTo wrapup
                        End If
                    Else
                        fnDebug(Msg)
                    End If

                    xmlStr = Replace(xmlStr, ">", ">" & vbCrLf)

                    pOutXMLResponse = xmlStr
                    retB = 2
                    pOutReason = "Error Code 3 " & pOutReason
                End If

                ' Every reply with a faultstring ends here with False, whatever the user answered.
                GoTo wrapup
            End If

            ' <?xml version="1.0" encoding="UTF-16"?>
            'Invalid character in a name string.
            '<br><br>Line 3, position 42.
            ' </body></html>
            If InStr(xmlStr, "<faultstring>") > 0 Then

                Msg = "At least 1 failure to reset the export state occurred "
                fnDebug("CA Check Item Results (2), XML " & Msg & x & xmlStr)
                xmlStr = Replace(xmlStr, ">", ">" & vbCrLf)
                pOutXMLResponse = xmlStr
                retB = 2

                pOutReason = "Error Code 4 " & pOutReason
                GoTo wrapup
            End If

            ' saves on looping
            If errMsg <> "" AndAlso InStr(xmlStr, errMsg) > 0 Then  ' no more searches
                If IsMissing(pOutNoMore) = False Then
                    pOutNoMore = True
                End If
            ElseIf errMsg <> "" AndAlso InStr(xmlStr, Replace(errMsg, " ", "")) > 0 Then  ' no more searches
                If IsMissing(pOutNoMore) = False Then
                    pOutNoMore = True
                End If
            End If
        End If


        ' Replies that are not faults are reformatted in the same way before being handed back to
        ' the caller.
        xmlStr = Replace(xmlStr, ">", ">" & vbCrLf)

        Dim xmlHeader As String = pXMLHTTPObj.getAllResponseHeaders
        Dim xmlRespStr As String = xmlStr

        pOutXMLResponse = xmlStr

        tagMyTitle = Replace(errMsg, " ", "")

        Dim thisItemData As String = ""
        Dim itemNdx As Integer = 0
        If thisPV >= 8 AndAlso xmlStr <> "" AndAlso xmlStr.Contains("UpdateInventoryItemQuantityAndPriceListResult") Then
            ' The result array is sized from the items-per-block setting. ReDim sets the upper
            ' bound, so a setting of 50 gives slots 0 to 50.
            ReDim pOutItemResultsAR(Val(FormCartDefaults.txtCAItemsPerBlock.Text))
            ' The line breaks added above are stripped again so that tag searches match across the
            ' whole text.
            xmlStr = Replace(Replace(Replace(xmlStr, vbCrLf, ""), vbCr, ""), vbLf, "")

            ' Only the content between the ResultData tags is scanned. If that section is missing,
            ' the array stays unfilled and the call still returns True.
            i = InStr(xmlStr, "<ResultData>")
            If i Then
                i += Len("<ResultData>")
                s = InStr(i, xmlStr, "</ResultData>")
                If s > 0 Then
                    tagMyTitle = Mid(xmlStr, i, s - i)
                    j = 1
                    thisTag = ""
                    thisData = ""
                    listTag = ""
                    listData = ""
                    If tagMyTitle <> "" Then

                        Dim ItemsCnt As Integer = 0
                        ' The loop ends when j reaches 0 or the end of the section, when a block
                        ' lacks its closing tag, or when an item has no SKU or an unrecognised
                        ' result.
                        While j > 0 AndAlso j < Len(tagMyTitle)
                            i = InStr(j, tagMyTitle, "<UpdateInventoryItemResponse>")
                            If i > 0 Then
                                ' Skips the tag name plus its two angle brackets. The name is 27
                                ' characters long, so 29 characters are skipped, leaving i just
                                ' past the opening tag.
                                i += (Len("UpdateInventoryItemResponse") + 2)
                                n = InStr(i, tagMyTitle, "</UpdateInventoryItemResponse>")
                                If n > 0 Then
                                    thisItemData = Mid(tagMyTitle, i, n - i)
                                    ' <UpdateInventoryItemResponse>
                                    ' <UpdateInventoryItemResult>
                                    ' <ErrorMessage i:nil="true" />
                                    ' <Result>TRUE</Result>
                                    ' <Sku>21695567CCX</Sku>
                                    ' </UpdateInventoryItemResult>
                                    ' </UpdateInventoryItemResponse>

                                    tagMySKU = Trim(GetTagData(thisItemData, "<Sku>", 1, "<", ">"))
                                    ' An item without a SKU ends the scan, and the items already
                                    ' recorded are kept.
                                    If tagMySKU = "" Then Exit While
                                    ' The result is upper-cased, so true, True and TRUE all match.
                                    tagMyResult = UCase(Trim(GetTagData(thisItemData, "<Result>", 1, "<", ">")))

                                    ' The SKU's position in the shared SKU list links this reply
                                    ' to the quantity sent in the same block.
                                    n = Array.IndexOf(ItemSyncSKUsMulAR, tagMySKU)
                                    If n > -1 Then
                                        tagMyDescription = ItemSyncSKUsMulAR(n)
                                    End If

                                    tagMyState = ItemSyncSKUsMulAR(ItemsCnt)
                                    If n > -1 Then tagMyCity = ItemSyncQtyNewMulBlockAR(n) Else tagMyCity = "" ' items new price
                                    tagMyReason = ""
                                    ' Counter slot 26 tallies successes and slot 25 tallies
                                    ' failures; wrapup and the branch for replies without item
                                    ' results also update these slots.
                                    If tagMyResult = "TRUE" Then
                                        TheCountsAR(26) += 1
                                        fnDebug("INFO" & vbTab & tagMySKU & vbTab & vbTab & "Item Qty Updated Succeeded for item=" & tagMySKU & " for new qty=" & tagMyCity, 7)
                                    ElseIf tagMyResult = "FALSE" Then
                                        tagMyReason = GetTagData(thisItemData, "<ErrorMessage>", 1, "<", ">")
                                        TheCountsAR(25) += 1
                                        fnDebug("WARNING" & vbTab & tagMySKU & vbTab & vbTab & "Item Qty Updated Failed " & tagMyReason & " for item=" & tagMySKU & " for new qty=" & tagMyCity)
                                    Else
                                        ' Any result other than TRUE or FALSE stops the scan
                                        ' without recording that item.
                                        Exit While
                                    End If
                                    ' For example, "AB12<tab>FALSE<tab>5<tab>One or more items
                                    ' with matching SKU not found." records a failed item with a
                                    ' new quantity of 5.
                                    pOutItemResultsAR(itemNdx) = tagMySKU & vbTab & tagMyResult & vbTab & tagMyCity & vbTab & tagMyReason

                                    tagMySKU = UCase(Trim(GetTagData(tagMyTitle, "<Sku>", j, "<", ">", , , j)))

                                    itemNdx += 1
                                    ItemsCnt += 1
                                Else
                                    GoTo itemsDone
                                End If
                            Else
                                GoTo itemsDone
                            End If
                        End While

                        ReDim Preserve pOutItemResultsAR(itemNdx)
                    End If
                End If
            End If
        Else
            ' no items updated
            TheCountsAR(26) += 1
        End If

itemsDone:
        FoundIt = True

wrapup:
        ' Every exit that returns False is counted once as a failure.
        If FoundIt = False Then TheCountsAR(25) += 1
        fnDebug("CA Check Item Results Exit " & FoundIt & " " & pOutReason & " msg=" & pOutFaultMessage)
        Return FoundIt

' The error handler stores the error number and text in the shared Ern/Erd and builds a log
' message from them.
Err999:
        Ern = Err.Number : Erd = Err.Description
        Msg = "CA Check Item Results Err=" & Ern & " " & Erd

        ' In testing mode, execution halts in the debugger and then retries the failing statement.
        If MyTesting = True Then
            Stop
            Resume
        End If

        ' This error number is retried up to 120 times. Each retry waits the configured delay in
        ' two halves while pumping UI events, then re-runs the failing statement; a delay of 2
        ' means 2 seconds per retry, or 240 seconds at most.
        If Ern = -2147483638 And errCnt < 120 Then
            fnDebug("CA Check Item Results  pXMLHTTPobj.ReadyState=" & pXMLHTTPObj.readyState)
            DoEvents()
            Sleep(Val(frmSettings.txtWebDelayUp.Text) * 500)
            DoEvents()
            Sleep(Val(frmSettings.txtWebDelayUp.Text) * 500)
            errCnt += 1
            If MyTesting = True Then Stop : Resume
            Resume
        End If


        ' An error with this number whose text contains "Unspecified error" is skipped, and
        ' execution continues at the next statement. Skipped on reading the status or the reply,
        ' it ends the call through the Ern checks there.
        If Ern = -2147467259 Then
            If Erd.Contains("Unspecified error") Then
                Resume Next
            End If
        End If

        If MyTesting = True Then Stop : Exit Function


        ' Any other error is shown to the user, and the function then returns False through wrapup
        ' with the message as its reason.
        Msg = "Unable to complete function " & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate",
                         MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True)

        pOutReason = "Error Err X  " & Msg
        Resume wrapup


    End Function

End Module
