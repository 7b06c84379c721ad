Imports System.Xml

Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' Line break used in the SOAP envelopes below, and also stripped out of every value parsed
    ''' from a response.
    ''' </summary>
    Const x = vbNewLine

#Region "API Calls"

#Region "Get Auth Lists"

    Const CAGetDistCentersListAction As String = "http://api.channeladvisor.com/webservices/GetDistributionCenterList"

#Region "Get Distribution Centers"
    ''' <summary>
    ''' Returns True only when the response reports Status "Success" and MessageCode "0". Only then
    ''' are both ByRef lists replaced with new lists holding codes and names at matching indexes. On
    ''' failure the caller's lists are left as they were.
    ''' </summary>
    Public Function ChannelAdvisorGetDistributionCenters(ByRef pOutDCNameLO As List(Of String), ByRef pOutDCCodeLO As List(Of String), Optional ByRef pOutReason As String = "") As Boolean

        Dim Flg1 As Short = 0, Flg2 As Short = 0, Flg3 As Short = 0, Flg4 As Short = 0, Flg5 As Short = 0
        Dim wsGRs As String, ExcpM As String, resultD As String = "", B As Boolean
        Dim MessageText As String = "", rStatus As String = "", rMessageCode As String = ""
        Dim nodeItm As Xml.XmlNode, docResults As XmlDocument
        Dim DCName As String = "", DCCode As String = "", DCType As String = ""
        Dim ContactName As String = "", City As String = "", Region As String = "", CountryName As String = ""
        Dim PostalCode As String = "", IsDefault As String = "", IsShipLocation As String = ""
        On Error GoTo RoutineErr

        ' The XMLHTTP object is created per call and handed to XMLSoapDoRequest, which performs
        ' the send.
        Dim reqDCs As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass()

        ' Cleared first so text left over from an earlier call cannot appear in this call's reason
        ' or exit log.
        pOutReason = ""
        fnDebug("Channel Advisors Get Distribution Centers Entered ", 5, False, True, True, False, False, 100000, 10000000)
        ' When the housekeeper call fails, the reason gets a label but execution continues, so the
        ' request is still attempted.
        If CApswd = "" Then
            If Not ChannelAdvisorHouseKeeper(-4, Nothing) Then
                pOutReason = "Channel Advisors"
            End If
        End If
        wsGRs = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" _
            & " <soapenv:Header>  " _
            & x & "<web:APICredentials>  " _
            & x & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " _
            & " <web:Password>%DevlPwdKW%</web:Password> " _
            & " </web:APICredentials>  " _
            & x & "</soapenv:Header>" & x & "<soapenv:Body>" _
            & "<web:GetDistributionCenterList>" & x & "<web:accountID>%AccntIdKW%</web:accountID>  " _
            & x & "</web:GetDistributionCenterList></soapenv:Body></soapenv:Envelope>"
        ' The %...% tokens in the envelope are passed through CAReplaceKWs before sending; the
        ' envelope text itself holds no credentials.
        wsGRs = CAReplaceKWs(wsGRs)

        ' On success each tag value has CRLF, CR, LF and tabs removed and is then trimmed, so a
        ' raw "\r\n\t Success \r\n" compares equal to "Success".
        If XMLSoapDoRequest(wsGRs, resultD, "", CommonM.B, CAGetDistCentersListAction, Replace(CAInventoryServiceCon, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason, False, True, reqDCs, -5, 0, 0, 0, 5, "", True, False, ExcpM) Then
            'Post Process the returned data
            rStatus = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<Status>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))
            ' For this call ResultData is only logged; unlike the pings, success does not require
            ' it to be "OK".
            MessageText = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<ResultData>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))
            rMessageCode = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<MessageCode>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))
            '*** B - True means successful
            B = (rStatus = "Success") AndAlso (rMessageCode = "0")
            ' Reset so that a failed status leaves nothing half-built before the node walk.
            docResults = Nothing : nodeItm = Nothing
            If B Then
                Dim newDCNameLO As New List(Of String)
                Dim newDCCodeLO As New List(Of String)

                ' The response is parsed a second time as a DOM here, because the records are read
                ' node by node and not by tag search.
                docResults = New XmlDocument
                docResults.LoadXml(resultD)
                ' The record is found by fixed child positions, not by names. If the response
                ' shape changes, this lands on another node or throws; a throw goes to RoutineErr
                ' and the method returns False.
                nodeItm = docResults.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes(0).ChildNodes(2).ChildNodes(0)
                ' If the first node is not a DistributionCenterResponse, B stays True and the
                ' caller receives two empty lists, which is treated as success with zero centers.
                If nodeItm.Name <> "DistributionCenterResponse" Then
                    Flg1 = Flg1
                Else
' Loop head reached again through the GoTo below, once per sibling record.
Go_Next_Record:
                    ' Code and name are added one after the other for each record, which keeps the
                    ' two lists parallel: index i in one belongs to index i in the other.
                    DCCode = XMLGetObjText(nodeItm("DistributionCenterCode"), True, True)
                    newDCCodeLO.Add(DCCode)
                    DCName = XMLGetObjText(nodeItm("DistributionCenterName"), True, True)
                    newDCNameLO.Add(DCName)
                    DCType = XMLGetObjText(nodeItm("DistributionCenterType"), True, True)
                    ContactName = XMLGetObjText(nodeItm("ContactName"), True, True)
                    City = XMLGetObjText(nodeItm("City"), True, True)
                    Region = XMLGetObjText(nodeItm("Region"), True, True)
                    CountryName = XMLGetObjText(nodeItm("CountryName"), True, True)
                    PostalCode = XMLGetObjText(nodeItm("PostalCode"), True, True)
                    IsDefault = XMLGetObjText(nodeItm("IsDefault"), True, True)
                    IsShipLocation = XMLGetObjText(nodeItm("IsShipLocation"), True, True)
                    ' Example: three DistributionCenterResponse siblings give three passes and
                    ' lists of length 3. The walk stops at the first sibling that is missing or
                    ' has another name.
                    nodeItm = nodeItm.NextSibling
                    If nodeItm IsNot Nothing AndAlso (nodeItm.Name = "DistributionCenterResponse") Then
                        GoTo Go_Next_Record
                    End If
                End If
                pOutDCNameLO = newDCNameLO
                pOutDCCodeLO = newDCCodeLO
            End If
            Flg1 = Flg1
        Else
            ' Appends the request helper's exception text, after the housekeeper label if one was
            ' set.
            pOutReason = pOutReason & " " & ExcpM
            If retB = 2 Then
                GoTo RoutineExit
            End If
        End If
RoutineExit:
        ' On a failed request, status, message and code are still empty, so the log shows only
        ' "//" after the reason.
        fnDebug("Channel Advisors Get Distribution Centers Exit " & B.ToString & " " & pOutReason & " " & rStatus & "/" & MessageText & "/" & rMessageCode, 5, False, True, True, False, False, 100000, 10000000)

        Return B

' Error numbers and descriptions are kept in Ern, Erd and Msg. In testing mode, Stop breaks into
' the debugger and Resume retries the failing statement.
RoutineErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Get Auth List Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        Else
        End If
        ' Outside testing, every runtime error becomes a False return after the exit log, and no
        ' exception reaches the caller.
        B = False : Resume RoutineExit

    End Function
#End Region

#End Region

    ''' <summary>
    ''' Pings admin, order and inventory in that order and always returns three lines of the form
    ''' "Name&lt;TAB&gt;OK" or "Name&lt;TAB&gt;Down reason". The return value reports that the
    ''' sequence completed, not that the services are up.
    ''' </summary>
    Public Function ChannelAdvsiorPingAllServices(ByRef pOutResultsAR As String(), Optional ByRef pOutReason As String = "") As Boolean

        Dim Flg1 As Short = 0, Flg2 As Short = 0, Flg3 As Short = 0, Flg4 As Short = 0, Flg5 As Short = 0
        On Error GoTo RoutineErr

        Dim Cnt As Integer = 0
        ' Six slots are allocated up front and trimmed at the end, so the final array length does
        ' not depend on this size.
        ReDim pOutResultsAR(5)
        ' Labelled before the ping, so if the ping raises the slot still names the service.
        pOutResultsAR(Cnt) = "Admin"
        If ChannelAdvsiorPingAdminService(pOutReason) Then
            pOutResultsAR(Cnt) = "Admin" & vbTab & "OK"
        Else
            pOutResultsAR(Cnt) = "Admin" & vbTab & "Down" & " " & pOutReason
        End If
        Cnt += 1

        ' The same pOutReason variable goes to each ping in turn, so after the sequence it holds
        ' whatever the inventory ping left.
        If ChannelAdvsiorPingOrderService(pOutReason) Then
            pOutResultsAR(Cnt) = "Order" & vbTab & "OK"
        Else
            pOutResultsAR(Cnt) = "Order" & vbTab & "Down" & " " & pOutReason
        End If
        Cnt += 1
        If ChannelAdvsiorPingInventoryService(pOutReason) Then
            pOutResultsAR(Cnt) = "Inventory" & vbTab & "OK"
        Else
            pOutResultsAR(Cnt) = "Inventory" & vbTab & "Down" & " " & pOutReason
        End If
        ' Cnt is 2 after the third ping, so this keeps indexes 0 to 2: three entries.
        ReDim Preserve pOutResultsAR(Cnt)

        ' Reached only when no error occurred. If an error occurs, the function value keeps its
        ' default of False and the exit log runs.
        ChannelAdvsiorPingAllServices = True

RoutineExit:
        fnDebug("Channel Advisor Get Auth List Exit " & ChannelAdvsiorPingAllServices & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Return ChannelAdvsiorPingAllServices

RoutineErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Get Auth List Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        Else
        End If
        Resume RoutineExit

    End Function

    ''' <summary>
    ''' Sends a SOAP Ping to the versioned admin URL. Success needs ResultData "OK", Status
    ''' "Success" and MessageCode "0" all at once.
    ''' </summary>
    Public Function ChannelAdvsiorPingAdminService(Optional ByRef pOutReason As String = "") As Boolean

        Dim Flg1 As Short = 0, Flg2 As Short = 0, Flg3 As Short = 0, Flg4 As Short = 0, Flg5 As Short = 0
        Dim wsGRs As String, resultD As String = "", B As Boolean
        Dim MessageText As String = "", rStatus As String = "", rMessageCode As String = ""
        On Error GoTo RoutineErr

        Dim reqPing As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass()

        wsGRs = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" _
            & " <soapenv:Header>  " _
            & x & "<web:APICredentials>  " _
            & x & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " _
            & " <web:Password>%DevlPwdKW%</web:Password> " _
            & " </web:APICredentials>  " _
            & x & "</soapenv:Header>" _
            & x & "<soapenv:Body>" _
            & "<web:Ping/>" _
            & "</soapenv:Body></soapenv:Envelope>"

        ' The housekeeper's result is not checked; the ping proceeds either way.
        If CApswd = "" Then
            If Not ChannelAdvisorHouseKeeper(-4, Nothing) Then
            End If
        End If
        wsGRs = CAReplaceKWs(wsGRs)

        ' The endpoint is built per call from the current ChannelAdvVersion, so changing that
        ' value affects the next ping without any other step.
        If XMLSoapDoRequest(wsGRs, resultD, "", CommonM.B, CAPingAction, Replace(CAAdminServiceURL, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason, False, True, reqPing, -5, 0, 0, 0, 5, "", True, False, "") Then

            'Post Process the returned data
            rStatus = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<Status>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            ' Any other ResultData text, even with a Success status, counts as down.
            MessageText = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<ResultData>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            rMessageCode = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<MessageCode>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            '*** B - True means successful
            B = (MessageText = "OK") AndAlso (rStatus = "Success") AndAlso (rMessageCode = "0")
        Else
            If retB = 2 Then
                GoTo RoutineExit
            End If
        End If

RoutineExit:
        ' B is still False here when the request failed or an error was caught.
        fnDebug("Channel Advsior Ping Admin Service Exit " & B.ToString & " " & pOutReason & " " & rStatus & "/" & MessageText & "/" & rMessageCode, 5, False, True, True, False, False, 100000, 10000000)

        Return B

RoutineErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advisor Get Auth List Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        Else
        End If
        Resume RoutineExit

    End Function

    ''' <summary>
    ''' Same Ping envelope and success rule as the admin ping, sent to the relative order endpoint.
    ''' </summary>
    Public Function ChannelAdvsiorPingOrderService(Optional ByRef pOutReason As String = "") As Boolean

        Dim Flg1 As Short = 0, Flg2 As Short = 0, Flg3 As Short = 0, Flg4 As Short = 0, Flg5 As Short = 0
        Dim wsGRs As String, resultD As String = "", B As Boolean
        Dim MessageText As String = "", rStatus As String = "", rMessageCode As String = ""
        On Error GoTo RoutineErr

        Dim reqPing As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass()

        wsGRs = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" _
            & " <soapenv:Header>  " _
            & x & "<web:APICredentials>  " _
            & x & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " _
            & " <web:Password>%DevlPwdKW%</web:Password> " _
            & " </web:APICredentials>  " _
            & x & "</soapenv:Header>" _
            & x & "<soapenv:Body>" _
            & "<web:Ping/>" _
            & "</soapenv:Body></soapenv:Envelope>"

        If CApswd = "" Then
            If Not ChannelAdvisorHouseKeeper(-4, Nothing) Then
            End If
        End If
        wsGRs = CAReplaceKWs(wsGRs)

        ' pOutReason is passed both as the reason argument and as the last argument, so the
        ' helper's text for either lands in the same variable.
        If XMLSoapDoRequest(wsGRs, resultD, "", CommonM.B, CAPingAction, "OrderService.asmx", pOutReason, False, True, reqPing, -5, 0, 0, 0, 5, "", True, False, pOutReason) Then

            'Post Process the returned data
            rStatus = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<Status>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            MessageText = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<ResultData>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            rMessageCode = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<MessageCode>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            '*** B - True means successful
            B = (MessageText = "OK") AndAlso (rStatus = "Success") AndAlso (rMessageCode = "0")
        Else
            If retB = 2 Then
                GoTo RoutineExit
            End If
        End If

RoutineExit:
        fnDebug("Channel Advsior Ping Order Service Exit " & B.ToString & " " & pOutReason & " " & rStatus & "/" & MessageText & "/" & rMessageCode, 5, False, True, True, False, False, 100000, 10000000)
        Return B

RoutineErr:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Channel Advsior Ping Order Service Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        Else
        End If
        Resume RoutineExit

    End Function

    ''' <summary>
    ''' Same Ping envelope and success rule as the other pings, sent to the inventory endpoint. A
    ''' failure is reported in terms of ProfileID.
    ''' </summary>
    Public Function ChannelAdvsiorPingInventoryService(Optional ByRef pOutReason As String = "") As Boolean

        Dim Flg1 As Short = 0, Flg2 As Short = 0, Flg3 As Short = 0, Flg4 As Short = 0, Flg5 As Short = 0
        Dim wsGRs As String, resultD As String = "", B As Boolean
        Dim MessageText As String = "", rStatus As String = "", rMessageCode As String = ""
        On Error GoTo RoutineErr

        Dim reqPing As MSXML2.XMLHTTP = New MSXML2.XMLHTTPClass()

        wsGRs = "<soapenv:Envelope xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/"" xmlns:web = ""http://api.channeladvisor.com/webservices/"">" _
            & " <soapenv:Header>  " _
            & x & "<web:APICredentials>  " _
            & x & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " _
            & " <web:Password>%DevlPwdKW%</web:Password> " _
            & " </web:APICredentials>  " _
            & x & "</soapenv:Header>" _
            & x & "<soapenv:Body>" _
            & "<web:Ping/>" _
            & "</soapenv:Body></soapenv:Envelope>"

        If CApswd = "" Then
            If Not ChannelAdvisorHouseKeeper(-4, Nothing) Then
            End If
        End If
        wsGRs = CAReplaceKWs(wsGRs)

        If XMLSoapDoRequest(wsGRs, resultD, "", CommonM.B, CAPingAction, Replace(CAInventoryServiceCon, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason, False, True, reqPing, -5, 0, 0, 0, 5, "", True, False, "") Then

            'Post Process the returned data
            rStatus = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<Status>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            MessageText = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<ResultData>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            rMessageCode = Trim(Replace(Replace(Replace(Replace(GetTagData(resultD, "<MessageCode>", 1, "<", ">", 0, 0, 0), x, ""), vbCr, ""), vbLf, ""), vbTab, ""))

            '*** B - True means successful
            B = (MessageText = "OK") AndAlso (rStatus = "Success") AndAlso (rMessageCode = "0")
        Else
            ' The check is case-insensitive through LCase. Example: a reason containing "Object
            ' reference not set to an instance" becomes "Invalid or unfound profile id " plus
            ' ProfileID, a CRLF, then the original text.
            If InStr(LCase(pOutReason), "object reference not set to an instance") > 0 Then
                pOutReason = "Invalid or unfound profile id " & ProfileID & vbCrLf & pOutReason
            Else
                ' Every other failure, including a successful request whose status is not Success,
                ' gets the shorter prefix.
                pOutReason = "Invalid profile id " & ProfileID & vbCrLf & pOutReason
            End If
            If retB = 2 Then
                GoTo RoutineExit
            End If
        End If

RoutineExit:
        ' The log includes the prefixed reason, so the profile id appears in the log on failure.
        fnDebug("Channel Advsior Ping Inventory Service Exit " & B.ToString & " " & pOutReason & " " & rStatus & "/" & MessageText & "/" & rMessageCode, 5, False, True, True, False, False, 100000, 10000000)
        Return B

RoutineErr:
        Ern = Err.Number
        Erd = Err.Description
        ' Unlike the admin handler, this message names the inventory ping, so the log shows which
        ' handler ran.
        Msg = "Channel Advsior Ping Inventory Service Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop : Resume
        Else
        End If
        Resume RoutineExit

    End Function

#End Region

End Module
