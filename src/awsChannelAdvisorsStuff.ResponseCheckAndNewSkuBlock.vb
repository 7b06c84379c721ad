Imports Microsoft.VisualBasic.ApplicationServices
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.Text
Imports System.Xml.XPath


Partial Module awsChannelAdvisorsStuff
    ''' <summary>
    ''' Placeholder in the DoesSkuExistList template that is replaced by the generated list of
    ''' web:string elements.
    ''' </summary>
    Private Const kwCASKULists As String = "%skulist%"

    ''' <summary>
    ''' Returns True only when the response has no fault or failure markers. In that case
    ''' pOutXMLResponse gets the raw text and pOutNoMore is set if the no-data marker appears.
    ''' Every failure path returns False with a short reason in pOutReason. pOutNoMore is only
    ''' ever set to True here, so callers must reset it before each call.
    ''' </summary>
    Public Function XMLSoapCheckResponse(ByVal pXMLHTTPObj As MSXML2.XMLHTTP, ByRef pOutFaultMessage As String, ByRef pOutXMLResponse As String,
              ByVal pReportErr As Boolean, ByRef pOutNoMore As Boolean, Optional ByVal pFromWhere As String = "",
              Optional ByRef pOutReason As String = "") As Boolean
        ' Counts retries made by the error handler for the one error number it resumes on.
        ' After 240 retries the error is reported instead.
        Dim spinLoop As Integer = 0
        ' retB is shared state. Clearing it means the Cancel checks below only react to a
        ' value set during this call.
        retB = 0
        On Error GoTo err_Renamed

        Dim pTag As String
        Dim hold As String
        Dim HoldX As String
        Dim spn As Integer
        ' The no-data marker comes from a settings text box. It is later matched both as typed
        ' and with all spaces removed.
        pTag = FormSpecial.txtXMLNoDataString.Text
        pOutReason = ""
        hold = ""
        ' With readyState 0 there is no response to read. The function leaves directly,
        ' skipping the exit log at ExitHere, and returns False.
        If pXMLHTTPObj.readyState = 0 Then
            pOutReason = "Uninitialized"
            Exit Function
        End If
        hold = pXMLHTTPObj.responseText
        Dim at As Integer, hd As Integer
        If Len(hold) < 20000 Then hold = hold
        If hold = "" Then hold = hold


        ' `at` is the position of the first faultstring tag, or 0 if there is none. It selects
        ' which of the three branches below handles the response.
        at = InStr(hold, "<faultstring>")
        ' Handles failure markers that carry no faultstring: a Failure status element or a
        ' bare Bad Request HTML page.
        If at = 0 AndAlso (InStr(hold, "<Status>Failure</Status>") > 0 OrElse hold = "<html><body>Bad Request</body></html>" OrElse
                InStr(hold, "</faultcode><faultstring>") > 0) Then
            Msg = "Failure getting XML Page " & FormStores.txtStoreName(ThisStoreNdx).Text
            fnDebug($"Web Do, XML {Msg}" & x & hold,
                            5, False)
            ' Takes the text between the first <Message> tag and the next "<" as the fault
            ' message. For example, "<Message>Bad SKU</Message>" yields "Bad SKU". If no "<"
            ' follows, pOutFaultMessage is left unchanged.
            hd = InStr(hold, "<Message>")
            If hd > 0 Then
                hd = hd + Len("<Message>")
                spn = InStr(hd, hold, "<")
                If spn > 0 Then
                    HoldX = Mid(hold, hd, spn - hd)
                    pOutFaultMessage = (HoldX)
                End If
            Else
                hd = InStr(hold, "<Message>")
                If hd > 0 Then
                    hd = hd + Len("<Message>")
                    spn = InStr(hd, hold, "<")
                    If spn > 0 Then
                        HoldX = Mid(hold, hd, spn - hd)
                        pOutFaultMessage = (HoldX)
                    End If
                End If
            End If


            ' A line break is added after every ">" so the returned copy is readable in logs
            ' and message boxes. This path returns False with reason "Fault ".
            hold = Replace(hold, ">", ">" & x)
            pOutXMLResponse = (hold)
            pOutReason = "Fault "
            Exit Function
        Else
            ' A SOAP fault is present. Its text is extracted between the faultstring tags, and
            ' the user sees which channel and order it belongs to.
            If at > 0 Then
                fnDebug($"XML Soap Check Response, XML {Msg}" & x & hold,
                                5)

                ' `at` is moved past the opening tag so Mid starts at the fault text. The
                ' closing tag is then searched for from that point onward.
                at = at + Len("<faultstring>")
                hd = InStr(at, hold, "</faultstring>")
                Msg = "At least 1 failure to reset the export state occurred "
                If hd > 0 Then
                    pOutFaultMessage = Trim(Mid(hold, at, hd - at))
                    ' The channel number shown is ThisStoreNdx + 1, so index 0 is reported as
                    ' Channel #1.
                    Msg =
                        $"Failure in communications. Fault String=" & vbCrLf & Trim(Mid(hold, at, hd - at)) &
                        " Channel #" & ThisStoreNdx + 1 & " " & FormStores.txtStoreName(ThisStoreNdx).Text &
                        ", Order=" & OrderIDStr
                    frmWebDownLoad.lblMsg.Text = Replace(Msg, x, " ")
                    ' When pReportErr is set the user gets a Yes/No/Cancel prompt. Otherwise
                    ' the message is only written to the debug log. Either way this branch
                    ' ends at ExitHere returning False.
                    If pReportErr Then
                        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, $"ERROR{vbTab}" & Msg,
                                "Click YES to continue, NO to terminate, Cancel to STOP ",
                                MsgBoxStyle.YesNoCancel,
                                MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343x) " & Msg
                            Exit Function
                        End If
                    Else
                        fnDebug(Msg, 5, False, , True)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343xB) " & Msg
                            Exit Function
                        End If
                    End If
                Else
                    ' An opening faultstring tag with no closing tag is reported as a general
                    ' communications error. retB is set to 2 and the reformatted response is
                    ' returned.
                    Msg = "Error in communications. For Interface " &
                          FormStores.txtStoreName(ThisStoreNdx).Text
                    If pReportErr Then
                        ErrorLogHandling.DoErrorsNoReturnCancelStop(Msg, $"ERROR{vbTab}" & Msg,
                                 "Click YES to continue, NO to terminate, Cancel to STOP ",
                                 MsgBoxStyle.YesNoCancel,
                                 MsgBoxResult.No, False, False, True, MsgBoxResult.Ok)
                        If retB = MsgBoxResult.Cancel Then
                            frmWebDownLoad.lblMsg.Text = "Cancelled (XMLDO00343Ex) " & Msg
                            Exit Function
                        End If
                    Else
                        fnDebug(Msg, 5, False, , True)
                    End If
                    hold = Replace(hold, ">", ">" & x)
                    pOutXMLResponse = (hold)
                    retB = 2
                    pOutReason = "Comm err "
                End If
            Else
                If InStr(hold, "<faultstring>") > 0 Then
                    Msg = "At least 1 failure to reset the export state occurred "
                    fnDebug($"XML Soap Check Response, XML {Msg}" & x & hold,
                                5)
                    hold = Replace(hold, ">", ">" & x)
                    pOutXMLResponse = (hold)
                    retB = 2
                    pOutReason = "faultstring "
                Else
                    ' No fault was found. A response containing the no-data marker, either as
                    ' typed or with its spaces removed, tells the caller there is nothing more
                    ' to fetch.
                    If pTag <> "" AndAlso InStr(hold, pTag) > 0 Then
                        pOutNoMore = True
                    Else
                        If Replace(pTag, " ", "") <> "" AndAlso InStr(hold, Replace(pTag, " ", "")) > 0 Then
                            pOutNoMore = True
                        End If
                    End If
                    ' Unlike the failure paths, the successful response is returned unchanged,
                    ' without added line breaks.
                    pOutXMLResponse = (hold)
                    XMLSoapCheckResponse = True
                End If
            End If
        End If
' Common exit. It logs the result, reason and fault text for every path except the readyState 0
' path.
ExitHere:
        fnDebug("XML Soap Check Response Exit " & XMLSoapCheckResponse & " " & pOutReason & " Fault=" & pOutFaultMessage,
                            5, False, , True)
        Exit Function
err_Renamed:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XMLSoap Check Response Err=" & Ern & " " & Erd & " from " & pFromWhere
        ' For this specific error number only, the handler waits and then Resume re-runs the
        ' failing statement. Each retry sleeps twice for the txtWebDelayUp value, so 240
        ' retries mean 480 sleeps in total.
        If Ern = -2147483638 AndAlso spinLoop < 240 Then
            If Not (pXMLHTTPObj Is Nothing) Then
                fnDebug(
                    "XML Soap Check Response Error=" & Ern & " " & Erd & " pXMLHTTPObj.ReadyState=" &
                    pXMLHTTPObj.readyState, 5)
            Else
            End If
            DoEvents()
            Sleep(Val(FormSettings.txtWebDelayUp.Text))
            DoEvents()
            Sleep(Val(FormSettings.txtWebDelayUp.Text))
            spinLoop = spinLoop + 1
            Resume
        End If
        ' In test runs the debugger stops, and Resume then retries the same statement.
        If MyTesting Then
            Debugger.Break()
            Resume
        End If
        ' CR and LF are flattened to spaces so the message fits on one log line and in
        ' pOutReason. The function then returns False through ExitHere.
        Msg = Replace(Replace(Replace(Msg, x, " "), vbCr, " "), vbLf, " ")
        Msg = "Unable to complete function " & vbCrLf & Msg
        pOutReason = Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, $"ERROR{vbTab}{vbTab}{vbTab}{vbTab}" & Msg,
                    "Click YES to continue, NO to terminate",
                    MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True,
                    MsgBoxResult.Ok)
        Resume ExitHere

    End Function

    Private Sub NotUsed()
    End Sub

    ''' <summary>
    ''' Submits all non-empty SKUs in one SynchInventoryItemList request. When pWaitFor is set,
    ''' it parses the per-SKU results and logs any failures as a warning. Returns True even when
    ''' some SKUs failed. Returns False only when the feature is off, the credentials or request
    ''' fail, no results come back, or an exception occurs.
    ''' </summary>
    Public Function CADoAddNewSKUBlock(ByVal pSKusAR As String(),
                          Optional ByVal pWaitFor As Boolean = True,
                          Optional ByVal pItemSkuFld As String = "N",
                          Optional ByRef pOutReason As String = Nothing) As Boolean
        Try
            Dim Skus As String
            Dim XMLi As String
            Dim ErrString As String
            Dim TheSKU As String

            ' Per-store switch. When the checkbox for the current store is unchecked, nothing
            ' is sent and the function returns False with reason "Not active ".
            If Not FormWebUpload.chkAddAutoActiveItems(ThisStoreNdx).Checked Then
                pOutReason = "Not active "
                GoTo ExitHere
            End If

            ' The credentials are loaded only when the password is still empty. Later calls
            ' reuse the module fields without running the housekeeper again.
            If CApswd = "" Then
                If Not ChannelAdvisorHouseKeeper(-4, pOutReason) Then
                    pOutReason = "Channel Advisors houskeeper failed " & pOutReason
                    GoTo ExitHere
                End If
            End If

            If pSKusAR Is Nothing OrElse pSKusAR.Length = 0 Then
                pOutReason = "no skus to process " & pOutReason
                GoTo ExitHere
            End If

            LabelUpdateUp("Doing Add New Sku blocks to Channel Advisor ")
            Skus = ""
            ' Builds one InventoryItemSubmit element per SKU and skips empty entries. For
            ' example, {"A1","","B2"} produces two elements.
            For Each XMLi In pSKusAR
                If XMLi <> "" Then
                    Skus = Skus & $"<web:InventoryItemSubmit><web:Sku>%item%</web:Sku></web:InventoryItemSubmit>".Replace("%item%", XMLi) & x
                End If
            Next

            XMLi = "<?xml version=""1.0"" encoding=""utf-8""?>"

            XMLRequest =
                $"<?xml version=""1.0"" encoding=""UTF-8""?><soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>  {vbCrLf}" &
                "<web:APICredentials>  " & vbCrLf &
                "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf &
                "</soapenv:Header>" & vbCrLf &
                "<soapenv:Body><web:SynchInventoryItemList><web:accountID>%AccntIdKW%</web:accountID><web:itemList>" &
                Skus & "</web:itemList></web:SynchInventoryItemList></soapenv:Body></soapenv:Envelope>"

            ' Fills in the key, password and account ID. This must happen before the masked
            ' copy below, which searches for these same values.
            XMLRequest = Replace(Replace(Replace(XMLRequest,
                                           "%DevlKeyKW%", CAKey), "%DevlPwdKW%", CApswd),
                           "%AccntIdKW%", CAAccnt)
            XMLRequest = Replace(XMLRequest,
                                 "%ItemSet%", Skus)

            ' The request saved to disk has the key, password and account replaced by KKK, PPP
            ' and aaaa, except in test runs.
            If MyTesting Then
                XMLi = XMLRequest
            Else
                XMLi = Replace(Replace(Replace(XMLRequest, CAKey, "KKK"), CApswd, "PPP"), CAAccnt, "aaaa")
            End If

            My.Computer.FileSystem.WriteAllText(ProdPath & "~CADoAddNewSKUBlock_Req_" &
                                                Now.ToString("yyyyMMdd_HHmmss") & ".xml",
                                                XMLi, False)
            ' pSKusAR(0) is safe here because empty arrays were rejected earlier, although
            ' that first entry may itself be an empty string.
            LabelUpdateUp("Doing Add New Sku blocks to Channel Advisor - sending request for " & pSKusAR.Length &
                          " SKUs starting with " & pSKusAR(0))


            If Not XMLSoapDoRequest(XMLRequest, XMLResponse, "", False,
                                    "SynchInventoryItemList", CAInventoryServiceCon, "",
                                    True, pWaitFor, Nothing, -5, , , ,
                                    -5, "", False, False, pOutReason) Then
                ErrString = "Failed To add/update SKU=" & TheSKU & " " & pOutReason
                ErrorLogHandling.WriteLog(ErrString, True, "", "", "", "", "", "")
                GoTo ExitHere
            End If
            ' Without waiting there is no response to check. The function returns True with a
            ' reason saying it did not wait.
            If pWaitFor Then
                LabelUpdateUp("Doing Add New Sku blocks to Channel Advisor - waiting for response request for " & pSKusAR.Length &
                              " SKUs starting with " & pSKusAR(0))
                Dim pColskuDontExist As List(Of String)
                Dim plColError As List(Of String)
                ' CheckSyncResults reads Sku, Result and ErrorMessage under soap:Body. It
                ' fills the error list and the matching SKU list, and returns a dictionary
                ' that must be non-empty for the call to count as successful.
                Dim retDct = CheckSyncResults(XMLResponse, TheFFN, Nothing, Nothing,
                                              plColError, pColskuDontExist,
                                              "soap:Body", "Sku",
                                              "Result", "ErrorMessage",
                                              pOutReason)
                If retDct Is Nothing OrElse retDct.Count = 0 Then
                    pOutReason = "Failed TypeOf check Sync Status " & pOutReason
                    LabelUpdateUp(pOutReason)
                    GoTo ExitHere
                End If

                ErrString = ""
                If plColError IsNot Nothing AndAlso plColError.Count > 0 Then
                    ' Errors and SKUs are paired by index. This assumes both lists have the
                    ' same length and order, because pColskuDontExist.Item(c) is read for each
                    ' error.
                    For c As Integer = 0 To plColError.Count - 1
                        ErrString = ErrString & plColError.Item(c) & " " & pColskuDontExist.Item(c) & ","
                    Next
                    LabelUpdateUp("The following synch request failed " & ErrString)
                    ErrorLogHandling.WriteLog($"WARNING{vbTab}{vbTab}{vbTab}The following synch request failed " & ErrString, False, "", "", "", "", "", "")
                End If
            Else
                pOutReason = "CA Do Add New SKU Block dont wait "
            End If

            CADoAddNewSKUBlock = True
        Catch ex As Exception
            pOutReason = "CA Do Add New SKU Err=" & ex.Message
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()

            ErrorLogHandling.DoErrorsNoReturn(pOutReason, $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}{TheName}{vbTab}" & pOutReason,
                                 "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True,
                                 MsgBoxResult.Ok)
        End Try

' Runs on every path, including after the Catch, so the status label and debug log always show the
' final result.
ExitHere:
        LabelUpdateUp("Channel Advisor update Of New SKU Block Complete ")
        fnDebug("CA Do Add New SKU Exit " & CADoAddNewSKUBlock & " Reason=" & pOutReason, 5, False, True, True)
        Exit Function


    End Function

    ''' <summary>
    ''' Asks the channel which of the given SKUs exist. It sends a DoesSkuExistList request for
    ''' at most pMax non-empty SKUs, then parses the last response into pOutDict and
    ''' pOutSkusDontExistsLO. Returns True even when parsing fails. Callers should check
    ''' pOutDict for Nothing.
    ''' </summary>
    Public Function CADoTheSKUsExist(ByVal pSKUsAR As String(),
                                     ByRef pOutSkusDontExistsLO As List(Of String),
                                     Optional ByRef pOutDict As Dictionary(Of String, Boolean) = Nothing,
                                     Optional ByVal pWaitFor As Boolean = True,
                                     Optional ByVal pMax As Integer = -2,
                                     Optional ByVal pXML As String = "",
                                     Optional ByRef pOutReason As String = "") As Boolean


        Dim i As Integer
        Dim Skus As String
        Dim ii As Integer, TheI As Integer
        Dim ErrString As String
        Dim brekLoop As Integer = 0
        ' These locals hide the module fields of the same names, so this function's request
        ' and response never overwrite the shared ones.
        Dim XMLRequest As String = ""
        Dim XMLResponse As String = ""
        pOutReason = ""

        ' A negative pMax means use the module default. A zero value, from either source,
        ' becomes 1 so the loops below have a non-zero step.
        If pMax < 0 Then pMax = DoSkuExistMax
        If pMax = 0 Then pMax = 1

        Try
            fnDebug($"CA Do The SKUs Exist Entered Wait={pWaitFor} Max={pMax}", 5, False, True, True)

            brekLoop = -1

            Dim colSkus As New List(Of String)

            ' Unlike CADoAddNewSKUBlock, the housekeeper runs on every call, not only when the
            ' password is empty.
            If Not ChannelAdvisorHouseKeeper(-4, pOutReason) Then
                pOutReason = "Channel Advisors housekeeper failed " & pOutReason
                GoTo ExitHere
            End If

            LabelUpdateUp("Channel Advisor requesting if SKUs exist for max number of " & pMax & " started")
            ' Because the step equals the range length, the body runs once with ii = 0. For
            ' example, with pMax = 3, brekLoop becomes 0, i runs 0 to 2, and only indices 0 to
            ' 2 are collected.
            For ii = 0 To pMax - 1 Step pMax
                brekLoop = brekLoop + 1
                For TheI = ii To ii + pMax - 1
                    i = TheI + (brekLoop * pMax)
                    ' Stops early when the array is shorter than the batch. The value of i
                    ' left here is checked again after the request.
                    If i >= pSKUsAR.Length Then
                        Exit For
                    End If
                    If pSKUsAR(i) <> "" Then
                        colSkus.Add(pSKUsAR(i))
                    End If

                Next

                Skus = ""
                For c As Integer = 0 To colSkus.Count - 1
                    Skus = Skus & "<web:string>" & colSkus(c) & "</web:string>" & vbCrLf
                Next
                ' If every collected SKU was empty, no request is sent and XMLResponse stays
                ' empty for the parsing step.
                If Skus <> "" Then
                    XMLRequest = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/""> <soapenv:Header>  " & vbCrLf &
                        "<web:APICredentials>  " & vbCrLf &
                        "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey>  <web:Password>%DevlPwdKW%</web:Password>  </web:APICredentials>  " & vbCrLf &
                        "</soapenv:Header>" & vbCrLf &
                        "<soapenv:Body><web:DoesSkuExistList><web:accountID>%AccntIdKW%</web:accountID>  <web:skuList>%skulist%</web:skuList></web:DoesSkuExistList></soapenv:Body></soapenv:Envelope>"
                    XMLRequest = Replace(Replace(Replace(XMLRequest,
                                "%DevlKeyKW%", CAKey), "%DevlPwdKW%", CApswd),
                               "%AccntIdKW%", CAAccnt)
                    XMLRequest = Replace(XMLRequest,
                                         kwCASKULists, Skus)

                    Dim before2 As Double = DateAndTime.Timer
                    LabelUpdateUp("Channel Advisor requesting if SKUs exist for max number of " & pMax & " started blockcnt=" & brekLoop)
                    ' A non-empty pXML replaces the built envelope entirely, but it is only
                    ' sent when at least one SKU was collected.
                    If pXML <> "" Then
                        XMLRequest = pXML
                    End If
                    If Not CAXMLSoapDoRequest(XMLRequest, XMLResponse, "", False,
                                "DoesSkuExistList", CAInventoryServiceCon, "",
                                True, pWaitFor, Nothing, -5, , , ,
                                -5, "", True, False, pOutReason) Then
                        ErrString = "Failed to add/update SKU= " & pOutReason
                        ErrorLogHandling.WriteLog(ErrString, True, "", "", "", "", "", "")
                        GoTo ExitHere
                    End If
                    before2 = DateAndTime.Timer - before2
                    ' When the whole array fit in the batch, brekLoop is set to 99999. That
                    ' makes the brekLoop = 0 argument below False. A partial batch leaves it
                    ' True.
                    If i >= pSKUsAR.Length Then
                        brekLoop = 99999
                        Exit For
                    End If
                End If

            Next

            If pWaitFor Then
                LabelUpdateUp("Channel Advisor - checking response of Does SKUs exist blockcnt=" & brekLoop)
                ' The raw response is saved with a per-second timestamp before it is parsed.
                My.Computer.FileSystem.WriteAllText(ProdPath & "~CADoTheSKUExist_" & Now.ToString("yyyyMMdd_HHmmss") & ".xml", XMLResponse, False)
                ' The parser fills pOutSkusDontExistsLO and returns the SKU dictionary, or
                ' Nothing on failure. Its reason text comes back through pOutReason.
                pOutDict =
                    DoesSkuExistsXML2Collections(XMLResponse, "", Nothing, Nothing,
                                                 pOutSkusDontExistsLO, brekLoop = 0, pOutReason)
                If pOutDict Is Nothing Then
                    LabelUpdateUp("Channel Advisor - checking response of Does SKUs exist failed  " & pOutReason & " for " & StoreName)
                Else
                    LabelUpdateUp("Channel Advisor - checking response of Does SKUs exist complete for " & StoreName)
                End If
            End If
            CADoTheSKUsExist = True
        Catch ex As Exception
            pOutReason = "CA Do The SKUs Exist  Err=" & ex.Message & " for " & StoreName
            If ex.InnerException IsNot Nothing Then
                pOutReason = pOutReason & " " & ex.InnerException.Message
            End If
            If MyTesting Then Debugger.Break()

            ErrorLogHandling.DoErrorsNoReturn(pOutReason, $"CRITICAL{vbTab}{InCntWorkingOn}{vbTab}{TheName}{vbTab}" & pOutReason,
                                 "Click YES to continue, NO to terminate",
                                 MsgBoxStyle.DefaultButton1 + MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True,
                                 MsgBoxResult.Ok)
        End Try
' Common exit that logs the result and reason for every path.
ExitHere:
        fnDebug("CA Do The SKUs Exist Exit " & CADoTheSKUsExist & " Reason=" & pOutReason, 5, False, True, True)

        Exit Function


    End Function


End Module
