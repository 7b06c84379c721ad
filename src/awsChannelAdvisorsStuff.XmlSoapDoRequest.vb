Imports System.IO
Imports System.ComponentModel
Imports System.Web.HttpUtility
Imports Newtonsoft

Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' Default SOAPAction. XMLSoapDoRequest splits it on "/" and swaps the last segment for a short
    ''' action name, so the value must end with the action name after a slash.
    ''' </summary>
    Private Const txtSoapAction As String = "http://api.channeladvisor.com/webservices/GetOrderList"  'https://api.channeladvisor.com/ChannelAdvisorAPI/v3/OrderService.asmx?WSDL

    ''' <summary>
    ''' Base prefix put in front of a SOAPAction that does not already start with "http".
    ''' </summary>
    Private Const CAWebServicesURLCon As String = "http://api.channeladvisor.com/webservices/"

    ''' <summary>
    ''' Builds a GetOrderList request three times in a row. Each assignment replaces XMLRequest, so
    ''' only the value from XMLSoapBuildRequest reaches XMLSoapDoRequest, which gets no HTTP object
    ''' and creates its own.
    ''' </summary>
    Private Sub cmdRequest_Click_NOT_USED()

        Dim XMLHTTPobj As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass

        Dim sReq As String
        Dim XXXX As Boolean = False         'eliminate warning

        'using hard coded 
        On Error GoTo L3
        sReq = ""                                  '7-31-2018

        sReq = "<?xml version=""1.0"" encoding=""utf-8""?>" & x

        sReq = sReq & SoapGetOrderList

        ' Nested Replace calls fill the developer key, password and account ID into the template
        ' in one expression.
        XMLRequest = Replace(Replace(Replace(sReq, "%DevlKeyKW%", CAKey), "%DevlPwdKW%", CApswd), "%AccntIdKW%", CAAccnt)

        'ADD header etc 
        Dim XMLoaderVer As String = "v3"

        ' A non-empty version on the settings form replaces the "v3" default in the service path.
        ' For example, "v6" gives a path ending in v6/OrderService.asmx.
        If frmSettings.cboAPIVersionCA.Text <> "" Then      '05/12/2023
            XMLoaderVer = frmSettings.cboAPIVersionCA.Text
        End If

        ' The third argument False opens the connection in synchronous mode.
        XMLHTTPobj.Open("POST", "https://api.channeladvisor.com/ChannelAdvisorAPI/" & XMLoaderVer & "/OrderService.asmx", False)

        'parameter set to action.action.type
        XMLHTTPobj.setRequestHeader("Content-Type", "text/xml")
        XMLHTTPobj.setRequestHeader("Connection", "close")

        XMLHTTPobj.setRequestHeader("SOAPAction", txtSoapAction)

        XMLRequest = "<soapenv:Envelope" & _
            "xmlns: soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" & _
            "xmlns: web = ""http://api.channeladvisor.com/webservices/""" & _
            "xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" & _
            "<soapenv:Header><web:APICredentials>"     'NOTE has both Head open and close

        XMLRequest = XMLRequest & _
            "<!--Optional:--><web:DeveloperKey>YOUR-DEVELOPER-KEY</web:DeveloperKey><!--Optional:-->"

        XMLRequest = XMLRequest & _
            "<web:Password>YOUR-PASSWORD</web:Password>" & _
            "</web:APICredentials>" & _
            "</soapenv:Header>" & _
            "<soapenv:Body>" & _
            "<web:GetOrderList>" & _
            "<!--Optional:-->" & _
            "<web:accountID>YOUR-ACCOUNT-ID</web:accountID>" & _
            "<!--Optional:-->" & _
            "<web:orderCriteria>" & _
            "<ord:OrderCreationFilterBeginTimeGMT>2007-02-11T15:11:43</ord:OrderCreationFilterBeginTimeGMT>" & _
            "<ord:OrderCreationFilterEndTimeGMT>2007-02-12T15:11:43</ord:OrderCreationFilterEndTimeGMT>" & _
            "<ord:DetailLevel>Medium</ord:DetailLevel>" & _
            "<!--Optional:-->" & _
            "<ord:OrderStateFilter>Active</ord:OrderStateFilter>" & _
            "<ord:PaymentStatusFilter>Cleared</ord:PaymentStatusFilter>" & _
            "<ord:CheckoutStatusFilter>Completed</ord:CheckoutStatusFilter>"

        'http://api.channeladvisor.com/terminologydocumentation/orders/OrderService.asmx/GetOrderList

        '2 send request

        XMLRequest = XMLSoapBuildRequest(True, False, True, "999", "1", Nothing, "NoChange", "NoChange", "NoChange", Nothing, Nothing, False)

        ' Only the request and the service name are passed, so the default SOAPAction is used, the
        ' reply lands in XMLResponse and the Boolean result is dropped.
        XMLSoapDoRequest(XMLRequest, XMLResponse, , False,
                    , "OrderService.asmx")
        Exit Sub

L3:

        ' Err is copied first, because later calls can reset it.
        Ern = Err.Number
        Erd = Err.Description
        Msg = "cmd Request Err=" & Ern & " " & Erd

        ' In testing, the code stops in the debugger and Resume runs the failing statement again.
        If MyTesting Then
            Stop
            Resume
        End If

        Msg = "Unable to complete function " & x & Msg

        ' Outside testing, the message goes to DoErrorsNoReturn with a Yes/No choice and then the
        ' sub ends.
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Sub

    ''' <summary>
    ''' Sends one SOAP request and, when pWaitFor is set, polls until the reply is complete, then
    ''' checks status and the closing tag. The return value is True when the status check passes,
    ''' when not waiting, when pCheckResponse is off, when the request is empty, or on the testing
    ''' short-circuit. pOutReason carries the text of most other outcomes.
    ''' </summary>
    Public Function XMLSoapDoRequest(ByVal pXMLRequest As String, ByRef pOutXMLResponse As String _
                 , Optional pNoDataString As String = "",
                 Optional ByRef pOutNoMore As Boolean = False,
                 Optional pSoapAction As String = "",
                 Optional pURLService As String = "OrderService.asmx",
                 Optional ByRef pOutFaultMessage As String = "",
                 Optional pReportErr As Boolean = True,
                 Optional pWaitFor As Boolean = True,
                 Optional ByRef pXMLHTTPObj As MSXML2.XMLHTTP = Nothing,
                 Optional pThisStoreNdx As Int16 = -5,
                 Optional ByRef pOutIssuedCnt As Int32 = 0,
                 Optional ByRef pOutSucceededCnt As Int32 = 0,
                 Optional ByRef pOutFailedCnt As Int32 = 0,
                 Optional pSleepSecsInt As Int32 = -5,
                 Optional pCAVOverride As String = "",
                 Optional pCheckResponse As Boolean = True,
                 Optional pLetThru As Boolean = False,
                 Optional ByRef pOutReason As String = "") As Boolean

        Dim BdoMsxmlReq As Int16
        Dim XDoMsxmlReq As String
        Dim Retx As Int16
        Dim oDoResponse As Int16 = 0
        Dim lineX As String
        Dim bErrReported As Boolean
        Dim EE As Int16 = 0
        Dim E2 As Int16
        Dim fault As String
        Dim URLa As String
        Dim Actiona As String
        Dim TempS As String

        Dim NoDataString As String
        Dim Bofile As Boolean = False
        Dim doRetryCnt As Int16 = 0

        Dim vRequest As String
        Dim Vresponse As String
        Dim vsstring2End As String
        Dim Xconstr As String
        Dim vNoDataString As String

        Dim CAWebServicesURL As String
        Dim CaWebServicesSoapAction As String

        Dim pNDX As Int16
        Dim Caction As String

        ' The store index defaults to the global ThisStoreNdx; any caller value of 0 or more
        ' replaces it, so the -5 default means "use the global".
        Dim pThisStoreNdxSave As Int16 = ThisStoreNdx         '10/17/2021
        ' A negative delay is read from the settings text box through Val. For example, "3" makes
        ' each polling pass wait 6 × 500 ms = 3 s.
        Dim nSleepSecsSave As Int32 = pSleepSecsInt           '10/17/2021

        Dim nWebVersion As String       '04/26/2023

        Const faultH As String = "<faultstring>"
        Const faultT As String = "</faultstring>"

        ' Any runtime error jumps to L2, which can retry the failing statement with Resume.
        On Error GoTo L2

        ' Outputs are cleared first, so a caller never reads values left from an earlier call.
        pOutReason = ""

        pOutIssuedCnt = 0
        pOutFailedCnt = 0
        pOutSucceededCnt = 0

        If pThisStoreNdx > -1 Then

            pThisStoreNdxSave = pThisStoreNdx

        End If

        If nSleepSecsSave < 0 Then
            nSleepSecsSave = Val(FormSettings.txtWebDelayUp.Text)

        End If

        ' Stop check before anything is built; it leaves the Boolean result unset, so the function
        ' returns False.
        DoEvents()
        If bStop Then
            bStop = False
            retB = 2
            Exit Function

        End If


        ' An empty request ends the call with True and the reason "No XML", not with an error.
        If pXMLRequest = "" Then
            EE = EE
            pOutReason = "No XML"
            Bofile = True

        Else

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText("Z:\Temp\XMLDEGxx.xml", pXMLRequest, False)
            End If


            TempS = ""
            retB = 0

            ' Creates the HTTP object only when the caller gave none; being ByRef, the new object
            ' goes back to the caller for reuse or later reading.
            If pXMLHTTPObj Is Nothing Then
                pXMLHTTPObj = New MSXML2.XMLHTTP
            Else
                EE = EE
            End If

            'short circuited   ( 8/20/2019)
            TempS = pXMLRequest

            TempS = Replace(Replace(Replace(TempS, CApswd, "nnnnn"), CAKey, "......"), CAAccnt, "aaaaa")
            CommonM.fnDebug(("XML Soap DO Request Entered Wait=" & pWaitFor & x & TempS), 5, False, True, True, False, False, 100000, 10000000)

            pOutXMLResponse = ""


            ' The no-data marker comes from the special form unless the caller supplies one; it is
            ' only passed on to the status check.
            NoDataString = frmSpecial.txtXMLNoDataString.Text
            If pNoDataString <> "" Then
                NoDataString = pNoDataString
            End If


            URLa = ""
            Actiona = ""
            TempS = ""

            ' Action resolution. With an empty pSoapAction the default stays. "Ping" replaces the
            ' last segment, giving the default path ending in /Ping. A value starting with "http"
            ' is used unchanged.
            URLa = txtSoapAction

            Dim SarAction As String

            sAR = Split(txtSoapAction, "/")

            CommonM.sarCnt = UBound(sAR)
            'presumes action is at theh end
            If CommonM.sarCnt > -1 AndAlso pSoapAction <> "" AndAlso LCase(Left(pSoapAction, 4)) <> "http" Then

                TempS = sAR(sarCnt)
                sAR(sarCnt) = pSoapAction

                URLa = Join(sAR, "/")

            ElseIf LCase(Left(pSoapAction, 4)) = "http" Then

                URLa = pSoapAction

            End If

            '04-01-2022
            TempS = pURLService
            ' A relative service name is expanded to a full path. The version is chosen by
            ' priority: "v6", then the defaults form combo, then pCAVOverride last. For example,
            ' "OrderService.asmx" with override "v7" ends in v7/OrderService.asmx.
            If LCase(Left(TempS, 4)) <> "http" Then
                nWebVersion = "v6"
                If FormCartDefaults.cboAPIVersionCA.Text <> "" Then     '05/12/2023
                    nWebVersion = FormCartDefaults.cboAPIVersionCA.Text
                End If

                If pCAVOverride <> "" Then
                    nWebVersion = pCAVOverride  '04/17/2024
                End If

                TempS = "https://api.channeladvisor.com/ChannelAdvisorAPI/" & nWebVersion & "/" & pURLService

            End If

            If MyTesting Then
                My.Computer.FileSystem.WriteAllText(Ztemp & "CA Url.txt", TempS & vbCrLf &
              "Action=" & URLa, False)
            End If

            ' Testing checkpoint. The first pass stops in the debugger; later passes return True
            ' without sending unless pLetThru is set.
            If MyTesting AndAlso TestingDontUpdate Then
                EE = EE
                If XMLTestingDoneSwt3 = False Then
                    XMLTestingDoneSwt3 = True
                    Stop
                End If
                XMLTestingSwtCnt3 += 1
                If XMLTestingSwtCnt3 > 1 Then
                    If pLetThru = False Then
                        Bofile = True
                        Return True
                    End If
                End If
            End If

            ' A stop request here skips the send and leaves through L1 with a False result.
            DoEvents()
            If bStop Then
                bStop = False
                retB = 2
                GoTo L1
            End If

            'soap sends one file at a time set pNDX = xxxx  ( file list is set up previously)

            pXMLHTTPObj.Open("POST", TempS, Not pWaitFor OrElse nSleepSecsSave > 0)

            ' The Open just above is synchronous only when waiting with no delay set; otherwise it
            ' is asynchronous. That is why readyState is polled after Send.
            pXMLHTTPObj.setRequestHeader("Content-Type", "text/xml")

            pXMLHTTPObj.setRequestHeader("Connection", "close")
            ' A short action name becomes absolute under the webservices base before it goes in
            ' the header.
            TempS = URLa
            If Left(LCase(TempS), 4) <> "http" Then
                TempS = CAWebServicesURLCon & TempS
            End If

            pXMLHTTPObj.setRequestHeader("SOAPAction", TempS)


            vRequest = pXMLRequest

            ' Adds a UTF-8 declaration only when the request does not already start with one.
            If Not vRequest.StartsWith("<?xml") Then
                vRequest = "<?xml version=""1.0"" encoding=""utf-8""?>" & vRequest    'mere default
            End If

            vRequest = CAReplaceKWs(vRequest)

            'using no parms did not work, seems after a while it seems to load XML but server returns fault
            vRequest = CommonCharReplace.XMLReplaceToXML(vRequest)

            txtSent = vRequest

            ' The counter goes up before the dump, so request and response files from one call
            ' share a number.
            XMLDebCnt3 += 1
            If MyTesting Then

                My.Computer.FileSystem.WriteAllText(Ztemp & "CAReq_" & XMLDebCnt3.ToString("0000") & "_" & Now.ToString("yyyyMMddHHmmss") & "_" & DateAndTime.Timer & ".xml", vRequest, False)

            End If

            If bStop Then
                bStop = False
                retB = 2
                GoTo L1
            End If

            ' With pWaitFor False, the call returns True right after Send; the reply must then be
            ' read by the caller from pXMLHTTPObj.
            pXMLHTTPObj.Send(vRequest)
            pOutIssuedCnt += 1
            If pWaitFor = False Then
                Bofile = True
                pOutReason = "Not Waiting "    '04/07/2023
                GoTo L1
            End If


            If MyTesting AndAlso TestingDontUpdate Then
                EE = EE
                If TestingDoneSwt2 = False Then
                    TestingDoneSwt2 = True
                    Stop
                End If
                TestingDoneCnt2 += 1
                If TestingDoneCnt2 > 1 Then
                    If pLetThru = False Then
                        Bofile = True
                        Return True
                    End If
                End If
            End If

            Actiona = ""

            ' A readyState of 0 after Send means the request never started; the result stays False
            ' with the reason logged.
            If pXMLHTTPObj.readyState = 0 Then      '04/07/2023
                pOutReason = "Uninitialized XML state "
                fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)

            Else

                ' Up to 30 passes, each checking for readyState 4 (complete) and then sleeping
                ' nSleepSecsSave × 2 × 500 ms. A 3-second delay gives at most about 90 s; a delay
                ' of 0 gives 30 quick checks with no pause.
                For EE = 1 To 30

                    Application.DoEvents()
                    If pXMLHTTPObj.readyState = 4 Then
                        Sleep(200)
                        Exit For

                    End If

                    If nSleepSecsSave > 0 Then
                        For E2 = 1 To nSleepSecsSave * 2
                            DoEvents()
                            Sleep(500)
                        Next
                    End If
                Next


                ' Closing tag expected at the end of the response, with a trailing CRLF.
                XDoMsxmlReq = "</soap:Envelope>" & vbCrLf

                ' When polling ran out, the result stays False and the current readyState is put
                ' in the reason.
                If pXMLHTTPObj.readyState <> 4 Then
                    pOutReason = "Incomplete XML send " & pXMLHTTPObj.readyState
                    fnDebug(pOutReason, 5, False, True, True, False, False, 100000, 10000000)

                Else

                    ' Both statusText "OK" and status 200 are required. A reply with status 500,
                    ' for example, is logged and returns False without its body being copied out.
                    If pXMLHTTPObj.statusText <> "OK" OrElse pXMLHTTPObj.status <> 200 Then 'valid reply but error somewhere  'xmlhttp.responseText works also
                        EE = EE

                        fnDebug("XML Soap Do Request, status not ok " & pXMLHTTPObj.status & " " & pXMLHTTPObj.statusText, 5, False, True, True, False, False, 100000, 10000000)
                        pOutReason = "error " & pXMLHTTPObj.status & " " & pXMLHTTPObj.statusText
                        retB = 2
                    Else
                        'now to startreq
                        TempS = Replace(pXMLRequest, ">", ">" & vbCrLf)

                        TempS = pXMLHTTPObj.responseText

                        If Len(TempS) >= 20000 Then
                            EE = EE
                        Else
                            If TempS = "" Then
                                pOutReason &= " no xml returned "
                                GoTo L1

                            End If
                        End If

                        ' The tail is checked twice. It first compares the last 18 characters with
                        ' the tag plus CRLF, then the last 16 with the bare tag, so a reply ending
                        ' in "</soap:Envelope>" with no line break passes. A mismatch is only
                        ' logged.
                        If Right(TempS, Len(XDoMsxmlReq)) <> XDoMsxmlReq Then

                            If Right(TempS, Len(XDoMsxmlReq) - 2) <> Left(XDoMsxmlReq, Len(XDoMsxmlReq) - 2) Then

                                EE = EE
                                fnDebug("XML Soap Do Request, end tag not found  " & Right(TempS, Len(XDoMsxmlReq)), 5, False, True, True, False, False, 100000, 10000000)
                            End If

                        End If

                        If MyTesting Then

                            My.Computer.FileSystem.WriteAllText(Ztemp & "CAResp_" & XMLDebCnt3.ToString("0000") & "_" & Now.ToString("yyyyMMdd_HHmmss") & ".xml", TempS, False)   '10/30/2019

                        End If


                        ' The response is stored before the stop check, so the caller has it even
                        ' when stopped here.
                        pOutXMLResponse = TempS
                        DoEvents()
                        If bStop Then
                            bStop = False
                            retB = 2
                            GoTo L1

                        End If

                        ' With checking on, XMLSoapDoRequestCheckStatus decides the result and may
                        ' fill the fault message, the no-more flag and the reason. With checking
                        ' off, any 200 reply counts as success.
                        If pCheckResponse Then
                            Bofile = XMLSoapDoRequestCheckStatus(TempS, pThisStoreNdxSave, pOutFaultMessage, pOutXMLResponse, NoDataString, pReportErr, pOutNoMore, pXMLHTTPObj, pOutReason)
                        Else
                            Bofile = True
                        End If

                    End If
                End If

            End If
        End If

' Common exit: every path after setup logs the result and reason here before returning.
L1:
        fnDebug("XML Soap Do Request Exit " & Bofile & " " & pOutReason & " " & pOutFaultMessage, 5, False, True, True, False, False, 100000, 10000000)
        Return Bofile

L2:

        Ern = Err.Number
        Erd = Err.Description
        Msg = "XML Soap De Request Err=" & Ern & " " & Erd

        ' Only this error number is retried, at most 120 times. Each retry waits two naps of
        ' nSleepSecsSave × 500 ms, then Resume runs the failing statement again; a 3-second delay
        ' gives 3 s per retry, up to 6 minutes.
        If Ern = -2147483638 AndAlso doRetryCnt < 120 Then          ' Protocol. Then 'A property value was incorrect
            fnDebug("XML Soap Do Request 794 pXMLHTTPobj.ReadyState=" & pXMLHTTPObj.readyState, 5, False, True, True, False, False, 100000, 10000000)       '10/30/2019
            DoEvents()
            If nSleepSecsSave > 0 Then
                Sleep(nSleepSecsSave * 500)
            End If
            DoEvents()
            If nSleepSecsSave > 0 Then
                Sleep(nSleepSecsSave * 500)
            End If

            doRetryCnt += 1

            If MyTesting Then
                Stop
                Return False
                Resume
            Else

                Resume

            End If

        End If

        ' In testing, after the debugger stop, the function returns False instead of reporting.
        If MyTesting Then
            Stop
            Return False

        End If

        Msg = "Unable to complete function " & x & Msg

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        ' After reporting, Resume L1 clears the error and leaves through the common log, returning
        ' whatever result was set before the error.
        pOutReason = "Error Err X  " & Msg

        Resume L1

    End Function
End Module
