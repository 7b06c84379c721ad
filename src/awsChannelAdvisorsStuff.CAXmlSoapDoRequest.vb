Imports MSXML2

Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' The result is True when the reply passes the checks, or when there is nothing to wait
    ''' for. It is False when stopped, failed or incomplete. With pCheckResponse set, the result
    ''' comes from XMLSoapDoRequestCheckStatus. All count outputs are reset on entry, and only
    ''' pOutIssuedCnt is raised here.
    ''' </summary>
    Public Function CAXMLSoapDoRequest(ByVal pXMLRequest As String, ByRef pOutXMLResponse As String, Optional ByVal pNoDataString As String = "", Optional ByRef pOutNoMore As Boolean = False, Optional ByVal pSoapAction As String = "", Optional ByVal pURLService As String = "OrderService.asmx", Optional ByRef pOutFaultMessage As String = "", Optional ByVal pReportErr As Boolean = True, Optional ByVal pWaitFor As Boolean = True, Optional ByRef pXMLHTTPObj As XMLHTTP = Nothing, Optional ByVal pThisStoreNdx As Short = -5, Optional ByRef pOutIssuedCnt As Integer = 0, Optional ByRef pOutSucceededCnt As Integer = 0, Optional ByRef pOutFailedCnt As Integer = 0, Optional ByVal pSleepSecsInt As Integer = -5, Optional ByVal pCAVOverride As String = "", Optional ByVal pLetThru As Boolean = False, Optional ByVal pCheckResponse As Boolean = True, Optional ByRef pOutReason As String = "") As Boolean

        Dim i As Short
        Dim j As Short
        Dim txtr2 As Object = ""
        Dim txtReceived2 As Object = ""
        Dim aa2 As Object = ""
        Dim strDoc As String
        Dim retval As Boolean
        Dim DoIdx As Short = 0
        Dim NoDataString As String = ""
        ' The global store index is used unless pThisStoreNdx is 0 or more. The default of -5
        ' keeps the global value.
        Dim ThisStoreNdx As Short = aaaBase.ThisStoreNdx
        ' WebDelay is in seconds. The default of -5 reads the settings box instead. Val turns
        ' non-numeric text into 0, which turns off every extra wait below.
        Dim WebDelay As Integer = pSleepSecsInt
        Dim SoapEnv As String
        Dim callback As String

        ' Any runtime error goes to the handler, which may retry the failing statement with
        ' Resume.
        On Error GoTo XMLSoapDoRequestErr

        ' The outputs are cleared first so that callers see empty values even on early exits.
        pOutReason = ""
        pOutIssuedCnt = 0
        pOutFailedCnt = 0
        pOutSucceededCnt = 0

        If pThisStoreNdx > -1 Then
            ThisStoreNdx = pThisStoreNdx
        End If

        If WebDelay < 0 Then
            WebDelay = CInt(Val(aaaBase.FormSettings.txtWebDelayUp.Text))
        End If

        ' DoEvents lets the UI set bStop. bStop is checked here, before the send and after the
        ' reply. retB = 2 marks a stop, and clearing bStop lets the next call run.
        DoEvents()

        If bStop = True Then
            bStop = False
            retB = 2
            Return False
        End If

        ' An empty request counts as success with reason "No XML", and nothing is sent.
        If pXMLRequest = "" Then
            i = i
            pOutReason = "No XML"
            CAXMLSoapDoRequest = True
            GoTo XMLSoapDoRequestExit
        End If

        aa2 = ""

        retB = 0
        ' A caller's XMLHTTP object is reused. Because the parameter is ByRef, a newly created
        ' object is handed back to the caller.
        If pXMLHTTPObj Is Nothing Then
            pXMLHTTPObj = New XMLHTTP
        Else
            i = i
        End If

        aa2 = pXMLRequest
        ' Only the log copy is masked, and pXMLRequest itself is left as it is.
        aa2 = Replace(Replace(Replace(aa2, CApswd, "nnnnn"), CAKey, "......"), CAAccnt, "aaaaa")
        callback = "XML Soap DO Request Entered Wait=" & pWaitFor & x & aa2
        fnDebug(callback)

        pOutXMLResponse = ""

        ' A caller's non-blank pNoDataString overrides the form value. The result is passed to
        ' the status check.
        NoDataString = My.Forms.frmSpecial.txtXMLNoDataString.Text
        If pNoDataString <> "" Then
            NoDataString = pNoDataString
        End If

        Dim StrAction As String
        Dim StrBody As String
        Dim useURL As String

        StrAction = ""
        StrBody = ""
        useURL = ""

        StrAction = txtSoapAction

        ' The default action is split on "/". For example, pSoapAction "SubmitOrder" replaces
        ' the last element GetOrderList, and the join gives the same address ending in
        ' /SubmitOrder.
        sAR = Split(txtSoapAction, "/")

        sarCnt = UBound(sAR)

        ' A bare name replaces the last segment. A value starting with http is used whole. A
        ' blank value keeps the default action.
        If sarCnt > -1 AndAlso pSoapAction <> "" AndAlso LCase(Left$(pSoapAction, 4)) <> "http" Then
            useURL = sAR(sarCnt)
            sAR(sarCnt) = pSoapAction

            StrAction = Join(sAR, "/")
        ElseIf LCase(Left$(pSoapAction, 4)) = "http" Then
            StrAction = pSoapAction
        End If

        ' A service value that already starts with http is used as given. Otherwise the API
        ' root, a version segment and the service name are joined. The version is "v6" unless
        ' the combo box is non-blank, and pCAVOverride beats both. The default
        ' "OrderService.asmx" therefore ends in /v6/OrderService.asmx.
        useURL = pURLService
        If LCase(Left$(useURL, 4)) <> "http" Then

            Dim CAVersion As String
            CAVersion = "v6"

            If aaaBase.FormCartDefaults.cboAPIVersionCA.Text <> "" Then
                CAVersion = aaaBase.FormCartDefaults.cboAPIVersionCA.Text
            End If

            If pCAVOverride <> "" Then
                CAVersion = pCAVOverride
            End If

            useURL = "https://api.channeladvisor.com/ChannelAdvisorAPI/" & CAVersion & "/" & pURLService
        End If


        ' In test mode the address, the action and the raw request are written to files.
        If MyTesting Then
            My.Computer.FileSystem.WriteAllText(Ztemp & "CA Url.txt", useURL & vbCrLf & "Action=" & StrAction, False)
            My.Computer.FileSystem.WriteAllText("Z:\Temp\XMLDEGxx.xml", pXMLRequest, False)
        End If

        ' With TestingDontUpdate set, the first pass halts in the debugger. From the second
        ' call on, the function returns True without sending, unless pLetThru is set.
        If MyTesting Then
            If TestingDontUpdate = True Then
                i = i
                If TestingDoneSwt12 = False Then
                    TestingDoneSwt12 = True
                    Stop
                End If
                TestingSwtCnt12 += 1
                If TestingSwtCnt12 > 1 Then
                    If pLetThru = False Then
                        CAXMLSoapDoRequest = True
                        Return True
                    End If
                End If
            End If
        End If

        DoEvents()
        If bStop = True Then
            bStop = False
            retB = 2
            GoTo XMLSoapDoRequestExit
        End If

        'Send the SOAP request
        pXMLHTTPObj.open("POST", useURL, Not pWaitFor OrElse WebDelay > 0)
        ' The Content-Type is text/xml, and the connection is closed after each exchange.
        pXMLHTTPObj.setRequestHeader("Content-Type", "text/xml")
        pXMLHTTPObj.setRequestHeader("Connection", "close")

        txtr2 = StrAction
        If Left$(LCase(txtr2), 4) <> "http" Then
            txtr2 = CAWebServicesURLCon & txtr2
        End If
        pXMLHTTPObj.setRequestHeader("SOAPAction", txtr2)

        StrBody = pXMLRequest
        ' The UTF-8 declaration is added only when the body does not begin with "<?xml".
        If StrBody.StartsWith("<?xml") = False Then
            StrBody = "<?xml version=""1.0"" encoding=""utf-8""?>" & StrBody
        End If

        ' CAReplaceKWs runs before the character conversion, so any text it inserts is
        ' converted too.
        StrBody = CAReplaceKWs(StrBody)

        StrBody = CommonCharReplace.XMLReplaceToXML(StrBody)

        txtSent = StrBody

        ' ReqNo is static, so it counts across calls. It numbers the test dump files; request
        ' 7, for example, gives "CAReq0007_" followed by a timestamp.
        Static ReqNo As Long = 0
        ReqNo += 1

        If MyTesting Then
            XMLDeb(StrBody, True, "", "", "CAReq" & Format(ReqNo, "0000") & "_" & Format(Now, "yyyyMMddHHmmss") & "_" & DateAndTime.Timer & ".xml")
            My.Computer.FileSystem.WriteAllText(Ztemp & "~CAReq" & Format(ReqNo, "0000") & "_" & Format(Now, "yyyyMMddHHmmss") & "_" & DateAndTime.Timer & ".xml", StrBody, False)
        End If

        If bStop Then
            bStop = False
            retB = 2
            GoTo XMLSoapDoRequestExit
        End If

        ' The send is counted as issued. With pWaitFor False, the function returns True at
        ' once and leaves the reply on pXMLHTTPObj for the caller.
        pXMLHTTPObj.send(StrBody)
        pOutIssuedCnt += 1

        If Not pWaitFor Then
            CAXMLSoapDoRequest = True
            pOutReason = "Not Waiting "
            GoTo XMLSoapDoRequestExit
        End If

        If MyTesting Then
            If TestingDontUpdate = True Then
                i = i
                If CATestingDoneSwt2 = False Then
                    CATestingDoneSwt2 = True
                    Stop
                End If
                CATestingDoneCnt2 += 1
                If CATestingDoneCnt2 > 1 Then
                    CAXMLSoapDoRequest = True
                    Return True
                End If
            End If
        End If

        txtReceived2 = ""
        ' readyState 0 means the request never started. The function logs this and exits with
        ' the result still False.
        If pXMLHTTPObj.readyState = 0 Then
            pOutReason = "Uninitialized XML state "
            fnDebug(pOutReason)
        Else
            ' The loop polls up to 30 times and stops early at readyState 4. Each pass
            ' otherwise sleeps WebDelay*2 half-seconds, which is WebDelay seconds. WebDelay 3
            ' allows about 90 seconds; with 0 the request was sent synchronously and is already complete.
            For i = 1 To 30
                System.Windows.Forms.Application.DoEvents()
                If pXMLHTTPObj.readyState = 4 Then
                    Sleep(200)
                    Exit For
                End If
                If WebDelay > 0 Then
                    For j = 1 To WebDelay * 2
                        DoEvents()
                        Sleep(500)
                    Next
                End If
            Next

            ' The expected closing tag plus CRLF is 18 characters and is used for the end
            ' check below.
            SoapEnv = "</soap:Envelope>" & vbCrLf

            ' If the request is still incomplete after polling, the reason records its
            ' readyState and the function exits False.
            If pXMLHTTPObj.readyState = 4 Then

            Else
                pOutReason = "Incomplete XML send " & pXMLHTTPObj.readyState
                fnDebug(pOutReason)
                GoTo XMLSoapDoRequestExit
            End If

            ' The reply must have both statusText "OK" and status 200. Otherwise retB is set
            ' to 2 and the result is False.
            If pXMLHTTPObj.statusText = "OK" AndAlso pXMLHTTPObj.status = 200 Then
            Else
                i = i
                strDoc = "XML Soap Do Request, status not ok " & pXMLHTTPObj.status & " " & pXMLHTTPObj.statusText
                fnDebug(strDoc)
                pOutReason = "error " & pXMLHTTPObj.status & " " & pXMLHTTPObj.statusText
                retB = 2
                GoTo XMLSoapDoRequestExit
            End If

            txtr2 = Replace(pXMLRequest, ">", ">" & vbCrLf)
            txtReceived2 = pXMLHTTPObj.responseText

            ' Every completed reply is saved under the program path with a timestamped name.
            ' The three account values are replaced by placeholders.
            My.Computer.FileSystem.WriteAllText(OSCommon.ProdPath & "~CAXMLDoRequestResp_" & Now.ToString("yyyyMMdd_HHmmss") & ".xml", Replace(Replace(Replace(txtReceived2, CAAccnt, "aaa"), CApswd, "ppp"), CAMyAccnt, "ccc"), False)

            If Len(txtReceived2) >= 20000 Then
                i = i
            Else
                If txtReceived2 = "" Then
                    pOutReason = pOutReason & " no xml returned "
                    GoTo XMLSoapDoRequestExit
                End If
            End If

            ' An exact match with the trailing CRLF passes. A reply whose last 16 characters
            ' are the bare tag also passes. Any other ending is only logged, and processing
            ' continues.
            If Right$(txtReceived2, Len(SoapEnv)) <> SoapEnv Then
                If Right$(txtReceived2, Len(SoapEnv) - 2) = Left$(SoapEnv, Len(SoapEnv) - 2) Then

                Else
                    i = i
                    strDoc = "XML Soap Do Request, end tag not found  " & Right$(txtReceived2, Len(SoapEnv))
                    fnDebug(strDoc)
                End If
            End If

            ' In test mode the reply is passed to XMLDeb, and the text read back from strDoc
            ' replaces it.
            If MyTesting Then
                strDoc = txtReceived2
                XMLDeb(strDoc, True, "", "", "CAResp" & Format(ReqNo, "0000") & "_" & Format(Now, "yyyyMMddHHmmss") & "_" & DateAndTime.Timer & ".xml")
                txtReceived2 = strDoc
            End If

            DoEvents()
            If bStop = True Then
                bStop = False
                retB = 2
                GoTo XMLSoapDoRequestExit
            End If

            ' The response is set before the status check, which also receives pOutXMLResponse
            ' as an argument.
            pOutXMLResponse = txtReceived2

            ' With pCheckResponse False, the function returns True and the caller must judge
            ' the reply.
            If pCheckResponse Then
                retval = XMLSoapDoRequestCheckStatus(txtReceived2, ThisStoreNdx, pOutFaultMessage, pOutXMLResponse, NoDataString, pReportErr, pOutNoMore, pXMLHTTPObj, pOutReason)
                CAXMLSoapDoRequest = retval
            Else
                CAXMLSoapDoRequest = True ' up to caller to look at response
            End If
        End If

' This is the common exit for every path. It logs the result, the reason and the fault message.
XMLSoapDoRequestExit:
        fnDebug("XML Soap Do Request Exit " & CAXMLSoapDoRequest & " " & pOutReason & " " & pOutFaultMessage)
        Exit Function

XMLSoapDoRequestErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Soap De Request Err=" & Ern & " " & Erd
        ' For this error number, the handler waits WebDelay seconds as two half-length sleeps
        ' and retries the failing statement. It does this up to 120 times, counted by DoIdx.
        ' WebDelay 2, for example, allows at most 240 seconds.
        If Ern = -2147483638 Then

            If DoIdx < 120 Then
                fnDebug("XML Soap Do Request 794 pXMLHTTPobj.ReadyState=" & pXMLHTTPObj.readyState)
                DoEvents()
                If WebDelay > 0 Then
                    Sleep(WebDelay * 500)
                End If
                DoEvents()
                If WebDelay > 0 Then
                    Sleep(WebDelay * 500)
                End If

                DoIdx += 1

                If MyTesting Then
                    Stop
                    Return False
                    Resume
                End If
                Resume
            End If

        End If

        ' In test mode, any other error halts in the debugger and returns False.
        If MyTesting Then
            Stop
            Return False
        End If

        ' Other errors, or running out of retries, are logged through DoErrorsNoReturn and
        ' recorded in the reason. The handler then resumes at the common exit, and the result
        ' keeps whatever value it already had.
        Msg = "CA XML Soap Do request is Unable to complete function " & vbCrLf & Msg
        ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        pOutReason = "Error Err X  " & Msg
        Resume XMLSoapDoRequestExit

    End Function
End Module
