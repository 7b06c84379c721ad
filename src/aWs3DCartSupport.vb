Option Strict Off
Option Explicit On

''' <summary>
''' Shared module state for one store at a time. Every routine reads the current store through
''' ThisStoreNdx and the store form controls, and fills the shared TheHdrFldsAR and TheTransFldsAR
''' arrays that a3dReplaceVariables turns into request text.
''' </summary>
Module aws3DCartSupport
    ''' <summary>
    ''' Status names sent when invoices are marked. a3dCartHouseKeeper loads them from the advanced
    ''' store form. Until it has run they are empty, which is why the reset and upload routines test
    ''' for an empty value before calling it.
    ''' </summary>
    Public a3dCartStatusImported As String
    Public a3dCartStatusNotImported As String
    ''' <summary>
    ''' Tag searched for in responses. Its text decides whether a response is saved again, and on a
    ''' truncated reply it marks the last transaction seen.
    ''' </summary>
    Private Const PPTransactionIDTag = "<TransactionID>"
    Private Const PPPaymentDateTag = "<PaymentDate"
    ''' <summary>
    ''' Fixed file numbers rather than FreeFile. 103 holds each saved response file and 104 the list
    ''' of saved file names. a3dSendSoapRequest closes both every time it exits, whether or not they
    ''' were opened.
    ''' </summary>
    Private Const a3dTdtFileNo As Short = 102
    Private Const iMLFileNo As Short = 103
    Private Const i3dNamesFileNo As Short = 104
    Const a3dXMLBaseCon = "3DCartXMLs.xml"
    Dim DownloadRunningLastDateTime As Date
    Dim DownloadLastOrderId As String
    Dim TagRows As Short
    Dim TagOrigNm As String
    Dim iEndOfData As Integer
    Dim iEndOfTag As Integer
    Dim iStart As Integer
    Dim iEnd As Integer
    Dim iEndOfName As Integer
    Dim iEndNull As Integer
    Dim iEndOfTagNode As Integer
    Dim iStartOfTagEndNode As Integer
    Dim iEndOfTagDataNode As Integer
    Dim TagFNar() As String
    Dim TagFNLevel As Short
    Dim Tag As String
    Dim TagData As String
    Dim iLastTagNdx As Short
    ''' <summary>
    ''' Passed to a3dSendSoapRequest as pSoapAction. It is used as the URL for the POST, not as a
    ''' header.
    ''' </summary>
    Const SoapAction = "http://api.3dcart.com/cart.asmx"
    Public PPDetLastDateTime As Date
    Dim PPDetTagHdrAR() As String
    Dim PPDetTagDataAR(,) As String
    Dim PPDetTagHdrNdx As Short
    Dim ThisPPDetTagNdx As Short
    Dim PPFndTagsAR() As String
    Dim PPTagDataAR(,) As String
    Dim PPTagNdx As Short
    Private Const PPXMLKWTransID = "%transid%"
    Private Const PPTSrTransIDEn As Short = 0
    Private Const PPTSrTypeEn As Short = 1
    Private Const PPTSrPayerEn As Short = 2
    Private Const PPTSrGrossAmtEn As Short = 3
    Private Const PPTSrNetAmtEn As Short = 4
    Private Const PPTSrFeeAmtEn As Short = 5
    Private Const PPTSrTimeStampEn As Short = 6
    Private Const PPTSrStatusEn As Short = 7
    Private Const PPTSrMaxIDEn As Short = 7
    ''' <summary>
    ''' Placeholder that a3dSendSoapRequest swaps for pTransID, only when a transaction id is given.
    ''' </summary>
    Private Const PPXMLSoapTransIDKW = "%transid%"
    Private Const PPXMLSoapSubjectKW = "%subject%"
    Private Const PPXMLSoapSubjectNulTag = "<Subject/"
    Private Const PPXMLSoapSubjectTagKW = "<Subject>%subject%</Subject>"
    Private Const PPXMLSoapStartDateTimeKW = "%startdate%"
    Private Const PPXMLSoapEndDateTimeKW = "%enddate%"
    Private Const PPXMLSoapStartStartDateTag = "<StartDate>"
    Private Const PPXMLSoapEndStartDateTag = "</StartDate>"
    Private Const UserNameKW = "%username%"
    Private Const PasswordKW = "%password%"
    Private Const SignatureKW = "%signature%"
    ''' <summary>
    ''' Built-in getOrder request. It is used only when 3DCartGetOrders.xml is missing from XMLPath.
    ''' %Token% is filled directly by a3dReplaceVariables; the other placeholders are left to
    ''' CommFldsReplaceFun with the header and transaction arrays.
    ''' </summary>
    Private Const a3DCartGetOrdersCon = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><getOrder xmlns=""http://3dcart.com/""><storeUrl>%url%</storeUrl><userKey>%Token%</userKey><batchSize>%BatchSize%</batchSize><startNum>%FromOrderNo%</startNum><startFrom>true</startFrom><invoiceNum>%InvoiceNo%</invoiceNum><status>%Status%</status><dateFrom>%FromDate%</dateFrom><dateTo>%ToDate%</dateTo></getOrder></soap:Body></soap:Envelope>"
    Private Const XX = ""
    ''' <summary>
    ''' Built-in stock update request. a3dCartDoUpload1Item fills %productid% and %qty% itself
    ''' before the general replacement, and replaceStock is always sent as true.
    ''' </summary>
    Public Const a3DCartUpdateQtyCon = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><updateProductInventory xmlns=""http://3dcart.com/""><storeUrl>%url%</storeUrl><userKey>%Token%</userKey><productId>%productid%</productId><quantity>%qty%</quantity><replaceStock>true</replaceStock></updateProductInventory></soap:Body></soap:Envelope>"
    ''' <summary>
    ''' Built-in status update request. a3dCartChangeState uses it when GetNameFromHierachy gives no
    ''' file name, after putting the invoice into TheTransFldsAR(64) and the status into
    ''' TheTransFldsAR(16).
    ''' </summary>
    Private Const a3dCartUpdateOrderStatusCon = "<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance"" xmlns:xsd=""http://www.w3.org/2001/XMLSchema"" xmlns:soap=""http://schemas.xmlsoap.org/soap/envelope/""><soap:Body><updateOrderStatus xmlns=""http://3dcart.com/""><storeUrl>%url%</storeUrl><userKey>%Token%</userKey><invoiceNum>%InvoiceNo%</invoiceNum><newStatus>%trnstatus%</newStatus></updateOrderStatus></soap:Body></soap:Envelope>"
    ''' <summary>
    ''' Count of blocks processed. a3DCartSOAPProcessing resets it to zero at the start of each
    ''' download.
    ''' </summary>
    Dim BlockCnt As Short = 0
    Dim ParseCnt As Short = 0
    ''' <summary>
    ''' Public name of the converter program, kept with this module's settings.
    ''' </summary>
    Public a3dCartXMLSoapMod As String = "XMLSoap2tdtNP.exe"
    ''' <summary>
    ''' Request and response counters. RespCntr only moves in testing mode, when responses are also
    ''' dumped through XMLDeb.
    ''' </summary>
    Dim ReqCntr As Integer = 0
    Dim RespCntr As Integer = 0
    ''' <summary>
    ''' Counts of files written during one download. Both are reset at the start of
    ''' a3DCartSOAPProcessing. While a3dXMLOutCnt is zero, the next saved response first opens the
    ''' names list.
    ''' </summary>
    Dim a3dOutCnt As Integer = 0
    Dim a3dXMLOutCnt As Integer = 0
    Dim a3dXMLFileFFn As String = ""
    ''' <summary>
    ''' Working names for saved response files. Each file is the base name plus a four-digit
    ''' sequence, for example "3DCartStoreA0001.XML" for the first file of store StoreA.
    ''' </summary>
    Dim a3dXMLFileFn As String = "3DCartXML.XML"
    Dim a3dXMLBaseName As String = "3DCartXMLs"
    Dim a3dFileNamesFFn As String = ""
    Dim a3dFileNamesFn As String = ""

    ''' <summary>
    ''' Prepares the shared field arrays and the two status names for the current store. It always
    ''' returns True, so callers that test its result always go on.
    ''' </summary>
    Public Function a3dCartHouseKeeper() As Boolean
        Dim iStartNdx As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim q As Integer
        ' ReDim without Preserve empties the arrays. Any header or transaction field set before
        ' this call is lost, so callers must set their fields afterwards.
        ReDim TheCustFldsAR(36)
        ReDim TheTransFldsAR(66)
        ReDim TheHdrFldsAR(12)
        ' Status texts come from the boxes for the current store index. A blank box falls back to
        ' the fixed defaults below.
        a3dCartStatusImported = frmStoresAdvanced.txtStatusDone(ThisStoreNdx).Text
        a3dCartStatusNotImported = frmStoresAdvanced.txtStatusNotDone(ThisStoreNdx).Text
        If a3dCartStatusImported = "" Then
            a3dCartStatusImported = "LorveTor Imported QBPOS"
        End If
        If a3dCartStatusNotImported = "" Then
            a3dCartStatusNotImported = "New"

        End If
        a3dCartHouseKeeper = True
    End Function

    ''' <summary>
    ''' Posts one SOAP request and judges the reply. Do3dCartResponse must first find no error
    ''' element. The reply may then be saved to a numbered file, and Ack, ErrorCode, message and
    ''' faultstring tags are read to choose success or failure. True is returned only from the
    ''' success branch. The global XMLResponse keeps the reply with line breaks added, while
    ''' pOutResponse receives the checked text.
    ''' </summary>
    Public Function a3dSendSoapRequest(ByRef pXML As String, ByRef pOutResponse As String, ByRef pSoapAction As String, Optional ByRef pTransID As String = "", Optional ByRef pDontWriteData As Boolean = True, Optional ByRef pIDOut As String = "", Optional ByRef pOutMore As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim s As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim DoneYet As String
        Dim sTmp As String
        Dim sKeyC As String
        Dim sTmp1 As String
        Dim PPTransID As String
        Dim sOutErr As String
        Dim sSaveAuth As String
        Dim sTmp2 As String
        Dim sErrCode As String
        Dim sShortMsg As String
        Dim sOutReason As String
        Dim xmlDoc As New MSXML2.XMLHTTP
        On Error GoTo ErrHand
        fnDebug("a3d Send Soap Request Exit ", 5, False, True, True, False, False, 100000, 10000000)
        ' pOutMore starts False on every call. The download loop passes its loop flag here, so it
        ' only runs again when a truncated-warning reply below sets it.
        pOutMore = False
        Dim xDoc As MSXML2.DOMDocument40
        Dim sX As String
        Dim bSkipDone As Boolean
        xDoc = New MSXML2.DOMDocument40
        With frmWebDownLoad
            pOutResponse = ""
            .lblMsg.Text = "3DCart XML SOAP Send Starting "

            sKeyC = ""

            sX = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf
            sX = sX & "<soapenv:Envelope" & vbCrLf &
                 "xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
                 "xmlns:web = ""http://api.channeladvisor.com/webservices/""" & vbCrLf &
                 "xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" & vbCrLf &
                 "<soapenv:Header> " & vbCrLf &
                 "<web:APICredentials> " & vbCrLf &
                 "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " & vbCrLf &
                 "<web:Password>%DevlPwdKW%</web:Password> " & vbCrLf &
                 "</web:APICredentials> " & vbCrLf &
                 "</soapenv:Header>" & vbCrLf &
                 "<soapenv:Body>" & vbCrLf &
                 "<web:GetOrderList>" & vbCrLf &
                 "<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf &
                 "" & vbCrLf &
                 "<ord:DetailLevel>%detailLevel%</ord:DetailLevel>" & vbCrLf &
                 "" & vbCrLf &
                 "<ord:OrderIDList>" & vbCrLf &
                 "%%</ord:OrderIDList>" & vbCrLf &
                 "</soapenv:Body>" & vbCrLf &
                 "</soapenv:Envelope>"

            sSaveAuth = pSoapAction

            If MyTesting Then

                XMLDeb(pXML, False, "", "", "Req")
            End If
            l = l
            ' In testing mode with updates blocked, the debugger breaks on a request whose text
            ' holds an update element, so nothing is posted by mistake.
            If TestingDontUpdate Then
                If InStr(UCase(pXML), "<UPDATE") > 0 Then
                    Stop
                End If
            End If
            ' The False argument makes the call synchronous. send then blocks until the reply
            ' arrives, so responseText is ready on the next lines.
            xmlDoc.open("POST", pSoapAction, False)
            xmlDoc.setRequestHeader("Content-Type", "text/xml")
            xmlDoc.setRequestHeader("Connection", "close")
            ' Only the first five characters, "<?xml", are compared. The prolog is added only when
            ' the request lacks one, so a template that already has it is not given two.
            If Left(pXML, 5) <> Left("<?xml version=""1.0"" encoding=""utf-8""?>", 5) Then
                pXML = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & pXML
            End If
            XMLRequest = pXML
            If pTransID <> "" Then
                XMLRequest = Replace(XMLRequest, "%transid%", pTransID)
            End If
            ' The stop flag is checked both before and after the network call. It is cleared, retB
            ' is set to 2 for callers that look for a stop, and the function returns False.
            If bStop Then
                bStop = False
                retB = 2
                GoTo StdExit
            End If
            xmlDoc.send(XMLRequest)
            If bStop Then
                bStop = False
                retB = 2
                GoTo StdExit
            End If
            XMLResponse = xmlDoc.responseText
            ' A line break is put between every pair of adjacent tags, so each tag starts its own
            ' line. For example, "<a><b>" becomes "<a>" followed by a new line and "<b>".
            XMLResponse = Replace(XMLResponse, "><", ">" & vbCrLf & "<")
            sTmp = XMLResponse
            ' Replies longer than 65000 characters are cut to the first 30000 characters, a
            ' separator line and the last 1000 characters. Unless the save branch below replaces
            ' sTmp, this shortened copy is what is returned and searched for tags. A tag only in
            ' the dropped middle part is therefore not seen.
            If Len(sTmp) > 65000 Then
                sTmp = Left(sTmp, 30000) & vbCrLf & "============================" & vbCrLf & Right(sTmp, 1000)
            End If
            ' An empty string compares equal to Nothing here. An empty reply therefore returns
            ' False with the reason "No response" and does not reach the error parser.
            If XMLResponse = Nothing Then
                pOutReason = "No response "
                GoTo StdExit
            End If
            If MyTesting Then
                RespCntr = RespCntr + 1
                s = ""
                If InStr(LCase(XMLRequest), "search") > 0 Then
                    s = "Search"
                End If
                XMLDeb(XMLResponse, False, "", "", "3DResp")
            End If
            ' Any reply holding an "<Error" tag fails here before the Ack checks. pOutResponse
            ' stays empty in that case.
            If Do3dCartResponse(XMLResponse, pIDOut, sOutReason) = False Then
                frmWebDownLoad.lblMsg.Text = sOutReason
                pOutReason = sOutReason
                GoTo StdExit

            End If
            ' pDontWriteData defaults to True, so a reply is saved only when a caller passes False
            ' explicitly.
            If pDontWriteData = False Then
                PPTransID = GetTagData(XMLResponse, PPTransactionIDTag, 1, "<", ">", 0, 0, 0)
                l = l
                ' A reply is skipped when its transaction id equals DownloadLastOrderId, so the
                ' same page is not saved twice.
                If DownloadLastOrderId = "" Or DownloadLastOrderId <> PPTransID Then
                    ' The names list is opened in append mode only for the first saved reply of a
                    ' run, while the counter is still zero.
                    If a3dXMLOutCnt = 0 Then
                        a3dFileNamesFn = "LorveTor" & FormStores.cboStoreCurrent.Text & "FileNames.DAT"
                        a3dFileNamesFFn = DataPath & a3dFileNamesFn
                        FileOpen(i3dNamesFileNo, a3dFileNamesFFn, OpenMode.Append)
                    End If
                    a3dXMLBaseName = "3DCart" & FormStores.cboStoreCurrent.Text
                    a3dXMLFileFn = a3dXMLBaseName & Format(a3dXMLOutCnt + 1, "0000") & ".XML"

                    a3dXMLFileFFn = DataPath & a3dXMLFileFn
                    FileOpen(iMLFileNo, a3dXMLFileFFn, OpenMode.Output)
                    ' Special characters are normalised with ReplaceSpecChars2Norm before the text
                    ' is written, and this normalised text then becomes the copy that is checked
                    ' and returned.
                    sTmp = SpecialCharReplacmentsM.ReplaceSpecChars2Norm(XMLResponse, False, "!", "XML")

                    PrintLine(iMLFileNo, sTmp)
                    a3dXMLOutCnt = a3dXMLOutCnt + 1
                    FileClose(iMLFileNo)
                    If a3dXMLFileFFn <> "" Then
                        PrintLine(i3dNamesFileNo, a3dXMLFileFFn)
                    End If
                Else
                    l = l

                End If
            End If

            ' Status tags are read from the possibly shortened copy, not from the full
            ' XMLResponse.
            sErrCode = GetTagData(sTmp, "<ErrorCode", 1, "<", ">", 0, 0, 0)

            sShortMsg = GetTagData(sTmp, "ShortMessage", 1, "<", ">", 0, 0, 0)
            sTmp2 = GetTagData(sTmp, "LongMessage", 1, "<", ">", 0, 0, 0)
            DoneYet = GetTagData(sTmp, "Ack", 1, "<", ">", 0, 0, 0)
            sOutErr = GetTagData(sTmp, "faultstring", 1, "<", ">", 0, 0, 0)


            pOutResponse = sTmp
            sOutReason = ""

            ' The call fails when Ack is "Failure", unless the short message is "Search warning",
            ' or when any faultstring text is found. The user then gets a Yes/No/Cancel prompt
            ' through DoErrorsNoReturnCancelStop.
            If (DoneYet = "Failure" And sShortMsg <> "Search warning") Or sOutErr <> "" Then

                ' A long message that mentions permissions is prefixed as a wrong user or
                ' password.
                If InStr(sTmp2, "have permissions") > 0 Then
                    sOutReason = "You Have have entered a wrong user or password. Reason="
                End If

                frmWebDownLoad.lblMsg.Text = sOutReason & "Failed: " & sTmp2 & sOutErr & " for channel " & frmMain.cboStoreCurrent.Text
                pOutReason = frmWebDownLoad.lblMsg.Text
                Msg = frmWebDownLoad.lblMsg.Text
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                sTmp1 = ""

                ' An ErrorCode without a failing Ack still counts as success; the label shows
                ' "Success but err=" followed by the code and long message.
                If sErrCode <> "" Then

                    sTmp1 = " but err=" & sErrCode & " " & sTmp2
                End If
                frmWebDownLoad.lblMsg.Text = "Success " & sTmp1

                ' Any faultstring element is appended to the label. The Mid call starts at the
                ' opening tag, so the shown text begins with "<faultstring>" and stops before the
                ' closing tag.
                k = InStr(sTmp, "<faultstring>")
                If k > 0 Then
                    l = InStr(k, sTmp, "</faultstring>")
                    If l > 0 Then
                        frmWebDownLoad.lblMsg.Text = frmWebDownLoad.lblMsg.Text & Mid(sTmp, k, l - k)
                    End If

                End If
                ' A warning Ack or any long message is only logged. Only a message containing
                ' "truncated" changes behaviour.
                If DoneYet = "SuccessWithWarning" Or sTmp2 <> "" Then
                    k = k
                    fnDebug("3d Cart XML - Warning " & DoneYet & " " & sTmp2, 5, False, True, True, False, False, 100000, 10000000)

                    ' For a truncated reply, line breaks are removed so tags can be matched on one
                    ' line. The last "<Timestamp " element is then parsed. For example,
                    ' "2015-07-07T19:34:48.208704Z" loses its "Z", and splitting on "T" gives a
                    ' date and a time, so UBound is 1 and pOutMore is set to True.
                    If InStr(sTmp2, "truncated") > 0 Then
                        sX = Replace(Replace(Replace(XMLResponse, vbCrLf, ""), vbCr, ""), vbLf, "")
                        ' The scan runs from the end backwards, so the latest Timestamp in the
                        ' reply is the one used.
                        For k = Len(sX) To 1 Step -1
                            If Mid(sX, k, Len("<Timestamp ")) = "<Timestamp " Then
                                k = k + Len("<Timestamp ")
                                k = InStr(k, sX, ">")
                                If k > 0 Then
                                    k = k + 1
                                    l = InStr(k, sX, "<")
                                    If l > 0 Then
                                        sTmp1 = Mid(sX, k, l - k)
                                        k = k
                                        ' 2015-07-07T19:34:48.208704Z
                                        sTmp = Right(sTmp1, 1)

                                        If sTmp = "Z" Then
                                            sTmp1 = Left(sTmp1, Len(sTmp1) - 1)
                                        End If
                                        sAR = Split(sTmp1, "T")
                                        sarCnt = UBound(sAR)
                                        If sarCnt = 1 Then
                                            ' This scan also runs backwards and takes the text of
                                            ' the last TransactionID tag, up to the next "<".
                                            For i = Len(sX) To 1 Step -1
                                                If Mid(sX, i, Len(PPTransactionIDTag)) = PPTransactionIDTag Then
                                                    i = i + Len(PPTransactionIDTag)
                                                    m = InStr(i, sX, "<")
                                                    If m > 0 Then
                                                        sTmp = Mid(sX, i, m - i)
                                                    End If
                                                    Exit For
                                                End If
                                            Next
                                            pOutMore = True
                                        End If

                                    End If
                                    ' The outer scan stops at the first Timestamp found from the
                                    ' end, whether or not its value could be parsed.
                                    Exit For
                                End If
                            End If
                        Next
                    End If
                End If

                a3dSendSoapRequest = True
            End If
        End With
' Every exit path comes here. Resume Next lets the two file closes pass when those files were
' never opened on this call.
StdExit:
        fnDebug("3d Cart a3d Send Soap Request Exit " & a3dSendSoapRequest & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)

        On Error Resume Next
        FileClose(iMLFileNo)
        FileClose(i3dNamesFileNo)

        Exit Function
' Outside testing, the error is reported and the function resumes at StdExit with a False result.
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Send Soap Request Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
        Else
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume StdExit
        End If

    End Function

    ''' <summary>
    ''' Runs a full order download for the current store. It deletes the previous import, response
    ''' and names files, then builds the date window from the selected option. It then sends
    ''' getOrder pages in a loop, lists each page file, and writes each reply to disk. When the loop
    ''' finishes normally, XMLSoap2tdtSub converts the pages into the import file. The result is
    ''' True only when that conversion succeeds.
    ''' </summary>
    Public Function a3DCartSOAPProcessing() As Boolean
        Dim i As Short
        Dim j As Short = 0
        Dim k As Short = 0           ' Ordeitems rows
        Dim l As Short
        Dim m As Short           ' TL Info total rows
        Dim x As String = ""
        Dim y As String = ""
        Dim sTransType As String = ""
        Dim ResponseFFn As String = ""
        Dim sFileToImport As String = ""
        Dim StrDataChgType As String = ""
        Dim FPNam As String
        Dim sHAuthCode As String = ""
        Dim iPPDets As Integer
        Dim FFNO As Integer
        Dim sDTNow As String
        Dim tmrFile As Integer
        Dim sTimerName As String
        Dim XMLFFn As String
        Dim iFreeNo As Integer
        Dim ReqKey As String
        Dim iCnt As Short
        Dim iStart As Integer
        Dim WebHaveSome As Boolean = False
        Dim PPFDate As Date
        Dim PPLastDate As Date
        Dim PPTestDate As Date
        Dim bForgetLast As Boolean
        Dim iRecs As Short
        Dim sBase As String = ""
        Dim sDT As Date
        Dim AddrTypeTag As String
        Dim CurOTRecsCnt As Short

        Dim XMLRespFFn As String
        Dim sTmp As String

        Dim iNow As String
        Dim pSoapAction As String
        Dim pStatus As String
        Dim pOutReason As String
        Dim pfnStr As String
        Dim sDate As String
        Dim sTime As String
        Dim sLastDate As String
        Dim sLastTime As String
        Dim sX As String
        Dim sLastDateTime As String
        Dim sFileName As String
        Dim bHavePaypal As Boolean = False
        Dim bDoneOK As Boolean = False   ' Not used any longer
        Dim ProcessSel As Boolean
        Dim sProcessSel As String = ""
        Dim jZ As Short
        Dim k3Z As Short
        Dim bBRHave As Boolean
        Dim sBrd As String
        Dim st As Short
        Dim sBRSearch As String
        Dim sBR As String
        Dim DoneYet As Boolean = False
        Dim xmlDoc As MSXML2.XMLHTTP
        Dim sResp As String
        Dim t As Short
        Dim bJustin As Boolean
        Dim bSkipDone As Boolean
        Dim PPStartDate As String
        Dim PPEndDate As String
        Dim Filenm As String
        Dim xDoc As MSXML2.DOMDocument40
        Dim XMLFFnC As String
        Dim XMLFnC As String
        Dim PPTransID As String
        Dim PPTypeOfTrans As String
        Dim PPPayer As String
        Dim PPGrossAmt As String
        Dim PPNetAmt As String
        Dim PPFeeAmt As String
        Dim PPTimestamp As String
        Dim PPStatus As String
        Dim PPFndTagsArCnt As Short
        Dim sComdKW As String
        Dim PassSt As String
        Dim PassEnd As String
        Dim pQtyWasRdcd As Boolean
        Dim infoFs As IO.FileInfo
        Dim jIndex As Integer
        Dim bGotPull As Boolean
        Dim sNowDate As String
        Dim sNowTime As String
        Dim pOutQty As String
        Dim i1 As Short
        Dim i2 As Short
        Dim pFnd As Short
        Dim pUseKey As String
        Dim pDelimSt As String = ""
        Dim pReplaceWEmpty As Boolean = False
        Dim sSTGetOrdAR() As String
        Dim pStartNdx As Short
        Dim pTestDateSt As Date
        Dim sFromDate As String
        Dim sToDate As String
        Dim sFromTime As String
        Dim sToTime As String
        Dim sHTML As String
        Dim sHTMLFn As String
        Dim xVis As Object
        Dim DBDownMaxPageNo As Short
        Dim DBDownPageNo As String
        On Error GoTo ErrHand
        ReDim sSTGetOrdAR(0)
        fnDebug("3d Cart Soap Processing Entered ", 5, False, True, True, False, False, 100000, 10000000)
        TagRows = 0
        sHTMLFn = frmMain.txtCartID(ThisStoreNdx).Text

        ' When the special checkbox is ticked, the download form is made visible and then set back
        ' to its earlier visibility.
        xVis = frmWebDownLoad.Visible
        If frmSpecial.chkMakeVisibleDTPBug.Checked Then
            frmWebDownLoad.Visible = True
            frmWebDownLoad.Visible = xVis
        End If

        ' Counters of saved files start from zero on every run, so numbering restarts at 0001.
        a3dOutCnt = 0
        a3dXMLOutCnt = 0
        x = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text
        ' Name of the import file that the later conversion produces for this store.
        FileToImport = x & ".tdt"

        ' Emptying the field arrays here means no header or transaction value from an earlier run
        ' reaches the new requests.
        ReDim TheCustFldsAR(36)
        ReDim TheTransFldsAR(66)
        ReDim TheHdrFldsAR(12)
        BlockCnt = 0             ' Blocks processed
        TheFFN = FileToImport
        ' The old import file is deleted so a failed run cannot leave stale orders to import.
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            Kill(TheFFN)
        End If
        a3dXMLBaseName = "3DCart" & FormStores.cboStoreCurrent.Text
        TheFN = a3dXMLBaseName & "*.XML"
        TheFFN = DataPath & TheFN
        ' Kill with a wildcard raises an error when nothing matches. Resume Next ignores that for
        ' this one statement only.
        On Error Resume Next
        Kill(TheFFN)
        On Error GoTo ErrHand
        a3dFileNamesFn = "LorveTor" & FormStores.cboStoreCurrent.Text & "FileNames.DAT"
        a3dFileNamesFFn = DataPath & a3dFileNamesFn
        TheFFN = a3dFileNamesFFn
        ' The names list is removed here and recreated empty below on a FreeFile number. The
        ' converter receives its path through aaaBase.FileNamesFFn.
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            Kill(TheFFN)
        End If

        bForgetLast = True
        iCnt = 0
        WebHaveSome = False
        ' Page number. It starts at 1, goes into TheHdrFldsAR(5) before each request and grows by
        ' one per pass.
        iStart = 1


        TheFFN = a3dFileNamesFFn
        FileNamesFFn = a3dFileNamesFFn
        FFNO = FreeFile()
        FileOpen(FFNO, TheFFN, OpenMode.Output)

        With frmWebDownLoad
            sFromDate = ""
            sFromTime = ""

            pUseKey = GetGetOrdersXML()
            CartDownloadType = "XS"

            ' For the last-order-date option, the date and time pickers are joined and converted
            ' to GMT unless the box says they already are. The from date is formatted MM/dd/yyyy.
            ' The to date is always tomorrow, so orders placed today fall inside the window; on 10
            ' March, for example, the to date is 03/11.
            If .optLastOrderDate(ThisStoreNdx).Checked Then
                PPTestDate = .dtpFromLast(ThisStoreNdx).Value.Date + .dtpFromLastTime(ThisStoreNdx).Value.TimeOfDay
                If Not .chkLastDateIsGMT(ThisStoreNdx).Checked Then
                    PPTestDate = GetGMTTime(PPTestDate)
                End If
                sFromDate = PPTestDate.Date
                sFromTime = PPTestDate.TimeOfDay.ToString
                ReDim sSTGetOrdAR(1)

                pTestDateSt = CDate(sFromDate)
                sSTGetOrdAR(0) = Format(pTestDateSt, "MM/dd/yyyy")

                sNowDate = Today
                sNowTime = TimeOfDay
                PPTestDate = Now
                If Not .chkLastDateIsGMT(ThisStoreNdx).Checked Then
                    PPTestDate = GetGMTTime(Now)
                End If
                sLastDateTime = PPTestDate
                pFnd = InStr(sLastDateTime, " ")
                If pFnd > 0 Then
                    sToTime = Trim(Mid(sLastDateTime, pFnd + 1))
                    sLastDateTime = Trim(Left(sLastDateTime, pFnd - 1))
                End If
                sSTGetOrdAR(1) = Format(DateAdd(DateInterval.Day, 1, Today), "MM/dd/yyyy")
                pFnd = pFnd

            ElseIf .optDateRange(ThisStoreNdx).Checked Then
                ReDim sSTGetOrdAR(1)
                sSTGetOrdAR(0) = Format(.dtpFrom(ThisStoreNdx).Value, "MM/dd/yyyy")
                sSTGetOrdAR(1) = Format(.dtpTo(ThisStoreNdx).Value, "MM/dd/yyyy")

            ' Order and ID ranges are refused for downloads. The function exits with WebHaveSome
            ' still False, so no conversion runs.
            ElseIf .optOrderRange(ThisStoreNdx).Checked Or .optOrderRange(ThisStoreNdx).Checked Or .optIDRange(ThisStoreNdx).Checked Then
                Msg = "This function is not supported (order range)"
                MsgBox(Msg)
                GoTo StdExit
            Else
                Msg = "This function is not supported (Catch all)"
                MsgBox(Msg)
                GoTo StdExit

            End If
            ' The window is stored only when both slots were made. Slot 8 takes the from date and
            ' slot 9 the to date, if present. The URL, record limit and slot 11 are set once,
            ' before the loop.
            If UBound(sSTGetOrdAR) > 0 Then
                TheHdrFldsAR(8) = sSTGetOrdAR(0)
                If sSTGetOrdAR(1) <> "" Then
                    TheHdrFldsAR(9) = sSTGetOrdAR(1)
                End If
            End If
            TheHdrFldsAR(0) = frmMain.txtBaseURL(ThisStoreNdx).Text
            TheHdrFldsAR(4) = .txtLimitRecords(ThisStoreNdx).Text
            TheHdrFldsAR(11) = 1

            bJustin = True

            ' The loop continues only while a3dSendSoapRequest reports more data through the flag
            ' it receives. A normal reply clears that flag and ends the loop after one page. A
            ' failed send leaves through StdExit with nothing converted.
            Do While bJustin
                ' The template is reloaded on every pass because a3dReplaceVariables returns a
                ' filled copy, and each page needs fresh placeholders for the new page number.
                pUseKey = GetGetOrdersXML()
                TheHdrFldsAR(5) = iStart
                pUseKey = a3dReplaceVariables(pUseKey)
                If MyTesting Then
                    XMLDeb(pUseKey, False, "", "", "3dReqProc" & Format(iCnt, "0000") & ".xml")
                End If
                If a3dSendSoapRequest(pUseKey, x, SoapAction, , , , bJustin) = False Then
                    GoTo StdExit
                End If

                bSkipDone = Not bJustin

                t = 0
                t = FreeFile()
                ' x held the reply text from the call above and is reused here for the page file
                ' path. The path is appended to the names list before the reply is written to it.
                x = OSCommon.ProdPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text
                DBDownPageNo = iStart
                y = x & DBDownMaxPageNo & "_" & DBDownPageNo & ".XML"
                PrintLine(FFNO, y)
                sTmp = ("Channel Advisors SOAP Processing FFN=" & y)
                fnDebug(sTmp, 5, False, True, True, False, False, 100000, 10000000)

                ' A write failure ends the run only when retB shows a stop (2). Other write
                ' failures let the loop continue.
                If Not XMLWriteToFile(XMLResponse, False, "", y, True, True, True, False) Then
                    If retB = 2 Then
                        GoTo StdExit
                    End If
                End If

                iCnt = iCnt + 1
                ' Hard cap of 3000 passes, so a reply that keeps signalling more data cannot loop
                ' forever.
                If iCnt >= 3000 Then
                    Msg = "Max 3d Cart Records reached " & iCnt
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Do
                End If
                sHTML = DownloadRunningLastDateTime
                iStart = iStart + 1


            Loop

            iRecs = iCnt

            .lblMsg.Text = FormStores.cboStoreCurrent.Text & " Download complete File=" & FileToImport
            frmMain.lblMsg.Text = .lblMsg.Text
            fnDebug("Web Down, " & .lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
            fnDebug("Web Download XML pages complete File To Import" & FileToImport, 5, False, True, True, False, False, 100000, 10000000)
            frmWebDownLoad.SetCtls(True)


            ' The record count is estimated from the pages downloaded and the page size. With five
            ' pages and a limit of 50, for example, (5 - 1) * 50 gives 200. A blank or zero limit uses 100.
            If Val(.txtLimitRecords(ThisStoreNdx).Text) > 0 Then
                OutWebCntLng = (iRecs - 1) * Val(.txtLimitRecords(ThisStoreNdx).Text)
            Else
                OutWebCntLng = (iRecs - 1) * 100
            End If

            ' The success flag is only reached after the loop ends normally, and it is what lets
            ' the conversion below run.
            aaaBase.WebHaveSome = True
            WebHaveSome = True


        End With
' Every file the run may have opened is closed here. Closing the names list before the converter
' starts means it reads complete contents.
StdExit:

        On Error Resume Next
        FileClose(a3dTdtFileNo)
        FileClose(iMLFileNo)
        FileClose(i3dNamesFileNo)
        FileClose(FFNO)

        x = CMDPath
        x = XMLPath
        y = SQLPath
        If WebHaveSome Then
            ' Comma-separated settings passed straight to the converter, naming the template in
            ' XMLPath and the element names it starts from.
            sX = ",OrderItems,,T,," &
                ",," &
                ",," &
                XMLPath & "3DCartTemplate.xml" &
                ",,T," &
                "Order,GetOrdersResponse"

            Filenm = "LorveTorDownload" & FormStores.cboStoreCurrent.Text
            aaaBase.FileNamesFFn = a3dFileNamesFFn

            y = DataPath & Filenm & ".XML"

            ' If the conversion fails, FileToImport is cleared so nothing half-built is imported.
            WebHaveSome = XMLSoapM.XMLSoap2tdtSub(y, -33, sX, "XMLSoap2tdtNP", DataPath, False, "", "")
            If WebHaveSome Then
            Else
                aaaBase.FileToImport = ""
            End If
        Else
            FileToImport = ""
        End If
        Dim sdummy As String
        sdummy = "3d Cart Soap Processing Exit " & WebHaveSome
        fnDebug(sdummy, 5, False, True, True, False, False, 100000, 10000000)

        a3DCartSOAPProcessing = WebHaveSome
        Exit Function
' Error numbers 70 and 55 are file permission and file-already-open errors. The user is asked to
' free the file, and Yes retries the statement that failed.
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "3DCart SOAP Processing Err=" & Ern & " " & Erd
        If Ern = 70 Or Ern = 55 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then        ' Try Again
                Resume
            End If
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume StdExit
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        ' Error 52, bad file name or number, offers a retry on Yes. Every other error returns to
        ' StdExit.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            sdummy = "3DCart SOAP Processing " & RegPage
            fnDebug(sdummy, 5, False, True, True, False, False, 100000, 10000000)

            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

            If retB = vbYes Then        ' Try Again

                Resume
            End If
        End If
        Resume StdExit
    End Function

    ''' <summary>
    ''' Returns the getOrder template. A 3DCartGetOrders.xml file in XMLPath takes priority over the
    ''' built-in constant. Its CRLF pairs become spaces so a file laid out on many lines is sent as
    ''' one line; bare line feeds are kept.
    ''' </summary>
    Private Function GetGetOrdersXML() As String
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim sFnStr As String
        Dim sc As String
        Dim xFile As String
        Dim z As Scripting.TextStream
        Dim tPFN As String

        On Error GoTo ErrHand
        sFnStr = XMLPath & "3DCartGetOrders.xml"
        If My.Computer.FileSystem.FileExists(sFnStr) Then
            fnDebug("a3D Get XML File found ", 5, False, True, True, False, False, 100000, 10000000)
            z = SysFileObj.GetFile(sFnStr).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
            GetGetOrdersXML = Replace(z.ReadAll, vbCrLf, " ")
            z.Close()
        Else
            fnDebug("a3D Get XML - Default XML ", 5, False, True, True, False, False, 100000, 10000000)
            GetGetOrdersXML = a3DCartGetOrdersCon
        End If

        fnDebug("a3D Get XML XML=" & GetGetOrdersXML, 5, False, True, True, False, False, 100000, 10000000)
StdExit:
        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "a3D Get XML Err=" & Ern & " " & Erd
        ' When the template file is locked, the user can retry. Otherwise the function returns an
        ' empty template.
        If Ern = 70 Then
            Msg = "a3D XML File is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then        ' Try Again
                Resume
            End If
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume StdExit
        End If
        If MyTesting Then
            Stop
            GoTo StdExit
            Resume
        End If
        If Ern = 52 Then
            Msg = "File processing error." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            fnDebug("3DCart SOAP Processing " & RegPage, 5, False, True, True, False, False, 100000, 10000000)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

            If retB = vbYes Then        ' Try Again
                Resume
            End If

        End If
        Resume StdExit
    End Function

    ''' <summary>
    ''' Decides whether a reply reports an error. An HTML page is treated as a wrong URL. Otherwise
    ''' the text after RemoveWhites is searched for "&lt;Error", which also matches longer tag names
    ''' that begin the same way. The reason returned is the inner text up to "&lt;/Error", or up to
    ''' the end when there is no closing tag. For example, an Error element holding an Id of 49 and
    ''' the description "No Data Found" yields that inner markup, which callers then search for Id
    ''' and "No Data Found".
    ''' </summary>
    Private Function Do3dCartResponse(pResp As String, pIDOut As String, ByRef pOutReason As String) As Boolean
        Dim j As Integer
        Dim q As Integer
        Dim s As String
        Dim sErrTag As String
        Dim sDTNow As String
        Dim Xmlsxhr As New MSXML2.XMLHTTP
        On Error GoTo ErrHand
        With frmMain
            s = pResp
            ' The HTML test looks only at the first six characters and ignores case.
            If LCase(Left(s, Len("<html>"))) = "<html>" Then
                pOutReason = "HTML Returned - wrong URL / XML "
                sDTNow = "Do 3d Cart Response HTML returned Wrong URL?? " & vbCrLf & s
                fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)

                GoTo StdExit

            End If
            s = RemoveWhites(s)
            sErrTag = "<Error"
            j = InStr(s, sErrTag)
            pOutReason = "Could not find error tag"
            If j > 0 Then
                j = j + Len(sErrTag)
                j = InStr(j, s, ">")
                If j > 0 Then
                    j = j + 1
                    q = InStr(j, s, "</Error")
                    If q = 0 Then
                        q = Len(s)
                    End If
                    pOutReason = Mid(s, j, q - j)
                    j = j
                End If
            Else
                sErrTag = "<Error"
                j = InStr(s, sErrTag)
                pOutReason = "Could not find error tag"
                If j > 0 Then
                    j = j + Len(sErrTag)
                    j = InStr(j, s, ">")
                    If j > 0 Then
                        j = j + 1
                        q = InStr(j, s, "<")
                        If q > 0 Then
                            pOutReason = Mid(s, j, q - 1)
                        End If
                    End If
                Else
                    ' No error tag means success with an empty reason.
                    Do3dCartResponse = True
                    pOutReason = ""
                    Do3dCartResponse = True
                End If
            End If
            GoTo StdExit
        End With
StdExit:
        sDTNow = "Do 3dCard Response " & Do3dCartResponse & " " & pOutReason
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "3D Cart Support Response Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "Failure occurd in 3dCart Support module Cannot import orders" & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Fills a request template. The store auth code, after GetAuthCode, replaces %Token%; then
    ''' header keywords come from TheHdrFldsAR and transaction keywords from TheTransFldsAR. Callers
    ''' must set those array slots before calling, or the placeholders get empty values.
    ''' </summary>
    Public Function a3dReplaceVariables(pXML As String) As String
        Dim j As Integer
        Dim s As String
        On Error GoTo ErrHand
        s = pXML
        Dim AuthKey As String
        AuthKey = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text, -2, -4, "")
        s = Replace(s, "%Token%", AuthKey)
        s = CommFldsReplaceFun(s, TheHdrKWSAR, TheHdrFldsAR, 0, -3, True, True, True)
        j = j
        s = CommFldsReplaceFun(s, CommTransFldsKWsAR, TheTransFldsAR, 0, -3, True, True, True)

        j = j
        a3dReplaceVariables = s
        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "3D Cart Replace Variables Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "Failure occurd in 3dCart Support module Cannot import orders" & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function


    ''' <summary>
    ''' Sets one status on every invoice in the order range typed on the download form. The user
    ''' first picks Yes, No or Cancel, then types or accepts a status name. Each invoice goes
    ''' through a3dCartChangeState, and the result text gives the counts of successes and failures.
    ''' The function returns True only after the whole range has been tried.
    ''' </summary>
    Public Function a3dCartResetStatus(ByRef pOutResults As String, ByRef pOutReason As String, Optional ByVal pReportErr As Boolean = False) As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim k1 As Integer
        Dim s As String
        Dim sStID As String
        Dim sErrID As String
        Dim sStDesc As String
        Dim sp1 As String
        Dim sp2 As String
        Dim sNew As String
        Dim sp2Root As String = ""
        Dim sProcessSel As Boolean
        Dim sDTNow As String
        sNew = ""
        sDTNow = "a3dCart Reset Status Entered "
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        ' retB 2 is Cancel and 6 is Yes. Yes offers the not-imported status as the default text,
        ' and No offers the imported status.
        retB = MsgBox("Is this to set to Import (YES), not (NO) or CANCEL?", MsgBoxStyle.YesNoCancel)
        If retB = MsgBoxResult.Cancel Then
            pOutReason = "User Cancelled "
            GoTo StdExit
        End If
        If a3dCartStatusImported = "" Then
            If Not a3dCartHouseKeeper() Then
                GoTo StdExit
            End If
        End If
        If retB = MsgBoxResult.Yes Then
            sNew = InputBox("Enter the New Status (Folder) ", , a3dCartStatusNotImported)
        Else
            sNew = InputBox("Enter the New Status (Folder) ", , a3dCartStatusImported)
        End If
        ' An empty InputBox result, from Cancel or a cleared box, stops without any request.
        If sNew = "" Then
            pOutReason = "User Cancelled no status"
            GoTo StdExit
        End If
        With frmWebDownLoad
            ' Both range ends are trimmed and written back to the boxes. A blank end copies the
            ' other, so a single invoice can be reset by filling one box.
            If .optOrderRange(ThisStoreNdx).Checked Then
                .txtFromOrder(ThisStoreNdx).Text = Trim(.txtFromOrder(ThisStoreNdx).Text)
                .txtToOrder(ThisStoreNdx).Text = Trim(.txtToOrder(ThisStoreNdx).Text)
                sp1 = .txtFromOrder(ThisStoreNdx).Text
                sp2 = .txtToOrder(ThisStoreNdx).Text
                If sp2 = "" Then
                    sp2 = sp1
                End If
                If sp1 = "" Then
                    sp1 = sp2
                End If
                s = sp1
                SAR1 = Split(s, "-")
                sar1Cnt = UBound(SAR1)
                sAR2 = Split(sp2, "-")
                sar2Cnt = UBound(sAR2)
                ' The split on "-" decides the layout from the from value. One dash means prefix
                ' plus number, taking the number from part 1. No dash means a plain number in part
                ' 0.
                If sar1Cnt = 1 And sar2Cnt = sar1Cnt Then
                    sProcessSel = True
                    l = 1
                ElseIf sar1Cnt = 0 And sar2Cnt = sar1Cnt Then
                    sProcessSel = True
                    l = 0
                End If
                If sProcessSel = True Then
                    ' With a prefix, both ends must share it. For example, "A-100" and "B-105" are
                    ' refused.
                    If SAR1(0) <> sAR2(0) And sar1Cnt = 1 Then       ' Only need the order number with only 1 component
                        pOutReason = "Invoice prefixes must be the same " & SAR1(0) & " <> " & sAR2(0)
                        GoTo StdExit
                    End If
                    ' For prefixed ranges each id is rebuilt as prefix, dash and number. "A-100"
                    ' to "A-103" therefore sends A-100, A-101, A-102 and A-103, while "100" to
                    ' "102" sends 100, 101 and 102.
                    If l = 1 Then
                        sp2Root = SAR1(0) & "-"
                    End If
                    If IsNumeric(SAR1(l)) And IsNumeric(sAR2(l)) Then
                        i = Val(SAR1(l))
                        j = Val(sAR2(l))
                        If i <= j Then
                            For k1 = i To j
                                sStID = sp2Root & k1
                                If a3dCartChangeState(sStID, sNew, pOutReason) Then
                                    k = k + 1
                                Else
                                    ' A retB of 2 after a failed call means the user chose to
                                    ' stop, so the rest of the range is dropped.
                                    If retB = 2 Then
                                        GoTo StdExit
                                    End If
                                    m = m + 1
                                    ' The reason is classified by the Id inside it. Id 48, status
                                    ' not found, aborts the whole range, because every later
                                    ' invoice would fail the same way. Id 49, invoice not found,
                                    ' is counted and the loop moves on. Any other "No Data Found"
                                    ' aborts. Other failures are only counted.
                                    sErrID = GetTagData(pOutReason, "<Id>", 1, "<", ">", 0, 0, 0)
                                    sStDesc = GetTagData(pOutReason, "<Description>", 1, "<", ">", 0, 0, 0)
                                    If InStr(pOutReason, "No Data Found") > 0 Then
                                        If sErrID = "48" Then
                                            pOutReason = "Status not found (" & sNew & ") " & pOutReason
                                            If pReportErr Then
                                                DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                                            End If
                                            GoTo StdExit
                                        ElseIf sErrID = "49" Then
                                            pOutReason = "Invoice not found " & sStID & " " & pOutReason
                                        Else
                                            pOutReason = "Invoice or Status not found " & pOutReason
                                            GoTo StdExit
                                        End If
                                    End If

                                End If
                            Next
                            ' Counts use thousands separators, so 1234 successes show as "1,234",
                            ' and zero shows as "0".
                            pOutResults = "Results: Succeeded " & Format(k, "#,###,##0") & " Failed " & Format(m, "#,###,##0")
                            a3dCartResetStatus = True
                        ElseIf i > j Then
                            pOutReason = "Invoice from not numeric " & sp1
                            GoTo StdExit
                        Else
                            If Not IsNumeric(SAR1(1)) Then
                                pOutReason = "Invoice from not numeric " & sp1
                                GoTo StdExit
                            ElseIf Not IsNumeric(sAR2(1)) Then
                                pOutReason = "Invoice to not numeric " & sp2
                                GoTo StdExit
                            End If
                        End If
                    Else
                        If Not IsNumeric(SAR1(l)) Then
                            pOutReason = "Invoice from not numeric " & sp1
                            GoTo StdExit
                        ElseIf Not IsNumeric(sAR2(l)) Then
                            pOutReason = "Invoice to not numeric " & sp2
                            GoTo StdExit
                        ElseIf Not (sar1Cnt = 1) And Not (sar2Cnt = 1) Then
                            pOutReason = "Invoice Prefixes cannot be different types " & sp1 & " " & sp2
                            GoTo StdExit
                        ElseIf SAR1(0) = sAR2(0) Then
                            pOutReason = "Invoice Prefixes cannot be different " & sp1 & " " & sp2
                            GoTo StdExit
                        End If
                    End If
                Else
                    pOutReason = "This function is not supported for Reseting "
                    GoTo StdExit
                End If
            Else
                j = j
                pOutReason = "Please specify an option "
            End If


        End With
StdExit:
        ' The failure reason is written to the error log only when the call failed, a reason
        ' exists and the caller asked for reporting.
        If Not a3dCartResetStatus And pOutReason <> "" And pReportErr Then
            WriteErr(pOutReason, False)
        End If
        sDTNow = "a3dCart Reset Status exit " & a3dCartResetStatus & pOutResults & "/" & pOutReason
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)

        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "3D Cart Reset Status Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        Msg = "Failure occurd in 3dCart Support module Cannot import orders" & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
    End Function

    ''' <summary>
    ''' Sends one status update for one invoice. A blank status means the imported status. The
    ''' template comes from a file found by GetNameFromHierachy, or from the built-in constant when
    ''' no name is returned. The invoice, status and store URL are put into the shared arrays,
    ''' replaced and sent without saving the reply. It returns True only when a3dSendSoapRequest
    ''' succeeds.
    ''' </summary>
    Public Function a3dCartChangeState(pInvNo As String, Optional pStatus As String = "", Optional ByRef pOutReason As String = "", Optional pReportErr As Boolean = False) As Boolean
        Dim k As Integer
        Dim z As Integer
        Dim iInvNo As String
        Dim Xmlsxhr As New MSXML2.XMLHTTP
        Dim stID As String
        Dim sTmp As String
        Dim sDesc As String
        Dim sX As String
        Dim txtFileNo As Integer
        Dim StatusFFn As String
        Dim pQBPSKU As String
        Dim pQty As Decimal
        Dim pCost As Decimal
        Dim bNewStatus As Boolean
        Dim sDTNow As String
        On Error GoTo ErrHand
        ' retB is cleared first so a stop seen by the caller comes from this call only.
        retB = 0
        sDTNow = "a3dCart Change State Entered " & pInvNo & " " & pStatus
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        If pStatus = "" Then
            pStatus = a3dCartStatusImported
        End If

        ' The housekeeper empties the shared arrays, so it must run before the invoice, status and
        ' URL slots are filled below.
        If Not a3dCartHouseKeeper() Then
            GoTo StdExit
        End If
        sDTNow = "a 3d Cart Change State Entered "
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        If Not GetNameFromHierachy(StatusFFn, XMLPath, "XML", "", "") Then
            sX = a3dCartUpdateOrderStatusCon
        Else
            ' When a name is returned but the file does not exist, the user is told and the call
            ' fails without sending.
            If Not My.Computer.FileSystem.FileExists(StatusFFn) Then
                Msg = "TOK file not found for store " & FormStores.cboStoreCurrent.Text
                DoErrorsNoReturnCancelStop(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo StdExit
            End If
            txtFileNo = FreeFile()
            FileOpen(txtFileNo, StatusFFn, OpenMode.Input, OpenAccess.Read)
            ' Only the first line of the template file is read, so that template must sit on a
            ' single line.
            sX = LineInput(txtFileNo)
            FileClose(txtFileNo)
            txtFileNo = 0

        End If
        iInvNo = pInvNo
        TheTransFldsAR(64) = pInvNo
        TheTransFldsAR(16) = pStatus
        TheHdrFldsAR(0) = frmMain.txtBaseURL(ThisStoreNdx).Text
        If MyTesting Then

        End If
        sX = a3dReplaceVariables(sX)

        sTmp = ""

        ' StatusFFn is reused as the reply buffer. Because pDontWriteData is True, nothing is
        ' saved to disk.
        If a3dSendSoapRequest(sX, StatusFFn, SoapAction, , True, , bNewStatus, pOutReason) = False Then
            stID = GetTagData(pOutReason, "<Id>", 1, "<", ">", 0, 0, 0)
            sDesc = GetTagData(pOutReason, "<Description>", 1, "<", ">", 0, 0, 0)
            ' The failure is classified with the same Id rules as the range reset. Only an
            ' invoice-not-found reason goes on to show "Failed" on the main form label.
            If InStr(pOutReason, "No Data Found") > 0 Then
                If stID = "48" Then
                    pOutReason = "Status not found (" & pStatus & ") " & pOutReason
                    If pReportErr Then
                        DoErrorsNoReturn(pOutReason, "ERROR" & vbTab & pOutReason, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    End If
                    GoTo StdExit
                ElseIf stID = "49" Then
                    pOutReason = "Invoice not found " & pOutReason
                Else
                    pOutReason = "Invoice or Status not found " & pOutReason
                    GoTo StdExit
                End If
            End If
            frmMain.lblMsg.Text = "Failed " & Replace(pOutReason, vbCrLf, " ")
        Else
            k = k
            a3dCartChangeState = True
        End If
StdExit:
        sDTNow = "a3dCart Change State Entered " & pInvNo & " " & a3dCartChangeState & " " & sTmp
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "a3d Cart Change State Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        If txtFileNo <> 0 Then
            FileClose(txtFileNo)
        End If
        Msg = "Failure occurd in 3dCart Support module Cannot import orders" & vbCrLf & Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

    End Function


    ''' <summary>
    ''' Pushes one stock quantity for one product. An empty item returns False at once. The template
    ''' is a store-specific file from SQLPath, or the built-in constant. %productid% and %qty% are
    ''' filled first, then the fresh arrays supply the URL and token. pCostStr is only logged.
    ''' </summary>
    Public Function a3dCartDoUpload1Item(pItem As String, Optional pQtyStr As String = "", Optional pCostStr As String = "", Optional ByRef pOutResponse As String = "", Optional ByRef pOutReason As String = "") As Boolean
        Dim bSkipDone As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim s As String
        Dim FPNam As String
        Dim XMLFnBase As String
        Dim XMLRespFFn As String
        Dim XMLOutFFn As String
        Dim sTmp As String
        Dim sTmpWork As String
        Dim sDTNow As String
        Dim xmlDoc As MSXML2.XMLHTTP
        On Error GoTo ErrHand

        sDTNow = "3d Cart Do Upload 1 Item Exitered " & pItem & " " & pQtyStr & " " & pCostStr
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        If pItem = "" Then
            Exit Function
        End If

        If a3dCartStatusImported = "" Then
            If Not a3dCartHouseKeeper() Then
                GoTo StdExit
            End If
        End If
        ' When GetFileNameFromStore leaves s non-empty, the whole text of that file is used as the
        ' template, line breaks included.
        sTmpWork = GetFileNameFromStore(SQLPath, "XML", s)
        If s <> "" Then
            With SysFileObj.GetFile(s).OpenAsTextStream(Scripting.IOMode.ForReading, Scripting.Tristate.TristateFalse)
                XMLRequest = .ReadAll
                .Close()
            End With
        Else
            XMLRequest = a3DCartUpdateQtyCon
        End If
        i = i
        Item = pItem
        QtyStr = pQtyStr
        j = j

        ' The arrays are emptied here, after the housekeeper, so only the URL and record limit set
        ' next reach the header replacement.
        ReDim TheCustFldsAR(36)
        ReDim TheTransFldsAR(66)
        ReDim TheHdrFldsAR(12)
        TheHdrFldsAR(0) = frmMain.txtBaseURL(ThisStoreNdx).Text
        TheHdrFldsAR(4) = frmWebDownLoad.txtLimitRecords(ThisStoreNdx).Text

        s = Replace(Replace(XMLRequest, "%productid%", Item), "%qty%", pQtyStr)

        s = a3dReplaceVariables(s)

        ' On failure, pOutResponse holds reply text only when the call got as far as the Ack
        ' checks. After an "<Error" reply or an empty reply it is empty, and no message is taken
        ' from it.
        If a3dSendSoapRequest(s, pOutResponse, SoapAction, , True, , False, pOutReason) = False Then
            s = pOutResponse
            s = pOutResponse

            ' The text after "<Message>" up to the next "<" becomes the response, with line breaks
            ' removed and tabs turned into spaces. For example, a Message element holding "Product
            ' not found" yields "Product not found".
            j = InStr(s, "<Message>")
            If j > 0 Then
                j = j + Len("<Message>")
                k = InStr(j + 1, s, "<")
                If k > 0 Then
                    sTmp = Mid(s, j, k - j)
                    pOutResponse = Replace(Replace(Replace(Replace(sTmp, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, " ")
                End If
            End If
        Else
            j = j
            a3dCartDoUpload1Item = True
        End If

StdExit:
        sDTNow = "3d Cart Do Upload 1 Item Exit " & a3dCartDoUpload1Item
        fnDebug(sDTNow, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrHand:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "3d Cart Do Upload 1 Item err=" & Ern & " " & Erd
        ' A locked file offers a retry on Yes. Any other error is reported as critical, and the
        ' function returns False.
        If Ern = 70 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then        ' Try Again
                Resume
            End If

        Else
            If MyTesting Then
                Stop
                Resume
            End If
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

        End If
    End Function
End Module
