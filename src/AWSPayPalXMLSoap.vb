Imports MSXML2
Imports Microsoft.VisualBasic.Compatibility
Imports System.Text.RegularExpressions

''' <summary>
''' Module fields carry the state of a download run between the calls below, and
''' PayPalSOAPProcessing resets most of them when a run starts.
''' </summary>
Module aWSPayPalXMLSoap

    ''' <summary>
    ''' File name of the template that is passed to XMLSoap2tdtSub after a successful run, joined to
    ''' XMLPath there.
    ''' </summary>
    Public Const PayPalTemplate As String = "PayPalTemplate.xml"

    ''' <summary>
    ''' Counts the transaction-detail replies saved as XML files during the current run. It appears
    ''' in the progress text and is zeroed when the slice loop starts.
    ''' </summary>
    Private RunningOrderCnt As Long = 0
    ''' <summary>
    ''' Number of search blocks that GetTransFromArray has finished in this run; the progress text
    ''' shows it plus one as the block in hand.
    ''' </summary>
    Private BlockCnt As Short = 0
    ''' <summary>
    ''' Incremented only when MyTesting is on, each time ParsePPTS dumps its input.
    ''' </summary>
    Private ParseCnt As Short = 0

    Public PayPalXMLSoapMod As String = "XMLSoap2tdtNP.exe"


    ''' <summary>
    ''' These counters move only when MyTesting is on, once per request sent and once per reply
    ''' received.
    ''' </summary>
    Dim ReqCntr As Integer = 0
    Dim RespCntr As Integer = 0


    'Pay Pal API Testing
    Private Const PPOurUserName As String = "YOUR_PAYPAL_API_USERNAME"
    ''' <summary>
    ''' These and the user name above are fallbacks, each substituted whenever the store's own API
    ''' user, password or signature field is blank.
    ''' </summary>
    Private Const PPOurPassword As String = "YOUR_PAYPAL_API_PASSWORD"
    Private Const PPOurSign As String = "YOUR_PAYPAL_API_SIGNATURE"

    ''' <summary>
    ''' Credentials resolved by PayPalAPIHouseKeeper. When PPMainUser is still blank at request
    ''' time, the request builders put the built-in user name in its place.
    ''' </summary>
    Private PPSign As String
    Private PPUserName As String
    Private PPPassword As String
    Private PPSubject As String
    Private PPMainUser As String

    ''' <summary>
    ''' Start and end of the time slice now being searched; PayPalSOAPProcessing advances them and
    ''' the progress text shows them.
    ''' </summary>
    Private DateRunning As Date
    Private DateEndRunning As Date

    ''' <summary>
    ''' Opening-tag prefixes handed to GetTagData. The payment-date prefix has no closing bracket,
    ''' so it also matches the element when it carries attributes.
    ''' </summary>
    Private Const PPTransactionIDTag As String = "<TransactionID>"
    Private Const PPPaymentDateTag As String = "<PaymentDate"
    ''' <summary>
    ''' VB file numbers for the .tdt output, for each saved detail reply and for the list of saved
    ''' file names. They must stay distinct because all three can be open at the same time.
    ''' </summary>
    Private Const PPTdtFileNo As Short = 102
    Private Const PPXMLFileNo As Short = 103
    Private Const PPNamesFileNo As Short = 104

    ''' <summary>
    ''' PPOutCnt counts lines written to the .tdt file, and zero means the header line is still due.
    ''' PPXMLOutCnt numbers the saved detail files, and zero means the names file has not been
    ''' opened yet in this run.
    ''' </summary>
    Private PPOutCnt As Integer = 0
    Private PPXMLOutCnt As Integer = 0

    ''' <summary>
    ''' Full and short names of the detail file that PPSendSoapRequest wrote most recently.
    ''' </summary>
    Private PPXMLFileFFn As String = ""
    Private PPXMLFileFn As String = "PayPalXML.XML"

    Private PPXMLBaseName As String = "PayPalXMLs"
    Private Const PPXMLBaseCon As String = "PayPalXMLs.xml"

    ''' <summary>
    ''' Names file listing every saved detail file, one full path per line. Whether it exists at the
    ''' end of a run decides whether the saved files are converted.
    ''' </summary>
    Private PPFileNamesFFn As String = ""
    Private PPFileNamesFn As String = ""


    ''' <summary>
    ''' Latest payment date or search timestamp seen so far; it is reset to Nothing when a run
    ''' starts.
    ''' </summary>
    Private DownloadRunningLastDateTime As Date

    ''' <summary>
    ''' Transaction ID of the detail fetched most recently. PPSendSoapRequest does not save a detail
    ''' reply whose ID equals it.
    ''' </summary>
    Private DownloadLastOrderId As String

    'Transaction ids already done, these are ones not to load as TDT
    Private PPOrderIdsDoneAR() As String
    ''' <summary>
    ''' Count of used slots in PPOrderIdsDoneAR. PayPalSOAPProcessing sizes the array to 101 slots
    ''' at the start of a run, and GetTransFromArray grows it by 100 whenever the count passes its
    ''' upper bound.
    ''' </summary>
    Private PPOrdersIdsDoneNdx As Integer = 0

    ''' <summary>
    ''' Fills the four credential keywords of a request template with the values
    ''' PayPalAPIHouseKeeper resolved: password first, then signature, user name and main user name.
    ''' </summary>
    Private Function PPSecRepl(ByRef pXML As String) As String
        PPSecRepl =
          Replace(
          Replace(
          Replace(
          Replace(pXML, PasswordKW, PPPassword),
                    SignatureKW, PPSign),
                    UserNameKW, PPUserName),
            MainUserNameKW, PPMainUser)
    End Function

    ''' <summary>
    ''' Returns a copy for debug logging in which the text of every Password and Signature element
    ''' is replaced by three asterisks. The lazy match with Singleline stops at the first closing
    ''' tag, so each element is masked on its own even across line breaks. User names stay visible,
    ''' and Nothing comes back unchanged.
    ''' </summary>
    Private Function PPMaskCreds(ByVal pXML As String) As String
        If pXML Is Nothing Then Return pXML
        pXML = Regex.Replace(pXML, "<Password>.*?</Password>", "<Password>***</Password>", RegexOptions.Singleline)
        pXML = Regex.Replace(pXML, "<Signature>.*?</Signature>", "<Signature>***</Signature>", RegexOptions.Singleline)
        Return pXML
    End Function

    ''' <summary>
    ''' Status value that PPGetXML puts into the search template; it is reset to Success there if
    ''' empty.
    ''' </summary>
    Dim PPTransStatus As String = "Success"


    ''' <summary>
    ''' Resolves the API user, subject, password and signature for the current store from the store
    ''' form, falling back to the built-in values for blank fields. It returns True when done. A
    ''' blank cart ID makes it return False with the reason in pOutReason. PayPalSOAPProcessing
    ''' calls it before building any request.
    ''' </summary>
    Public Function PayPalAPIHouseKeeper(Optional ByRef pOutReason As String = "") As Boolean
        On Error GoTo L1

        Dim Ndx As Integer = 0
        Dim sign As String


        fnDebug("Pay Pal API HouseKeeper Entered ", 5)

        ' TagRows is the row counter PPProcessCombined uses when flattening detail replies, so it
        ' restarts here.
        TagRows = 0
        PPUserName = ""
        PPSign = ""
        PPPassword = ""
        PPSubject = ""
        PPMainUser = ""

        Dim lfrmStore = FormStores
        ' The cart path field holds the API user name and the cart ID holds the account sent as
        ' subject; the password field is decoded before use.
        Dim PPOurUser As String = Trim(lfrmStore.txtCartPath(ThisStoreNdx).Text)
        Dim PPSub As String = Trim(lfrmStore.txtCartID(ThisStoreNdx).Text)
        Dim PPPW As String = DecodePSWD(lfrmStore.txtPW(ThisStoreNdx).Text)

        ' Without a subject there is no account to query, so the function reports the problem and
        ' exits with False.
        If PPSub = "" Then
            Msg = "Cart Id / PayPal email missing "
            pOutReason = Msg
            DoErrorsNoReturnNoTerm(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, No to stop", MsgBoxStyle.YesNo, -8, False)
            GoTo EndMe
        End If

        ' The auth code is decoded only when the field has text. Otherwise sign stays Nothing,
        ' which compares equal to an empty string in the tests below.
        If Not lfrmStore.txtAuthCode(ThisStoreNdx).Text = "" Then
            sign = GetAuthCode(lfrmStore.txtAuthCode(ThisStoreNdx).Text)
        End If

        PPUserName = PPSub
        ' Unchecked: a given cart path becomes the API user. Otherwise the built-in name replaces
        ' PPOurUser and so ends up in PPMainUser. The cart ID always goes as subject. Example:
        ' with a blank cart path and cart ID set, PPUserName and PPSubject are the cart ID and
        ' PPMainUser is the built-in user.
        If frmSpecial.chkPayPalAllowOurs.Checked = False Then
            'Only use ours if blank
            If PPOurUser = "" Then
                Ndx = Ndx
                PPOurUser = PPOurUserName
            Else
                PPUserName = PPOurUser
                Ndx = Ndx
            End If
            PPSubject = PPSub
            If sign = "" Then
                Msg = "Auth Code / PayPal Signature is missing "
                fnDebug(Msg, 5, False, True, True)
                sign = PPOurSign
            End If
            PPSign = sign
            If PPPW = "" Then
                Msg = "Password is missing "
                fnDebug(Msg, 5, False, True, True)
                PPPW = PPOurPassword
            End If
            PPPassword = PPPW
        Else
            ' Checked: a blank password or signature falls back to the built-in values. A given
            ' cart path becomes the user, and the cart ID is sent as subject only when it equals
            ' that user, ignoring case. With no cart path the built-in user and the cart ID as
            ' subject are used, leaving PPMainUser empty.
            Ndx = Ndx

            If Not sign = "" Then
                PPSign = sign
            Else
                PPSign = PPOurSign
            End If

            If Not PPPW = "" Then
                PPPassword = PPPW
            Else
                PPPassword = PPOurPassword
            End If

            If Not PPOurUser = "" Then
                If UCase(PPSub) = UCase(PPOurUser) Then
                    PPSubject = PPSub
                    PPUserName = PPOurUser
                Else
                    PPUserName = PPOurUser
                End If
            Else
                PPUserName = PPOurUserName
                PPSubject = PPSub
            End If

        End If

        ' PPMainUser fills the Username element of every request template. If it is empty here,
        ' the request builders substitute the built-in user name.
        PPMainUser = PPOurUser

        PayPalAPIHouseKeeper = True
EndMe:
        fnDebug("Pay Pal API House Keeper Exit " & PayPalAPIHouseKeeper & " " & pOutReason, 5)
        Exit Function
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Pay Pal API HouseKeeper Err=" & CStr(Ern) & " " & Erd


        ' With MyTesting on, each handler in this module breaks into the debugger and then retries
        ' the failing statement.
        If MyTesting Then
            Stop
            Resume
        End If

        pOutReason = Msg
        DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No)
        ' Resuming at EndMe returns False, with the error text left in pOutReason.
        Resume EndMe
    End Function

    ''' <summary>
    ''' Posts one SOAP request synchronously and checks the reply. In detail mode (pBuildArray
    ''' False) a new reply is saved as its own numbered XML file and listed in the names file. In
    ''' search mode the reply is parsed into the search-row array by ParsePPTS. pResponse receives
    ''' the reply and pOutMore reports a truncated search. A user stop sets retB to 2 and returns
    ''' False.
    ''' </summary>
    Private Function PPSendSoapRequest(ByRef pXML As String, ByRef pResponse As String, ByRef pSoapAction As String, Optional ByRef pTransID As String = "",
                                       Optional ByRef pBuildArray As Boolean = True,
                                       Optional ByRef pIDOut As String = "",
                                       Optional ByRef pOutMore As Boolean = False,
                                       Optional ByRef pOutReason As String = "") As Boolean


        'pBuildArray determines that the response pass is okay

        Dim xml As New XMLHTTPClass

        On Error GoTo L2

        Dim End1 As Integer
        Dim Start As Integer = 0
        Dim xmlr As Object
        Dim x, y, z, z2, w As String
        Dim ErrCode, FaultStr, TransID As String

        fnDebug("Send Soap Request Exit ", 5)
        ' Outputs are cleared first, so a failure or a stop leaves no stale reason or more-pages
        ' flag.
        pOutReason = ""
        pOutMore = False

        xmlr = New DOMDocument40

        With frmWebDownLoad

            pResponse = ""

            .lblMsg.Text = "PayPal XML SOAP Send Starting "


            z = ""
            z += "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf
            z = z & "<soapenv:Envelope" & vbCrLf &
                                                                       "xmlns:soapenv = ""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
            "xmlns:web = ""http://api.channeladvisor.com/webservices/""" & vbCrLf &
            "xmlns:ord=""http://api.channeladvisor.com/datacontracts/orders"">" & vbCrLf

            z += "<soapenv:Header> " & vbCrLf _
                       & "<web:APICredentials> " & vbCrLf _
                       & "<web:DeveloperKey>%DevlKeyKW%</web:DeveloperKey> " & vbCrLf _
                       & "<web:Password>%DevlPwdKW%</web:Password> " & vbCrLf _
                       & "</web:APICredentials> " & vbCrLf _
                       & "</soapenv:Header>" & vbCrLf

            z += "<soapenv:Body>" & vbCrLf _
              & "<web:GetOrderList>" & vbCrLf _
              & "<web:accountID>%AccntIdKW%</web:accountID>" & vbCrLf & vbCrLf _
              & "<ord:DetailLevel>%detailLevel%</ord:DetailLevel>" & vbCrLf & vbCrLf _
              & "<ord:OrderIDList>" & vbCrLf _
              & "%%" _
              & "</ord:OrderIDList>" & vbCrLf _
              & "</soapenv:Body>" & vbCrLf _
              & "</soapenv:Envelope>"

            ' The endpoint passed in pSoapAction is both the POST target and the SOAPAction
            ' header, and False makes send block until the reply arrives.
            xml.Open("POST", pSoapAction, False)
            xml.setRequestHeader("Content-Type", "text/xml")
            xml.setRequestHeader("Connection", "close")
            xml.setRequestHeader("SOAPAction", pSoapAction)


            If Left(x, 5) <> Left("<?xml version=""1.0"" encoding=""utf-8""?>", 5) Then
                x = "<?xml version=""1.0"" encoding=""utf-8""?>" & vbCrLf & x
            End If

            ' XMLRequest is a shared field, and the transaction ID keyword is filled only when an
            ' ID is passed.
            XMLRequest = pXML
            If Not pTransID = "" Then
                XMLRequest = Replace(XMLRequest, "%transid%", pTransID)
            End If

            ' bStop is set when the user asks to stop. It is consumed here, and retB 2 lets
            ' PayPalSOAPProcessing tell a stop from an error.
            If bStop Then
                bStop = False
                retB = 2
                GoTo EndMe
            End If

            If MyTesting Then
                ReqCntr += 1
                w = ""
                If InStr(LCase(XMLRequest), "search") > 0 Then
                    w = "Search"
                End If
                ' Credentials are masked before the request is dumped.
                XMLDeb(PPMaskCreds(XMLRequest), False, , , "PPReqB4Send" & w)
            End If

            xml.send(XMLRequest)

            If bStop Then
                bStop = False
                retB = 2
                GoTo EndMe
            End If

            XMLResponse = xml.responseText

            ' Each tag is moved onto its own line so saved files and dumps are readable;
            ' PPProcessCombined strips these breaks again before parsing.
            XMLResponse = Replace(XMLResponse, "><", ">" & vbCrLf & "<")

            'Check the returned response for status of sync
            y = XMLResponse
            ' Replies over 65000 characters are cut to the first 30000 and the last 1000, with a
            ' marker line between. This shortened copy feeds the status checks and pResponse,
            ' unless a detail reply is saved below, which replaces it with the converted full
            ' reply.
            If Len(y) > 65000 Then
                y = Left(y, 30000) & vbCrLf & "============================" & vbCrLf & Right(y, 1000)
            End If


            If MyTesting Then
                RespCntr += 1
                w = ""
                If InStr(LCase(XMLRequest), "search") > 0 Then
                    w = "Search"
                End If
                XMLDeb(XMLResponse, False, , , "PPResp" & w)
            End If

            ' Detail mode: a reply is saved unless its TransactionID equals the last one fetched,
            ' so the same detail is not written twice in a row.
            If Not pBuildArray Then
                TransID = GetTagData(XMLResponse, PPTransactionIDTag, 1, "<", ">")
                Start = Start
                If DownloadLastOrderId = "" Or Not DownloadLastOrderId = TransID Then
                    ' The names file is opened for append only before the first saved file of the
                    ' run. PPProcessCombined closes and reopens it after each block, so it stays
                    ' available for later saves.
                    If PPXMLOutCnt = 0 Then
                        PPFileNamesFn = "LorveTor" & FormStores.cboStoreCurrent.Text & "FileNames.DAT"
                        PPFileNamesFFn = DataPath & PPFileNamesFn
                        FileOpen(PPNamesFileNo, PPFileNamesFFn, OpenMode.Append, , OpenShare.Default)
                    End If


                    PPXMLBaseName = "PayPal" & FormStores.cboStoreCurrent.Text
                    ' Files are numbered from one with four digits, so the third saved reply gets
                    ' 0003.XML after the PayPal and store-name prefix.
                    PPXMLFileFn = PPXMLBaseName & Format(PPXMLOutCnt + 1, "0000") & ".XML"
                    PPXMLFileFFn = DataPath & PPXMLFileFn

                    FileOpen(PPXMLFileNo, PPXMLFileFFn, OpenMode.Output, , OpenShare.Default)
                    ' Special characters are normalised before writing, and y now holds this
                    ' converted full reply for the checks below.
                    y = SpecialCharReplacmentsM.ReplaceSpecChars2Norm(XMLResponse, False, "!", "XML")
                    PrintLine(PPXMLFileNo, y)
                    PPXMLOutCnt += 1
                    RunningOrderCnt += 1
                    FileClose(PPXMLFileNo)

                    If Not PPXMLFileFFn = "" Then
                        PrintLine(PPNamesFileNo, PPXMLFileFFn)
                    End If

                Else
                    Start = Start
                End If

            End If

            'Check the status code - if it is there
            ErrCode = PPXMLGetTagData(y, "ErrorCode")
            x = PPXMLGetTagData(y, "ShortMessage")
            z = PPXMLGetTagData(y, "LongMessage")
            z2 = PPXMLGetTagData(y, "Ack")
            FaultStr = PPXMLGetTagData(y, "faultstring")
            pResponse = y

            w = ""
            ' And binds tighter than Or, so the reply counts as a failure when Ack is Failure
            ' without the Search warning short message, or when any faultstring element has text.
            If z2 = "Failure" And Not x = "Search warning" Or Not FaultStr = "" Then

                ' A LongMessage that mentions permissions is reported as a wrong user or password.
                If InStr(z, "have permissions") > 0 Then
                    w = "You Have have entered a wrong user or password. Reason="
                End If

                .lblMsg.Text = w & "Failed: " & z & FaultStr & " for channel " & frmMain.cboStoreCurrent.Text

                Msg = .lblMsg.Text
                pOutReason = Msg

                ' The dialog lets the user continue, terminate or stop, and the function still
                ' returns False.
                DoErrorsNoReturnCancelStop(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ",
                                           MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False)

            Else

                w = ""

                ' An ErrorCode without a failing Ack is only noted in the label.
                If Not ErrCode = "" Then
                    w = " but err=" & ErrCode & " " & z
                End If


                .lblMsg.Text = "Success " & w

                Start = InStr(y, "<faultstring>")
                If Not Start = 0 Then
                    End1 = InStr(Start, y, "</faultstring>")
                    If Not End1 = 0 Then
                        .lblMsg.Text = .lblMsg.Text & Mid(y, Start, End1 - Start)
                    End If
                End If

                ' A warning Ack or any LongMessage is logged, and only a message containing
                ' truncated triggers the more-pages check.
                If z2 = "SuccessWithWarning" Or Not z = "" Then
                    Start = Start
                    fnDebug("Pay Pal XML - Warning " & z2 & " " & z)

                    If InStr(z, "truncated") > 0 Then
                        ' Line breaks are removed from the full reply, which is then scanned from
                        ' the end for the last Timestamp element. pOutMore is set only when that
                        ' element's text, without a trailing Z, splits on T into exactly two
                        ' parts. Example: 2015-01-02T03:04:05Z becomes a date and a time, so more
                        ' pages are reported.
                        z = Replace(Replace(Replace(XMLResponse, vbCrLf, ""), vbCr, ""), vbLf, "")
                        For Start = Len(z) To 1 Step -1
                            If Mid(z, Start, Len("<Timestamp ")) = "<Timestamp " Then
                                Start = Start + Len("<Timestamp ")
                                Start = InStr(Start, z, ">")
                                If Not Start = 0 Then
                                    Start = Start + 1
                                    End1 = InStr(Start, z, "<")
                                    If Not End1 = 0 Then
                                        'T 2016-06-20T11:10:46.
                                        w = Mid(z, Start, End1 - Start)
                                        Start = Start
                                        x = Right(w, 1)
                                        If x = "Z" Then
                                            w = Left(w, Len(w) - 1)
                                        End If

                                        sAR = Split(w, "T")
                                        sarCnt = UBound(sAR)
                                        If sarCnt = 1 Then
                                            ' The last TransactionID in the reply is also found,
                                            ' scanning backwards from the end.
                                            For End1 = Len(z) To 1 Step -1
                                                If Mid(z, End1, Len(PPTransactionIDTag)) = PPTransactionIDTag Then
                                                    End1 = End1 + Len(PPTransactionIDTag)
                                                    Start = InStr(End1, z, "<")
                                                    If Not Start = 0 Then
                                                        x = Mid(z, End1, Start - End1)
                                                    End If
                                                    Exit For
                                                End If
                                            Next
                                            pOutMore = True
                                        End If ' ubound
                                    End If ' end 1 critical variable
                                    Exit For ' Found time looping
                                End If ' 2 critical variables end
                            End If ' found id to work from key
                        Next
                    End If
                End If

                If pBuildArray Then
                    'Another response class is calling this function so we must
                    'reset the response var so we keep getting the same block
                    If Not ParsePPTS(XMLResponse) Then
                        pOutReason = "Parse PP TS failed " & pOutReason
                        GoTo EndMe
                    End If
                End If

                PPSendSoapRequest = True

            End If

        End With


EndMe:
        fnDebug("PP Send Soap Request Exit " & PPSendSoapRequest & " " & pOutReason, 5)
        Exit Function
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Send Soap Request Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ' The handler records the reason and returns False.
        pOutReason = Msg
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No)
        Resume EndMe

    End Function

    ''' <summary>
    ''' Fetches the details of every Payment row from the last search, skipping IDs already fetched
    ''' in this run, and merges the replies into one SOAP envelope returned in pOutXML. It then
    ''' moves DownloadLastOrderId and DownloadRunningLastDateTime to the last search row. It returns
    ''' False when the search found nothing, a detail request fails, a reply has no SOAP Body, or
    ''' the user stops (retB 2).
    ''' </summary>
    Private Function GetTransFromArray(ByRef pOutXML As String) As Boolean
        On Error GoTo L2

        'Problem is when two or more returns with same time and take different amout of time about a second to return online
        ':: If they log on - then this must not be present and set only to Limiter default
        ':: When we reconsider this, remember, this is very easy to test for this, we just need to make sure we can 
        ':: Change the saved time with a test XML file of the same but differing time

        retB = 0

        Dim i, j, Start, End1, TagEnd As Integer
        Dim x, z As String
        Dim reqXml, resp, Hdr, BodyTail, AllXML As String
        Dim PayDate As Date

        With frmWebDownLoad

            If PPTagNdx < 1 Then
                Msg = "No data in array"
                fnDebug("PayPal " & Msg, 5)
                GoTo EndMe
            End If


            'Non-KeyWord version

            Dim xml, y, m, SAtm As String

            ' Starts from the built-in detail template; the subject, credentials and transaction
            ' ID are filled for each transaction.
            xml = PPXMSoapGetTransactionDetailsRequest


            SAtm = ""

            ' The cart ID field may hold two parts separated by a semicolon, and the first part is
            ' the value for the user-name keyword. The second part, or the whole field when it has
            ' none, goes into the Subject element that replaces the empty Subject tag, as in the
            ' search. Example: abc;def gives abc as user name and def as subject.
            y = frmMain.txtCartID(ThisStoreNdx).Text

            sAR = Split(y, ";")
            sarCnt = UBound(sAR)

            If sarCnt > -1 Then
                SAtm = sAR(0)
            End If

            If Not y = "" And sarCnt > 0 Then
                SAtm = sAR(0)
                y = sAR(1)
                m = Replace(PPXMLSoapSubjectTagKW, PPXMLSoapSubjectKW, y)
                xml = Replace(xml, PPXMLSoapSubjectNulTag, PPXMLSoapSubjectTagKW)
                xml = Replace(xml, PPXMLSoapSubjectKW, y)
            Else
                SAtm = sAR(0)
                y = sAR(0)
                m = Replace(PPXMLSoapSubjectTagKW, PPXMLSoapSubjectKW, y)
                xml = Replace(xml, PPXMLSoapSubjectNulTag, PPXMLSoapSubjectTagKW)
                xml = Replace(xml, PPXMLSoapSubjectKW, y)
            End If

            ' Rows are visited in search order, and only rows whose Type column is Payment are
            ' fetched.
            For i = 0 To PPTagNdx - 1
                x = PPTagDataAR(0, i)


                If i = 0 Then
                    If x = DownloadLastOrderId Then
                        i = i
                    End If
                End If

                If Not PPTagDataAR(1, i) = "Payment" Then
                    GoTo NextID
                End If

                reqXml = Replace(xml, "%transid%", x)


                ' Searches backwards through the IDs fetched earlier in this run. A match skips
                ' the row, so repeated or overlapping searches do not fetch a detail twice.
                For j = PPOrdersIdsDoneNdx - 1 To 0 Step -1
                    If x = PPOrderIdsDoneAR(j) Then
                        ':: Skip this transaction
                        GoTo NextID
                    End If
                Next

                ' Credentials are read and decoded from the main form again for every transaction,
                ' with the built-in values replacing blanks.
                y = frmMain.txtAuthCode(ThisStoreNdx).Text

                Dim sign = GetAuthCode(y)
                z = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)

                If sign = "" Then
                    sign = PPOurSign
                End If


                If z = "" Then
                    z = PPOurPassword
                End If

                If PPMainUser = "" Then
                    PPMainUser = PPOurUserName
                End If

                reqXml = Replace(
                             Replace(
                             Replace(
                             Replace(reqXml, PasswordKW, z),
                                                        SignatureKW, sign),
                                                        UserNameKW, SAtm),
                                        MainUserNameKW, PPMainUser)

                If MyTesting Then
                    XMLDeb(PPMaskCreds(reqXml), False, , , "POSPPGetTrans")
                End If

                ' Detail mode: the reply is saved to its own file and not parsed into the search
                ' array, and the row index goes in as pIDOut.
                If Not PPSendSoapRequest(reqXml, resp, PPSoapAction, , False, CStr(i)) Then
                    GoTo EndMe
                End If

                y = GetTagData(resp, PPTransactionIDTag, 1, "<", ">")

                ' The payment date text keeps only what follows the opening tag's bracket, with T
                ' made a space and Z removed. For example, 2015-01-02T03:04:05Z becomes 2015-01-02
                ' 03:04:05 for CDate.
                z = GetTagData(resp, PPPaymentDateTag, 1, "<", ">")
                z = Replace(Replace(z, "T", " "), "Z", "")

                If Not z = "" Then
                    Start = InStr(z, ">")
                    If Not Start = 0 Then
                        z = Trim(Mid(z, Start + 1))
                    End If
                    PayDate = CDate(z)
                    DownloadRunningLastDateTime = CDate(z)
                    Start = Start
                End If

                ' Each fetched ID becomes the last order ID and joins the done list, which grows
                ' by 100 slots when full.
                If y = "" Then
                    Start = Start

                Else
                    DownloadLastOrderId = y
                    If PPOrdersIdsDoneNdx > UBound(PPOrderIdsDoneAR) Then
                        ReDim Preserve PPOrderIdsDoneAR(PPOrdersIdsDoneNdx + 100)
                    End If
                    PPOrderIdsDoneAR(PPOrdersIdsDoneNdx) = y
                    PPOrdersIdsDoneNdx += 1

                End If

                reqXml = resp

                ' The reply is split at its SOAP Body. Row index 0 supplies the envelope head and
                ' the text from the closing Body tag on. Every other row adds only what lies
                ' between its Body opening and closing tags, so the merged text is one envelope
                ' holding every detail response. A reply without a Body ends the block with False.
                Start = InStr(reqXml, "<SOAP-ENV:Body")
                If Start = 0 Then GoTo EndMe

                ' DoEvents keeps the form responsive and lets a stop request set bStop.
                DoEvents()
                If bStop Then
                    bStop = False
                    retB = 2
                    GoTo EndMe
                End If

                Hdr = Left(reqXml, Start - 1)

                End1 = InStr(Start, reqXml, "</SOAP-ENV:Body")
                TagEnd = InStr(Start, reqXml, ">")
                ' A Body that lacks its closing tag, or whose opening tag has no end, is reported
                ' and ends the block with False.
                If End1 = 0 Or TagEnd = 0 Then
                    Msg = "Improper XML request "
                    DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate")
                    GoTo EndMe
                End If

                If i = 0 Then
                    BodyTail = Mid(reqXml, End1)
                    AllXML = Left(reqXml, End1 - 1)
                Else
                    reqXml = Left(reqXml, End1 - 1)
                    AllXML += Mid(reqXml, TagEnd + 1)
                End If


                ' The counter is zeroed on every pass, so the progress label refreshes after each
                ' fetched transaction.
                Static OrderBlockCnt As Short = 0
                OrderBlockCnt += 1

                If OrderBlockCnt >= 0 Then
                    Dim FndYes As String
                    FndYes = " Initial Block"
                    If Not DownloadRunningLastDateTime = DateNil Then
                        FndYes = " For Block #" & CStr(BlockCnt + 1) & " info=" & DownloadRunningLastDateTime & " " & DownloadLastOrderId & " " & DateRunning & "-" & DateEndRunning & _
                                 ", orders so far=" & Format(RunningOrderCnt, "#,###,##0")
                    End If
                    .lblMsg.Text = "PayPal XML Order Cnt=" & CStr(i) & " out of " & CStr(PPTagNdx) & FndYes
                    OrderBlockCnt = 0
                    frmMain.lblMsg.Text = .lblMsg.Text
                    frmWebDownLoad.Refresh()
                    frmMain.Refresh()
                End If

NextID:

            Next i

            ' After the loop i equals PPTagNdx, so i minus one is the last search row, whether or
            ' not that row was fetched.
            i = i
            DownloadLastOrderId = PPTagDataAR(0, i - 1)

            ' Column 6 holds the search Timestamp. A trailing Z is dropped and T becomes a space
            ' before conversion, so the running time moves to the last row of the block.
            y = PPTagDataAR(6, i - 1)
            z = Right(y, 1)
            If z = "Z" Then
                y = Left(y, Len(y) - 1)
            End If
            sAR = Split(y, "T")
            sarCnt = UBound(sAR)


            DownloadRunningLastDateTime = CDate(Replace(y, "T", " "))
            If DownloadRunningLastDateTime = CDate(y) Then
                Start = Start
            End If

            fnDebug("Pay pal XML - new date / time " & DownloadRunningLastDateTime.ToString, 5)

            i = i
            ' BlockCnt counts finished blocks, and the closing Body and Envelope text kept from
            ' row 0 completes the merged envelope.
            BlockCnt += 1
            AllXML += BodyTail
            pOutXML = AllXML


        End With
        GetTransFromArray = True
EndMe:
        Exit Function
' This handler does not resume, so after the dialog the function ends and returns False.
L2:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Trans From Array Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
    End Function


    ''' <summary>
    ''' Reads each PaymentTransactions element of a search reply into one row of PPTagDataAR, in the
    ''' column order set in PPFndTagsAR, and leaves the row count in PPTagNdx. Only the first
    ''' occurrence of each tag inside an element is read, as the text between the end of its opening
    ''' tag and its closing tag, so attributes such as a currency ID are dropped. A missing tag
    ''' leaves its cell unset.
    ''' </summary>
    Private Function ParsePPTS(ByRef pXML As String, Optional ByVal pContinued As Boolean = False) As Boolean
        On Error GoTo L0

        Dim x, IDX, z As String
        Dim i, a, y, Fnd, b, Lngth, IncreaseBY As Integer

        fnDebug("Parse PP TS Entered ", 5)
        PPTagNdx = 0

        ' A fresh search allocates rows 0 to 100, and the loop below does not enlarge the array,
        ' so more elements than that raise an index error into the handler. pContinued keeps the
        ' existing rows and adds 100 more, while PPTagNdx still restarts at zero.
        Const cNevrMoreThan As Integer = 100
        IncreaseBY = cNevrMoreThan

        If pContinued = True Then
            ReDim Preserve PPTagDataAR(PPTSrMaxIDEn, UBound(PPTagDataAR) + IncreaseBY)
        Else
            ReDim PPTagDataAR(PPTSrMaxIDEn, IncreaseBY)
            ReDim PPFndTagsAR(PPTSrMaxIDEn)

            ' These indexes match the PPTSr constants: ID 0, type 1, payer 2, gross 3, net 4, fee
            ' 5, timestamp 6, status 7.
            PPFndTagsAR(0) = "TransactionID"
            PPFndTagsAR(1) = "Type"
            PPFndTagsAR(3) = "GrossAmount"
            PPFndTagsAR(5) = "FeeAmount"
            PPFndTagsAR(4) = "NetAmount"
            PPFndTagsAR(6) = "Timestamp"
            PPFndTagsAR(2) = "PayerDisplayName"
            PPFndTagsAR(7) = "Status"

            '            <FeeAmount currencyID = "USD" >0.00</FeeAmount>

        End If

        IncreaseBY = 0
        Fnd = 1

        x = pXML

        If MyTesting Then
            ParseCnt += 1
            XMLDeb(x, False, , , "ParsePPTS")
        End If

        ' Scanning stops when no further PaymentTransactions opening tag is found or the position
        ' reaches the end of the text.
        While Not (Fnd <= 0 Or Fnd >= Len(x))
            Fnd = InStr(Fnd, x, "<PaymentTransactions")
            If Not Fnd = 0 Then

                y = InStr(Fnd, x, "</PaymentTransactions>")
                IDX = Mid(x, Fnd, y - Fnd + Len("</PaymentTransactions>"))

                'Parse lines
                z = IDX
                For b = 0 To UBound(PPFndTagsAR)
                    a = InStr(z, "<" & PPFndTagsAR(b))
                    If Not a = 0 Then
                        i = InStr(a, z, ">")
                        If Not i = 0 Then
                            a = i + 1
                            y = InStr(a, z, "</" & PPFndTagsAR(b) & ">")
                            If Not y = 0 Then
                                PPTagDataAR(b, PPTagNdx) = Mid(z, a, y - a)
                                IncreaseBY = IncreaseBY

                            End If
                        End If

                    End If
                Next b
                PPTagNdx += 1
                IncreaseBY = IncreaseBY

                Fnd = Fnd + Len(IDX)
            End If
        End While


        ' Trims the rows to PPTagNdx, leaving one spare row after the last filled one. With no
        ' elements found, a single empty row remains.
        ReDim Preserve PPTagDataAR(PPTSrMaxIDEn, PPTagNdx)

        ParsePPTS = True
EndMe:
        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PARse PP TS Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
    End Function
    ''' 'Return parsing routine

    Private Function PPDoCombined(ByRef pXML As Object, ByRef pTagRows As Object) As Boolean

        'This function will parse first the main XML doc then it will go to each category tag and save the data field into the arrays
        'This is to only get the main record names.  The cat names will be parsed out in the last <KeyWords name="..>
        'Par 1 is the XML to search though
        'Par 2 is the Field names including the Category names
        On Error GoTo L0


        ' Flattens one detail response into row pTagRows of PPDetTagDataAR. Tags are walked left
        ' to right, the names of open elements form a path stack in TagFNar, and an element with
        ' text is stored in the column named by that path joined with colons. A new header column
        ' is added the first time a path appears. Example: the text <A><B>5</B></A> yields column
        ' A:B holding 5. Returns False without a message when a tag has no closing bracket.
        Dim x As String
        Dim dta As String
        Dim DTm As Date

        Dim PathTagNdx As Short
        Dim Start, End1, Lngth, j As Integer


        fnDebug("PP Do Combined Entry ", 5)

        dta = pXML

        ' PPDetLastDateTime restarts for each response and ends as the latest PaymentDate seen in
        ' it.
        PPDetLastDateTime = CDate("1900-01-01 00:00")

        ' Every negative value of ThisPPDetTagNdx means no column has been chosen. Later code
        ' writes a cell only when the value is zero or more.
        ThisPPDetTagNdx = -939
        TagFNLevel = 0
        ' The path stack restarts with 11 empty slots at level 0 for every response.
        ReDim TagFNar(10)

        iStart = 1
        While Not (iStart <= 0 Or iStart >= Len(dta))
            iStart = InStr(iStart, dta, "<")

            ' The closing tag of the element just read (an empty one, <B></B>) is stepped over by
            ' jumping to the next opening angle bracket. Any other closing tag is read below and
            ' pops its parent from the path.
            If Mid(dta, iStart + 1, 1) = "/" And Mid(dta, iStart + 2, Len(TagOrigNm) + 1) = TagOrigNm & ">" Then
                iStart = InStr(iStart + 2, dta, "<")
            End If

            iEndOfTagDataNode = 0
            iEndOfData = 0
            ThisPPDetTagNdx = -3334
            ': HERE ... Find value of Tag and Tag end of line or next tag, it is critical
            'Determine Tag Name  CTT 
            If iStart > 0 Then
                ' The tag name ends at the first space or at the closing bracket, whichever comes
                ' first, so attributes are left out of the name.
                iEndOfName = InStr(iStart, dta, " ")
                iEndOfTag = InStr(iStart, dta, ">")
                ' iEndNull points at the character before the closing bracket, which is a slash
                ' for a self-closed tag.
                iEndNull = iEndOfTag - 1 'For determining <xxx  />

                If iEndOfName > iEndOfTag Or iEndOfName = 0 Then
                    iEndOfName = iEndOfTag
                End If
                Lngth = iEndOfTag

                If iEndOfTag = 0 Then Exit Function

                iEnd = iEndOfTag

                Tag = Trim(Mid(dta, iStart + 1, iEndOfName - iStart - 1))

                '!! If Category Value must be strictly parsed
                If Left(Tag, 1) = "/" Then
                    Tag = Mid(Tag, 2)
                End If

                If InStr(Tag, ">") > 0 Or InStr(Tag, "<") > 0 Then
                    Start = Start

                End If
                TagOrigNm = Tag

                If Tag = "GetTransactionDetailsResponse" Then
                    Start = Start

                End If

                '! Check and see if end of this XML node
                'Determine location of this nodes end and beginining of another node (which would be the same name) 
                iStartOfTagEndNode = InStr(iEndOfTag, dta, "<" & Tag)
                iEndOfTagNode = 0
                If iStartOfTagEndNode > 0 Then
                    iEndOfTagNode = InStr(iEndOfTag, dta, "<" & Tag & ">")
                End If
                If iEndOfTagNode = 0 Then
                    iEndOfTagNode = iEndOfTag + Len(dta) + 3
                End If


                '<TAG/>   Terminated individual - No data, No get to next tag - start off where we are now
                'If there is a "/"
                If Not Mid(dta, iEndNull, 1) = "/" Then
                    'Look for an open beginning of this tag - or end of file
                    iEndOfData = InStr(iEndOfTag, dta, "<")

                    'Find the next tag - which maybe the end tag if there is no begin tag at all
                    If iEndOfData = 0 Then
                        ' With no later tag, the text runs to the end of the input.
                        iEndOfData = Len(dta) + 1
                    End If

                    ': Store tag
                    'Start Of TAG data
                    TagData = Mid(dta, iEndOfTag + 1, iEndOfData - iEndOfTag - 1)
                    ' Text is trimmed and %20 is turned back into spaces before it is stored.
                    TagData = Trim(TagData)
                    TagData = Replace(TagData, "%20", " ")

                    If TagData = "GetTransactionDetailsResponse" Then
                        Start = Start

                    End If

                    ThisPPDetTagNdx = -321
                    ' Text found: the tag is pushed onto the path and its column is found or
                    ' created. The array grows when the column or row is out of bounds. Then the
                    ' value is stored and the tag popped again.
                    If Not TagData = "" Then
                        TagAdd2FN(pTagRows)
                        TagAdd2Array()

                        ' TagRedim1 is needed when the column passes the first dimension, because
                        ' ReDim Preserve can change only the last dimension.
                        If ThisPPDetTagNdx > UBound(PPDetTagDataAR) Then
                            TagRedim1()
                        End If


                        If pTagRows > UBound(PPDetTagDataAR, 2) Then
                            ReDim Preserve PPDetTagDataAR(UBound(PPDetTagDataAR), pTagRows + 200)

                        End If

                        PPDetTagDataAR(ThisPPDetTagNdx, pTagRows) = TagData
                        ' Scanning then resumes just past this element's closing tag: the text end
                        ' plus the name length plus three for the brackets and slash. For <B>5</B>
                        ' at position 1 the text ends at 5, so the next scan starts at 9.
                        TabFNRemove()

                        'Start tag is how we will be starting the tag at.. which would be the end tag name
                        iEndOfTagDataNode = iEndOfData + Len(TagOrigNm) + 3

                    Else
                        'Do not parse any deeper if the end TAG and the Next tag don't match
                        iEndOfData = 0
                        ' No text. A closing tag pops the path. A self-closed tag, or one followed
                        ' directly by its closing tag, is pushed, given a column and popped. Any
                        ' other tag is a parent and stays pushed.
                        If Mid(dta, iStart + 1, 1) = "/" Then
                            TabFNRemove()
                        Else
                            If Mid(dta, iEndOfTag - 1, 1) = "/" Then
                                'Terminated node
                                TagAdd2FN(pTagRows)
                                TagAdd2Array()
                                TabFNRemove()
                                Start = Start
                            Else
                                If Mid(dta, iEndOfTag + 1, 2) = "</" Then
                                    TagAdd2FN(pTagRows)
                                    TagAdd2Array()
                                    TabFNRemove()
                                Else
                                    'This must be the beginning of a tag with no data and go to the next column for the end tag or next tag
                                    TagAdd2FN(pTagRows)

                                End If

                            End If
                        End If

                        If ThisPPDetTagNdx > UBound(PPDetTagDataAR) Then
                            TagRedim1()
                        End If

                        If pTagRows > UBound(PPDetTagDataAR, 2) Then
                            ReDim Preserve PPDetTagDataAR(UBound(PPDetTagDataAR), pTagRows + 200)
                        End If

                        ' An existing column gets an empty cell for an element without text.
                        If ThisPPDetTagNdx > -1 Then
                            PPDetTagDataAR(ThisPPDetTagNdx, pTagRows) = ""
                        End If
                    End If

                    ' A PaymentDate that parses as a date, after dropping a trailing Z and turning
                    ' T into a space, raises PPDetLastDateTime when it is later.
                    x = TagData
                    If Right(x, 1) = "Z" Then
                        x = Left(x, Len(x) - 1)
                    End If

                    x = Replace(x, "T", " ")
                    If TagOrigNm = "PaymentDate" And IsDate(x) Then
                        DTm = CDate(x)
                        If DTm > PPDetLastDateTime Then
                            PPDetLastDateTime = DTm
                        Else
                            Start = Start
                        End If

                    End If

                Else
                    'Terminated line
                End If

                ' The next scan starts at the end of this tag, or past the text when text was
                ' found, and iEndOfTagDataNode takes priority when set.
                Start = iEndOfTag
                If iEndOfData > 0 And iEndOfData > iEndOfTag Then
                    'A complete line was found
                    iStart = iEndOfData + Len(TagOrigNm) + 3
                    Start = iStart

                End If
                If Not iEndOfTagDataNode = 0 Then
                    Start = iEndOfTagDataNode
                End If

                iStart = Start
                Start = Start

                ':: Used only to skip tag 
                If ThisPPDetTagNdx > -1 Then
                    ' iLastTagNdx remembers the last column written, so TagAdd2FN can spot a tag
                    ' whose column comes before it.
                    iLastTagNdx = ThisPPDetTagNdx
                End If

            End If

        End While


        fnDebug("PP Do Combined Exit ", 5, False)

        PPDoCombined = True

        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PP Do Request Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")

    End Function

    ''' <summary>
    ''' Grows PPDetTagDataAR in both dimensions, to ThisPPDetTagNdx plus 100 columns and 200 more
    ''' rows, by copying through s2AR, since ReDim Preserve cannot resize the first dimension.
    ''' Example: a 71 by 201 array with column index 80 becomes 181 by 401, and every old cell is
    ''' kept.
    ''' </summary>
    Private Sub TagRedim1()
        'Increase the Current (NDX+100
        'And Current - 200 Sub Tags

        s2AR = VB6.CopyArray(PPDetTagDataAR)
        ReDim PPDetTagDataAR(ThisPPDetTagNdx + 100, UBound(PPDetTagDataAR, 2) + 200)

        Dim a, c As Integer
        For a = 0 To UBound(s2AR)
            For c = 0 To UBound(s2AR, 2)
                PPDetTagDataAR(a, c) = s2AR(a, c)
            Next
        Next

    End Sub
    ''' <summary>
    ''' Pops the innermost name from the path stack and rebuilds Tag from the rest, joined with
    ''' colons. At level zero the stack shrinks to one slot, and TagAdd2FN grows it again. Example:
    ''' A, B, C at level 3 becomes A, B, and Tag becomes A:B.
    ''' </summary>
    Private Sub TabFNRemove()

        TagFNLevel -= 1
        Dim LastTag As String = TagFNar(TagFNLevel)
        TagFNar(TagFNLevel) = ""
        If TagFNLevel > 0 Then
            'End line
        Else
            'End line
            ReDim TagFNar(0)
        End If

        Tag = Trim(Join(TagFNar))
        Tag = Replace(Tag, " ", ":")

    End Sub

    ''' <summary>
    ''' Pushes TagOrigNm onto the path stack, growing the stack by ten slots when it is full. It
    ''' then rebuilds Tag as the colon-joined path and looks up its column. pTagRows arrives ByVal,
    ''' so the increment below changes only this call's copy and leaves the caller's row counter as
    ''' it was.
    ''' </summary>
    Private Sub TagAdd2FN(ByVal pTagRows As Object)
        On Error GoTo L0

        'End line
        If TagFNLevel > UBound(TagFNar) Then
            ReDim Preserve TagFNar(TagFNLevel + 10)
        End If
        'End line
        TagFNar(TagFNLevel) = TagOrigNm

        TagFNLevel += 1
        Tag = Trim(Join(TagFNar))
        Tag = Replace(Tag, " ", ":")

        TagGetNdx()

        If ThisPPDetTagNdx > -1 Then
            ' A column that comes before the last one written marks a repeated group, so the row
            ' after pTagRows is filled with a copy of the current row.
            If ThisPPDetTagNdx < iLastTagNdx Then
                'We are getting a bunch of desc if multiple same tag levels
                'Promos - Conditional
                'Promo - Condition - Conditional
                'Condition - Conditional

                pTagRows += 1

                If pTagRows > UBound(PPDetTagDataAR, 2) Then
                    ReDim Preserve PPDetTagDataAR(UBound(PPDetTagDataAR), pTagRows + 10)
                End If


                Dim c As Integer
                For c = 0 To UBound(PPDetTagDataAR)
                    PPDetTagDataAR(c, pTagRows) = PPDetTagDataAR(c, pTagRows - 1)
                Next
            End If
        End If
        Exit Sub
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Tag Add 2FN err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
    End Sub

    ''' <summary>
    ''' Linear search of the header names for Tag; -8181 means not found.
    ''' </summary>
    Private Sub TagGetNdx()
        Dim i As Integer

        'Double check that the tag is not already there and 
        ThisPPDetTagNdx = -8181
        For i = 0 To PPDetTagHdrNdx - 1
            If Tag = PPDetTagHdrAR(i) Then
                ThisPPDetTagNdx = i
                'End line
                Exit For

            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives the current path a column, appending a new header name when none matches; the header
    ''' array grows by 10 when full. Afterwards ThisPPDetTagNdx holds the chosen column.
    ''' </summary>
    Private Sub TagAdd2Array()
        If ThisPPDetTagNdx < 0 Then
            TagGetNdx()
        End If

        If ThisPPDetTagNdx < 0 Then
            Tag = Trim(Join(TagFNar))
            Tag = Replace(Tag, " ", ":")

            If PPDetTagHdrNdx > UBound(PPDetTagHdrAR) Then
                ReDim Preserve PPDetTagHdrAR(PPDetTagHdrNdx + 10)
            End If
            'TAG manip compare to fix
            If PPDetTagHdrNdx + 10 > UBound(PPDetTagDataAR, 2) Then
                ReDim Preserve PPDetTagDataAR(UBound(PPDetTagDataAR), PPDetTagHdrNdx + 10)
            End If

            PPDetTagHdrAR(PPDetTagHdrNdx) = Tag
            ThisPPDetTagNdx = PPDetTagHdrNdx
            PPDetTagHdrNdx += 1
        End If

    End Sub

    ''' <summary>
    ''' Turns the merged detail XML, or the contents of a file when pFFn is given, into
    ''' tab-delimited rows appended to the store's .tdt file. Each GetTransactionDetailsResponse
    ''' element becomes one row through PPDoCombined. It must run after GetTransFromArray, because
    ''' it clears the search array. It closes the output files and reopens the names file, so later
    ''' detail saves keep appending.
    ''' </summary>
    Private Function PPProcessCombined(ByRef pXML As String, Optional ByRef pFFn As String = "") As Object

        On Error GoTo L1
        Dim i, j As Integer


        Dim x, y As String

        fnDebug("PP Process Combined Entry ", 5)

        PPDetTagHdrNdx = 0
        ' Each block starts with fresh headers and a 71 by 201 cell array.
        ReDim PPDetTagDataAR(70, 200)


        x = pFFn
        If Not x = "" Then

            If MyTesting Then
            End If

            TheFFN = x
            ' The file is read line by line and rejoined with CRLF, which the next step strips
            ' again.
            FileOpen(1, x, OpenMode.Input, , OpenShare.Default)
            'FileLen(TheFFN) will be 0 if nothing is input
            y = ""
            Do Until EOF(1)
                x = LineInput(1)
                y = y & x & vbCrLf
            Loop
            FileClose(1)
        Else
            y = pXML
        End If

        ' All line breaks and tabs are removed, so the parser sees one line and no tab can split a
        ' .tdt field.
        y = Replace(Replace(Replace(Replace(y, vbCrLf, ""), vbCr, ""), vbLf, ""), vbTab, "")

        PPDetTagHdrNdx = 0
        ReDim PPDetTagHdrAR(200)

        ' ReDim without Preserve clears PPTagDataAR, leaving only empty rows.
        ReDim PPTagDataAR(UBound(PPTagDataAR), UBound(PPTagDataAR, 2) + 200)

        Dim w As String
        Dim z As String
        Dim Abegin As Integer

        Dim Ndx As Integer = 0


        j = 1

        ' Each response element, from its opening tag to the end of its closing tag, is parsed
        ' into row TagRows. The slice length adds 29 for the element name and 3 for the brackets
        ' and slash, so it ends exactly on the closing bracket.
        While Not (j <= 0 Or j > Len(y))

            j = InStr(j, y, "<GetTransactionDetailsResponse")
            If Not j = 0 Then

                If j = 0 Then
                    Exit Function
                End If
                i = InStr(j, y, "</GetTransactionDetailsResponse")
                ' A response whose closing tag is missing ends the function before the file is
                ' written.
                If i = 0 Then
                    'Do not throw error, missing columns
                    Exit Function

                Else
                    x = Mid(y, j, i - j + Len("GetTransactionDetailsResponse") + 3)

                    PPDoCombined(x, TagRows)

                End If

                TagRows += 1

                j = i
            End If
        End While

        ' Rows are trimmed to TagRows. TagRows runs across all blocks of a run, so later blocks
        ' fill higher rows while the earlier rows stay empty.
        ReDim Preserve PPDetTagDataAR(UBound(PPDetTagDataAR), TagRows)

        y = frmMain.txtStoreName(ThisStoreNdx).Text

        Dim y2 As String = ""
        ' A date-time suffix is built only outside testing when the setting is on, and is used
        ' only when the store name is blank.
        If Not MyTesting And frmSettings.chkPutDateTimeInFileName.Checked = True Then
            y2 = "_" & GetDateTimeString()
        End If

        If y = "" Then
            y = frmMain.cboStoreCurrent.Text & y2
        End If

        ' The run's first block, with the header still due, starts the .tdt afresh, so no rows of
        ' an earlier run stay in it; later blocks append to it.
        FileToImport = Pth & "LorveTorDownload" & (y) & ".tdt"

        TheFFN = FileToImport


        FileOpen(PPTdtFileNo, FileToImport, If(PPOutCnt = 0, OpenMode.Output, OpenMode.Append), , OpenShare.Default)


        y = ""

        ' The header row is written once per run, from the column order of the first block. Later
        ' blocks are written in their own column order under it.
        If PPOutCnt = 0 Then
            For j = 0 To PPDetTagHdrNdx - 1
                y = y & PPDetTagHdrAR(j) & vbTab
            Next
            PrintLine(PPTdtFileNo, y)
            PPOutCnt = PPOutCnt + 1

        Else
            j = j
        End If


        ' A row is written unless it is empty or its first ten fields are empty, which drops the
        ' rows left blank by earlier blocks.
        For i = 0 To TagRows - 1
            y = ""
            For j = 0 To PPDetTagHdrNdx - 1
                y = y & PPDetTagDataAR(j, i) & vbTab

            Next

            'End line
            If Left(y, 10) = vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab & vbTab Or y = "" Then
                j = j
            Else
                If Left(y, 1) = vbTab Then
                    j = j
                    'End line
                End If

                sAR = Split(y, vbTab)
                sarCnt = UBound(sAR)

                x = Join(sAR, "")
                If x = "" Then
                    j = j

                End If


                If InStr(y, vbLf) > 0 Or InStr(y, vbCr) > 0 Then
                    j = j
                End If

                PrintLine(PPTdtFileNo, y)
                PPOutCnt = PPOutCnt + 1
            End If

        Next

        ' Closing the files flushes this block. The names file is reopened for append because
        ' PPSendSoapRequest opens it only before the run's first saved file.
        FileClose(PPTdtFileNo)
        FileClose(PPXMLFileNo)

        FileClose(PPNamesFileNo)

        FileOpen(PPNamesFileNo, PPFileNamesFFn, OpenMode.Append, , OpenShare.Default)

        frmMain.lblMsg.Text = "Complete Last date=" & PPDetLastDateTime & ", Rows=" & TagRows & ", File=" & FileToImport
        frmWebDownLoad.lblMsg.Text = frmMain.lblMsg.Text
' The normal path and the error handler both end at this return.
L0:
        fnDebug("PP Process Combined Exit ", 5, False)


        Return True

L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PP Processed Combined Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        ' Runtime error 70 is Permission denied, usually a file held open elsewhere, so the file
        ' name is added to the message.
        If Ern = 70 Then
            Msg = "File is in use.  Please free the file. " & vbCrLf & TheFFN & vbCrLf & Msg
        End If
        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")
        Resume L0

    End Function

    ''' <summary>
    ''' Returns the text after the first element whose name equals pFnd exactly, up to the next tag,
    ''' or an empty string when none matches. Names are compared whole, so a search for Ack skips an
    ''' AckCode element.
    ''' </summary>
    Private Function PPXMLGetTagData(ByRef pXML, ByRef pFnd) As String
        On Error GoTo L0

        Dim x, DNm As String
        Dim j, Start, End1, Lngth, ln, m As Integer


        fnDebug("PP XML Get Tag Data Entry ", 9)
        PPXMLGetTagData = ""
        Start = 1
        While Not (Start <= 0 Or Start >= Len(pXML))
            Start = InStr(Start, pXML, "<" & pFnd)
            If Not Start = 0 Then
                ' The name ends at the first space or at the closing bracket, whichever comes
                ' first.
                End1 = InStr(Start, pXML, " ")
                j = InStr(Start, pXML, ">")
                Lngth = j

                If End1 = 0 Then
                    End1 = j
                End If

                If End1 < j Then
                    Lngth = End1
                End If

                x = Mid(pXML, Start + 1, Lngth - Start - 1)
                If x = pFnd Then
                    ln = InStr(Lngth, pXML, "<")
                    m = j + 1
                    DNm = Mid(pXML, j + 1, ln - j - 1)
                    PPXMLGetTagData = DNm
                    Exit While
                End If
                ' After a partial name match, the search resumes after this tag's closing bracket.
                Start = j

            End If

        End While

        fnDebug("PP XML Get Tag Data Exit data=" & PPXMLGetTagData, 9, False)

        Exit Function
L0:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PP XML Get Tag Data Err=" & CStr(Ern) & " " & Erd

        If MyTesting Then
            Stop
            Resume
        End If

        DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate")

    End Function


    ''' <summary>
    ''' Parser state shared by PPDoCombined and its helpers: scan positions in the response text,
    ''' the current tag name and text, the path stack and its depth, and the last column written.
    ''' </summary>
    Private TagRows As Short
    Private TagOrigNm As String
    Private iEndOfData As Integer
    Private iEndOfTag As Integer
    Private iStart As Integer
    Private iEnd As Integer
    Private iEndOfName As Integer
    Private iEndNull As Integer
    Private iEndOfTagNode As Integer
    Private iStartOfTagEndNode As Integer
    Private iEndOfTagDataNode As Integer
    Private TagFNar() As String
    Private TagFNLevel As Short
    Private Tag As String
    Private TagData As String
    Private iLastTagNdx As Short

    ''' <summary>
    ''' Endpoint used both as the POST target and as the SOAPAction header.
    ''' </summary>
    Private Const PPSoapAction As String = "https://api-3t.paypal.com/2.0/"
    Public PPDetLastDateTime As Date


    ''' <summary>
    ''' Header names and cells of the flattened detail rows; the first index is the column and the
    ''' second is the row.
    ''' </summary>
    Private PPDetTagHdrAR() As String
    Private PPDetTagDataAR(,) As String

    Private PPDetTagHdrNdx As Short
    Private ThisPPDetTagNdx As Short

    ''' <summary>
    ''' Tag names read from search replies and the rows parsed from them; PPTagNdx is the number of
    ''' rows filled.
    ''' </summary>
    Private PPFndTagsAR() As String
    Private PPTagDataAR(,) As String
    Private PPTagNdx As Short

    Private Const PPXMLKWTransID As String = "%transid%"

    ''' <summary>
    ''' Column indexes into PPTagDataAR, matching the order set in ParsePPTS, with PPTSrMaxIDEn as
    ''' the highest column.
    ''' </summary>
    Private Const PPTSrTransIDEn As Short = 0
    Private Const PPTSrTypeEn As Short = 1
    Private Const PPTSrPayerEn As Short = 2

    Private Const PPTSrGrossAmtEn As Short = 3
    Private Const PPTSrNetAmtEn As Short = 4
    Private Const PPTSrFeeAmtEn As Short = 5

    Private Const PPTSrTimeStampEn As Short = 6
    Private Const PPTSrStatusEn As Short = 7
    Private Const PPTSrMaxIDEn As Short = 7

    Private Const PPXMLSoapTransIDKW As String = "%transid%"
    Private Const PPXMLSoapSubjectKW As String = "%subject%"

    ''' <summary>
    ''' The empty Subject tag in the templates is found by this prefix and replaced with
    ''' PPXMLSoapSubjectTagKW, whose keyword then receives the subject.
    ''' </summary>
    Private Const PPXMLSoapSubjectNulTag As String = "<Subject/"

    Private Const PPXMLSoapSubjectTagKW As String = "<Subject>" & PPXMLSoapSubjectKW & "</Subject>"

    Private Const PPXMLSoapStartDateTimeKW As String = "%startdate%"

    Private Const PPXMLSoapEndDateTimeKW As String = "%enddate%"

    Private Const PPXMLSoapStartStartDateTag As String = "<StartDate>"
    Private Const PPXMLSoapEndStartDateTag As String = "</StartDate>"

    Private Const PPXMSoapGetTransactionDetailsHdrRequest As String =
            "<?xml version=""1.0"" encoding=""UTF-16""?>" & vbCrLf &
                  "<SOAP-ENV:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""" & vbCrLf &
            "xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding/""" & vbCrLf &
            "xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
            "xmlns:xsd=""http://www.w3.org/2001/XMLSchema""" & vbCrLf &
            "SOAP-ENV:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & vbCrLf &
            "<SOAP-ENV:Header>" & vbCrLf &
            "<RequesterCredentials xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
            "<Credentials xmlns=""urn:ebay:apis:eBLBaseComponents"">" & vbCrLf &
            "<Username>" & MainUserNameKW & "</Username>" & vbCrLf &
            "<Password>" & PasswordKW & "</Password>" & vbCrLf &
            "<Signature>" & SignatureKW & "</Signature>" & vbCrLf &
            "<Subject/>" & vbCrLf &
            "</Credentials>" & vbCrLf &
            "</RequesterCredentials>" & vbCrLf &
            "</SOAP-ENV:Header>" & vbCrLf


    ''' <summary>
    ''' Credential keywords in the templates; the built-in headers place only the main user name in
    ''' the Username element.
    ''' </summary>
    Private Const UserNameKW As String = "%username%"
    Private Const PasswordKW As String = "%password%"
    Private Const SignatureKW As String = "%signature%"
    Private Const MainUserNameKW As String = "%mainusername%"

    Private Const PPXMLSoapTransactionSearchHdr As String =
            "<?xml version=""1.0"" encoding=""UTF-16""?>" & vbCrLf &
                  "<SOAP-ENV:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""" & vbCrLf &
            "xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding/""" & vbCrLf &
            "xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
            "xmlns:xsd=""http://www.w3.org/2001/XMLSchema""" & vbCrLf &
            "SOAP-ENV:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & vbCrLf &
            "<SOAP-ENV:Header>" & vbCrLf &
            "<RequesterCredentials xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
            "<Credentials xmlns=""urn:ebay:apis:eBLBaseComponents"">" & vbCrLf &
            "<Username>" & MainUserNameKW & "</Username>" & vbCrLf &
            "<Password>" & PasswordKW & "</Password>" & vbCrLf &
            "<Signature>" & SignatureKW & "</Signature>" & vbCrLf &
            "<Subject/>" & vbCrLf &
            "</Credentials>" & vbCrLf &
            "</RequesterCredentials>" & vbCrLf &
            "</SOAP-ENV:Header>" & vbCrLf


    Private Const PPXMLStartDateCon As String = "<StartDate xmlns=""urn:ebay:api:PayPalAPI"">%startdate%</StartDate>"

    Private Const PPXMLEndDateCon As String = "<EndDate xmlns=""urn:ebay:api:PayPalAPI"">%enddate%</EndDate>"

    Const PPTransClassKW As String = "%TransClass%"
    Const PPTransStatusKW As String = "%TransStatus%"

    ''' <summary>
    ''' Transaction class for the search; PPGetXML substitutes Received when it is empty.
    ''' </summary>
    Public PPTransClass As String

    Private Const PPXMLSoapTransactionSearchBody As String =
        "<SOAP-ENV:Body><TransactionSearchReq xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
        "<TransactionSearchRequest>" & vbCrLf &
        "<StartDate xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapStartDateTimeKW & "</StartDate>" & vbCrLf &
        "<EndDate xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapEndDateTimeKW & "</EndDate>" & vbCrLf &
        "<Version xmlns=""urn:ebay:apis:eBLBaseComponents"">2.0</Version>" & vbCrLf &
        "<TransactionClass>" & PPTransClassKW & "</TransactionClass>" & vbCrLf &
          "<Status>" & PPTransStatusKW & "</Status>" & vbCrLf &
        "</TransactionSearchRequest></TransactionSearchReq></SOAP-ENV:Body></SOAP-ENV:Envelope>"


    Private Const PPXMLSoapTransactionSearchBodyOld As String =
        "<SOAP-ENV:Body><TransactionSearchReq xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
        "<TransactionSearchRequest>" & vbCrLf &
        "<StartDate xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapStartDateTimeKW & "</StartDate>" & vbCrLf &
        "<Version xmlns=""urn:ebay:apis:eBLBaseComponents"">2.0</Version>" & vbCrLf &
        "<TransactionClass>Received</TransactionClass>" & vbCrLf &
        "</TransactionSearchRequest></TransactionSearchReq>" & vbCrLf &
        "</SOAP-ENV:Body>" & vbCrLf &
        "</SOAP-ENV:Envelope>"


    ''' <summary>
    ''' Default search request, used when no PayPalSearch.xml file exists. Dates, credentials,
    ''' subject, class and status are keywords filled before sending.
    ''' </summary>
    Private Const PPXMLSoapTransactionSearchRequest As String =
        "<?xml version=""1.0"" encoding=""UTF-16""?>" & vbCrLf &
              "<SOAP-ENV:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""" & vbCrLf &
        "xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding/""" & vbCrLf &
        "xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
        "xmlns:xsd=""http://www.w3.org/2001/XMLSchema""" & vbCrLf &
        "SOAP-ENV:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & vbCrLf &
        "<SOAP-ENV:Header>" & vbCrLf &
        "<RequesterCredentials xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
        "<Credentials xmlns=""urn:ebay:apis:eBLBaseComponents"">" & vbCrLf &
        "<Username>" & MainUserNameKW & "</Username>" & vbCrLf &
        "<Password>" & PasswordKW & "</Password>" & vbCrLf &
        "<Signature>" & SignatureKW & "</Signature>" & vbCrLf &
        "<Subject/>" & vbCrLf &
        "</Credentials>" & vbCrLf &
            "</RequesterCredentials>" & vbCrLf &
        "</SOAP-ENV:Header>" & vbCrLf &
        "<SOAP-ENV:Body><TransactionSearchReq xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
        "<TransactionSearchRequest>" & vbCrLf &
        "<StartDate xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapStartDateTimeKW & "</StartDate>" & vbCrLf &
        "<EndDate xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapEndDateTimeKW & "</EndDate>" & vbCrLf &
        "<Version xmlns=""urn:ebay:apis:eBLBaseComponents"">2.0</Version>" & vbCrLf &
        "<TransactionClass>" & PPTransClassKW & "</TransactionClass>" & vbCrLf &
          "<Status>" & PPTransStatusKW & "</Status>" & vbCrLf &
        "</TransactionSearchRequest></TransactionSearchReq></SOAP-ENV:Body></SOAP-ENV:Envelope>"


    Private Const PPXMSoapGetTransactionDetailsBodyRequest As String =
        "<SOAP-ENV:Body>" & vbCrLf &
        "<GetTransactionDetailsReq xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
         "<GetTransactionDetailsRequest xsi:type=""ns:GetTransactionDetailsRequestType"">" & vbCrLf &
         "<Version xmlns=""urn:ebay:apis:eBLBaseComponents"" xsi:type=""xsd:string"">2.0</Version>" & vbCrLf &
          "<TransactionID xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapTransIDKW & "</TransactionID>" & vbCrLf &
         "</GetTransactionDetailsRequest>" & vbCrLf &
        "</GetTransactionDetailsReq>" & vbCrLf &
        "</SOAP-ENV:Body>" & vbCrLf &
        "</SOAP-ENV:Envelope>"


    ''' <summary>
    ''' Detail request used by GetTransFromArray for each payment; the transaction ID keyword
    ''' receives the ID.
    ''' </summary>
    Public Const PPXMSoapGetTransactionDetailsRequest As String =
        "<?xml version=""1.0"" encoding=""UTF-16""?>" & vbCrLf &
              "<SOAP-ENV:Envelope xmlns:xsi=""http://www.w3.org/2001/XMLSchema-instance""" & vbCrLf &
        "xmlns:SOAP-ENC=""http://schemas.xmlsoap.org/soap/encoding/""" & vbCrLf &
        "xmlns:SOAP-ENV=""http://schemas.xmlsoap.org/soap/envelope/""" & vbCrLf &
        "xmlns:xsd=""http://www.w3.org/2001/XMLSchema""" & vbCrLf &
        "SOAP-ENV:encodingStyle=""http://schemas.xmlsoap.org/soap/encoding/"">" & vbCrLf &
        "<SOAP-ENV:Header>" & vbCrLf &
        "<RequesterCredentials xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
        "<Credentials xmlns=""urn:ebay:apis:eBLBaseComponents"">" & vbCrLf &
        "<Username>" & MainUserNameKW & "</Username>" & vbCrLf &
        "<Password>" & PasswordKW & "</Password>" & vbCrLf &
        "<Signature>" & SignatureKW & "</Signature>" & vbCrLf &
        "<Subject/>" & vbCrLf &
        "</Credentials>" & vbCrLf &
        "</RequesterCredentials>" & vbCrLf &
        "</SOAP-ENV:Header>" & vbCrLf &
        "<SOAP-ENV:Body>" & vbCrLf &
        "<GetTransactionDetailsReq xmlns=""urn:ebay:api:PayPalAPI"">" & vbCrLf &
         "<GetTransactionDetailsRequest xsi:type=""ns:GetTransactionDetailsRequestType"">" & vbCrLf &
         "<Version xmlns=""urn:ebay:apis:eBLBaseComponents"" xsi:type=""xsd:string"">2.0</Version>" & vbCrLf &
          "<TransactionID xmlns=""urn:ebay:api:PayPalAPI"">" & PPXMLSoapTransIDKW & "</TransactionID>" & vbCrLf &
         "</GetTransactionDetailsRequest>" & vbCrLf &
        "</GetTransactionDetailsReq>" & vbCrLf &
        "</SOAP-ENV:Body>" & vbCrLf &
        "</SOAP-ENV:Envelope>"


    ''' <summary>
    ''' Runs a whole download for the current store. It resolves credentials, deletes the previous
    ''' run's outputs, works out the date window and walks it in time slices. For each slice it
    ''' searches, fetches every payment's details and appends them as rows, repeating while the
    ''' search reports truncation. At the end the saved detail files are converted through
    ''' XMLSoap2tdtSub. FileToImport is cleared unless the run and the conversion both succeed.
    ''' </summary>
    Public Function PayPalSOAPProcessing(Optional ByRef pOutReason As String = "") As Boolean

        'Today's date
        Dim StartDate As String = ""
        Dim StartTime As String = ""
        Dim EndDate As String = ""
        Dim EndTime As String = ""
        Dim StartDateTma As String = ""
        Dim EndDateTma As String = ""
        Dim bool As Object
        Dim Ndx As Short = 0
        Dim ppStatus As Short = 0
        Dim Start, End1, Lngth, j As Short

        Dim sign As String = ""
        Dim username As String = ""
        Dim password As String = ""
        Dim MainUsrName As String = ""

        Dim strLastDateDone As String = ""
        Dim DateAR() As String
        Dim OrderNo As Short
        Dim myStartTimeTmaUse, myEndTimeTmaUse As Date
        Dim ResponseXML As String = ""
        Dim LastPage As Boolean


        On Error GoTo L3

        Dim x, y, pathS As String

        fnDebug("Pay Pal Soap Processing Entered ", 5)

        BlockCnt = 0
        PPOutCnt = 0

        ' Credentials must be resolved before any request is built, and a missing cart ID ends the
        ' run here.
        If Not PayPalAPIHouseKeeper(pOutReason) Then
            GoTo EndMe
        End If

        TagRows = 0
        MainUsrName = frmMain.txtCartID(ThisStoreNdx).Text
        ReDim DateAR(0)

        bool = frmWebDownLoad.Visible
        If frmSpecial.chkMakeVisibleDTPBug.Checked = True Then
            frmWebDownLoad.Visible = True
            frmWebDownLoad.Visible = bool
        End If


        ' Per-run state is reset so that done IDs and the running time do not carry over from an
        ' earlier run.
        DownloadRunningLastDateTime = Nothing
        DownloadLastOrderId = ""
        PPOrdersIdsDoneNdx = 0

        ReDim PPOrderIdsDoneAR(PPOrdersIdsDoneNdx + 100)

        PPOutCnt = 0
        PPXMLOutCnt = 0
        pathS = DataPath & "LorveTorDownload" & frmMain.cboStoreCurrent.Text

        FileToImport = pathS & ".tdt"


        BlockCnt = 0
        TheFFN = FileToImport

        ' The previous .tdt in DataPath is deleted before the run.
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            Kill(TheFFN)
        End If

        PPXMLBaseName = "PayPal" & FormStores.cboStoreCurrent.Text
        TheFN = PPXMLBaseName & "*.XML"

        TheFFN = DataPath & TheFN

        ' Kill raises an error when no file matches the wildcard, so errors are ignored for this
        ' one call.
        On Error Resume Next
        Kill(TheFFN)
        On Error GoTo L3



        PPFileNamesFn = "LorveTor" & FormStores.cboStoreCurrent.Text & "FileNames.DAT"
        PPFileNamesFFn = DataPath & PPFileNamesFn

        TheFFN = PPFileNamesFFn

        ' Deleting the names file matters, because its existence at the end of the run signals
        ' that details were saved.
        If My.Computer.FileSystem.FileExists(TheFFN) Then
            Kill(TheFFN)
        End If

        Dim DoMore As Boolean = True
        Dim BlockCntTot As Int16 = 0

        With frmWebDownLoad

            Dim StartDateGMT As String = ""
            Dim StartTimeGMT As String = ""
            Dim EndDateGMT As String = ""
            Dim EndTimeGMT As String = ""

            'Get XML
            ':: Needs to be loaded now only

            y = PPGetXML()

            CartDownloadType = "XS"

            'Creating a new one so this is not affected by daylight savings
            Dim DNow As Date

            ' Last-order-date mode: the start is the chosen date and time, converted to GMT unless
            ' the box says it already is. The end is now, and the slice loop runs to one day after
            ' that.
            If .optLastOrderDate(ThisStoreNdx).Checked = True Then
                'New type Last Status - similar way to compare on Last Date

                DNow = CDate(.dtpFromLast(ThisStoreNdx).Value & " " & .dtpFromLastTime(ThisStoreNdx).Value)
                If .chkLastDateIsGMT(ThisStoreNdx).Checked = False Then
                    DNow = GetGMTTime(DNow)
                End If
                StartDateGMT = DNow.Date
                StartTimeGMT = DNow.TimeOfDay.ToString


                ReDim DateAR(1)
                ' Dates are sent in the database format with a trailing Z for UTC.
                DateAR(0) = GetDateTimeDBFormat(StartDateGMT, StartTimeGMT) & "Z"

                StartDateTma = Today()
                StartTime = TimeOfDay()

                DNow = Now()

                If .chkLastDateIsGMT(ThisStoreNdx).Checked = False Then
                    DNow = GetGMTTime(Now())

                End If

                EndDateTma = DNow

                'New Get Date and time in requeste format

                ppStatus = InStr(EndDateTma, " ")
                If ppStatus > 0 Then
                    EndTimeGMT = Trim(Mid(EndDateTma, ppStatus + 1))
                    EndDateTma = Trim(Left(EndDateTma, ppStatus - 1))
                End If

                DateAR(1) = GetDateTimeDBFormat(EndDateTma, EndTimeGMT) & "Z"


                myStartTimeTmaUse = CDate(StartDateGMT & " " & StartTimeGMT)
                myEndTimeTmaUse = DateAdd(DateInterval.Day, 1, DNow)


                If Not DownloadRunningLastDateTime = Nothing Then


                    'Use running pointer as last time, plus one second
                    DNow = DateAdd(DateInterval.Second, 1, DownloadRunningLastDateTime)

                    DateAR(0) = GetDateTimeDBFormat(DNow.Date, DNow.TimeOfDay.ToString()) & "Z"
                    myStartTimeTmaUse = DownloadRunningLastDateTime

                End If

                ppStatus = ppStatus

            ' Date-range mode runs from the From date to the day after the To date, so the To day
            ' is included. The loop bounds use the picker values as entered, and DateAR is rebuilt
            ' from them inside the loop.
            ElseIf .optDateRange(ThisStoreNdx).Checked = True Then
                ReDim DateAR(1)
                DNow = (.dtpFrom(ThisStoreNdx).Value)
                If .chkLastDateIsGMT(ThisStoreNdx).Checked = False Then
                    DNow = GetGMTTime(DNow)

                End If

                StartDateTma = DNow


                DNow = DateAdd(DateInterval.Day, 1, .dtpTo(ThisStoreNdx).Value)

                If .chkLastDateIsGMT(ThisStoreNdx).Checked = False Then

                    DNow = GetGMTTime(DNow)

                End If
                EndDateTma = DNow

                If .chkLastDateIsGMT(ThisStoreNdx).Checked = False Then
                    DNow = GetGMTTime(DNow)
                End If

                DateAR(0) = GetDateTimeDBFormat(StartDateTma, "00:00:00") & "Z"
                DateAR(1) = GetDateTimeDBFormat(EndDateTma, "00:00:00") & "Z"


                myStartTimeTmaUse = .dtpFrom(ThisStoreNdx).Value
                myEndTimeTmaUse = DateAdd(DateInterval.Day, 1, .dtpTo(ThisStoreNdx).Value)


                If Not DownloadRunningLastDateTime = Nothing Then


                    'Use running pointer as last time, plus one second
                    DNow = DateAdd(DateInterval.Second, 1, DownloadRunningLastDateTime)
                    DateAR(0) = GetDateTimeDBFormat(DNow.Date, DNow.TimeOfDay.ToString()) & "Z"
                    myStartTimeTmaUse = DownloadRunningLastDateTime

                End If


                DNow = Now()

                If Not DateAR(0) = "" Then
                End If
                If Not DateAR(1) = "" Then
                End If

            ' Order and ID ranges are not supported and end the run with False.
            ElseIf .optOrderRange(ThisStoreNdx).Checked = True Or .optOrderRange(ThisStoreNdx).Checked = True Or .optIDRange(ThisStoreNdx).Checked = True Then
                Msg = "This function is not supported (order range)"
                MsgBox(Msg)
                GoTo EndMe
            Else
                Msg = "This function is not supported (Catch all)"
                MsgBox(Msg)
                GoTo EndMe
            End If


            'To process the date to use from now on


            'Default 3 hours
            Dim ppSendInterval As Double = 3
            Dim ppSendIntervalType As String = "H"


            ' The interval setting must be a number followed by a word starting with H, D or M,
            ' for example 30 Minutes. Anything else keeps 3 hours, with a message only when two
            ' words are given.
            sAR = Split(frmSettings.cboPPSendInterval.Text, " ")
            sarCnt = UBound(sAR)


            If sarCnt = 1 Then
                If IsNumeric(sAR(0)) Then
                    ppSendIntervalType = Left(sAR(1), 1)
                    If Not (ppSendIntervalType = "H" Or ppSendIntervalType = "D" Or ppSendIntervalType = "M") Then
                        Msg = "Paypal time interval type not Day, Hour, Minute (" & frmSettings.cboPPSendInterval.Text & ") using 3 Hours"
                        DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False)
                    Else
                        ppSendInterval = Val(sAR(0))
                    End If

                Else
                    Msg = "Paypal time interval is not numeric " & frmSettings.cboPPSendInterval.Text & " using 3 Hours"
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False)

                End If
            End If

            fnDebug("Pay Pal Doing every " & CStr(ppSendInterval) & " " & ppSendIntervalType)

            DateRunning = myStartTimeTmaUse
            RunningOrderCnt = 0

            ' Each outer pass is one slice from DateRunning to DateEndRunning. Example: a one-day
            ' range at midnight with 3 Hours gives slices at 00:00, 03:00 through 21:00, plus one
            ' at 00:00 of the next day, because the loop stops only once DateRunning is strictly
            ' later than the end.
            While 1

                If ppSendIntervalType = "H" Then
                    DateEndRunning = DateAdd(DateInterval.Hour, ppSendInterval, DateRunning)
                Else
                    If ppSendIntervalType = "D" Then
                        DateEndRunning = DateAdd(DateInterval.Day, ppSendInterval, DateRunning)
                    Else
                        If ppSendIntervalType = "M" Then
                            DateEndRunning = DateAdd(DateInterval.Minute, ppSendInterval, DateRunning)
                        Else
                            DateEndRunning = DateAdd(DateInterval.Day, 1, DateRunning)
                        End If
                    End If
                End If

                If DateRunning > myEndTimeTmaUse Then
                    frmWebDownLoad.lblMsg.Text = "Date Running>Date End " & CStr(DateRunning) & ">" & CStr(myEndTimeTmaUse)
                    With frmWebDownLoad.lblMsg
                        fnDebug(.Text)
                    End With
                    Exit While
                End If

                If DateRunning > DateEndRunning Then
                    'End line
                    frmWebDownLoad.lblMsg.Text = "PPSP, Date Running>Date End Running " & CStr(DateRunning) & ">" & CStr(DateEndRunning)
                    With frmWebDownLoad.lblMsg
                        fnDebug(.Text, 5, False)
                    End With

                    ': This line should not be in any processing from now on
                    Exit While
                End If

                ' Search start and end for this slice, in database format with Z.
                DateAR(0) = GetDateTimeDBFormat(DateRunning.Date, DateRunning.TimeOfDay.ToString()) & "Z"
                DateAR(1) = GetDateTimeDBFormat(DateEndRunning.Date, DateEndRunning.TimeOfDay.ToString()) & "Z"

                DoMore = True
                ' The inner loop asks again for the rest of the slice while PPSendSoapRequest reports
                ' a truncated search, and GetTransFromArray skips IDs fetched on an earlier pass.
                While DoMore


                    y = PPGetXML()


                    If Not DateAR(0) = "" Then
                        y = Replace(y, PPXMLSoapStartDateTimeKW, DateAR(0))
                    End If
                    If Not DateAR(1) = "" Then
                        y = Replace(y, PPXMLSoapEndDateTimeKW, DateAR(1))
                    End If


                    ' With a semicolon in the field, the first part is the user name and the
                    ' second the subject; otherwise the whole field is both. Example: abc;def
                    ' gives user abc and subject def.
                    sAR = Split(MainUsrName, ";")
                    sarCnt = UBound(sAR)
                    username = ""
                    If sarCnt = 0 Then
                        username = MainUsrName
                    End If


                    If Not (MainUsrName = "") And sarCnt > 0 Then
                        username = sAR(0)
                        MainUsrName = sAR(1)
                        y = Replace(y, PPXMLSoapSubjectNulTag, PPXMLSoapSubjectTagKW)
                        y = Replace(y, PPXMLSoapSubjectKW, MainUsrName)

                    Else
                        username = sAR(0)
                        MainUsrName = sAR(0)
                        y = Replace(y, PPXMLSoapSubjectNulTag, PPXMLSoapSubjectTagKW)
                        y = Replace(y, PPXMLSoapSubjectKW, MainUsrName)
                        ppStatus = ppStatus
                    End If

                    ' Signature and password are decoded from the main form for each request,
                    ' falling back to the built-in values when blank.
                    sign = GetAuthCode(frmMain.txtAuthCode(ThisStoreNdx).Text)
                    password = DecodePSWD(frmMain.txtPW(ThisStoreNdx).Text)


                    If sign = "" Then
                        sign = PPOurSign
                    End If

                    If password = "" Then
                        password = PPOurPassword
                    End If

                    If PPMainUser = "" Then
                        PPMainUser = PPOurUserName
                    End If

                    If username = "" Then
                        username = PPUserName
                    End If


                    y = Replace(
                                    Replace(
                                    Replace(
                                    Replace(y, PasswordKW, password),
                                                        SignatureKW, sign),
                                                        UserNameKW, username),
                                          MainUserNameKW, PPMainUser)


                    If MyTesting Then
                        XMLDeb(PPMaskCreds(y), False, , "z:\Temp\PPReqProc")
                    End If


                    ' Search mode: the reply is parsed into the search array, and DoMore receives
                    ' the truncation flag.
                    If Not PPSendSoapRequest(y, ResponseXML, PPSoapAction, , True, , DoMore) Then
                        GoTo EndMe
                    End If

                    LastPage = Not DoMore
                    ' False from GetTransFromArray ends this slice, or the whole run when the user
                    ' stopped (retB 2).
                    If Not GetTransFromArray(ResponseXML) Then
                        If retB = 2 Then
                            GoTo EndMe
                        End If
                        Exit While
                    End If

                    If Not PPProcessCombined(ResponseXML) Then
                        GoTo EndMe
                    End If

                    ' BlockCntTot counts blocks over the whole run and is not reset per slice, so
                    ' after 3000 each later slice stops after its first block.
                    BlockCntTot += 1
                    If BlockCntTot >= 3000 Then
                        Msg = "Max Pay Pal Records reached " & CStr(BlockCntTot)
                        DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate")
                        Exit While
                    End If

                    ResponseXML = DownloadRunningLastDateTime
                    ' The next pass starts one second after the last row of this block.
                    DNow = DateAdd(DateInterval.Second, 1, DownloadRunningLastDateTime)
                    DateAR(0) = GetDateTimeDBFormat(DNow.Date, DNow.TimeOfDay.ToString()) & "Z"

                End While


                ' DateRunning advances by one interval, and the loop ends once it passes the end
                ' of the window.
                If ppSendIntervalType = "H" Then
                    DateRunning = DateAdd(DateInterval.Hour, ppSendInterval, DateRunning)
                Else
                    If ppSendIntervalType = "D" Then
                        DateRunning = DateAdd(DateInterval.Day, ppSendInterval, DateRunning)
                    Else
                        If ppSendIntervalType = "M" Then
                            DateRunning = DateAdd(DateInterval.Minute, ppSendInterval, DateRunning)
                        Else
                            DateRunning = DateAdd(DateInterval.Day, 1, DateRunning)
                        End If
                    End If
                End If


                If DateRunning > myEndTimeTmaUse Then
                    Exit While
                End If

            End While

            ' OutWebCntLng is the row count minus one times the record limit, or times 100 without
            ' a limit; for example, 5 rows and no limit give 400.
            OrderNo = TagRows

            .lblMsg.Text = FormStores.cboStoreCurrent.Text & " Download complete File=" & FileToImport
            frmMain.lblMsg.Text = .lblMsg.Text

            fnDebug("Web Down, " & .lblMsg.Text)
            fnDebug("Web Download XML pages complete File To Import" & FileToImport, 5)

            frmWebDownLoad.SetCtls(True)
            If Val(.txtLimitRecords(ThisStoreNdx).Text) > 0 Then
                OutWebCntLng = (OrderNo - 1) * Val(.txtLimitRecords(ThisStoreNdx).Text)
            Else
                OutWebCntLng = (OrderNo - 1) * 100
            End If

            WebHaveSome = True
            PayPalSOAPProcessing = True

            GoTo EndMe
        End With


EndMe:
        ' Errors are ignored while closing, since some of these file numbers may not be open.
        On Error Resume Next
        FileClose(PPTdtFileNo)
        FileClose(PPXMLFileNo)
        FileClose(PPNamesFileNo)


        ' Conversion runs only when the names file exists, which happens once at least one detail
        ' reply was saved this run. The settings string names the PayPal template and the
        ' PaymentTransactionDetails and GetTransactionDetailsResponse elements.
        If PayPalSOAPProcessing Then
            y = ",PaymentItem,,T" & ",,,,,," & XMLPath & PayPalTemplate & ",,T," & "PaymentTransactionDetails,GetTransactionDetailsResponse"

            x = "LorveTorDownload" & FormStores.cboStoreCurrent.Text

            FileNamesFFn = PPFileNamesFFn
            pathS = DataPath & x & ".XML"

            If My.Computer.FileSystem.FileExists(FileNamesFFn) Then
                ' The converter is given the path built from DataPath, LorveTorDownload, the store
                ' name and .XML, and its result becomes this function's result.
                PayPalSOAPProcessing = XMLSoap2tdtSub(pathS, -33, y, "XMLSoap2TdtNP", DataPath, False, "", "")
                If Not PayPalSOAPProcessing Then
                    FileToImport = ""
                    Msg = "XML Soap 2 tdt Sub failed "

                    frmWebDownLoad.lblMsg.Text = Msg
                Else
                End If
            Else
                FileToImport = ""
                Msg = "No orders available on "
                frmWebDownLoad.lblMsg.Text = Msg
            End If

        Else
            FileToImport = ""
        End If

        fnDebug("Pay Pal Soap Processing Exit " & PayPalSOAPProcessing, 5)

        Exit Function

L3:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PayPal SOAP Processing Err=" & CStr(Ern) & " " & Erd
        ' Runtime errors 70 and 55 mean a file is locked or already open, and the dialog asks the
        ' user to free it. Both paths end in Resume, which retries the failing statement.
        If Ern = 70 Or Ern = 55 Then
            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True)
            If retB = vbYes Then
                Resume
            End If
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume

        End If

        If MyTesting Then
            Stop
            Resume
        End If

        ' Runtime error 52 is Bad file name or number; Yes retries the statement, and otherwise
        ' the run ends.
        If Ern = 52 Then
            Msg = "File processing error - script may not have worked." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf

            fnDebug("PayPal SOAP Processing " & RegPage)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True)
            If retB = vbYes Then
                Resume
            End If
        End If

        Resume EndMe
    End Function

    ''' <summary>
    ''' Returns the search request template: the contents of PayPalSearch.xml in XMLPath with line
    ''' breaks made spaces when that file exists, otherwise the built-in request. Class and status
    ''' keywords are filled here, defaulting to Received and Success. Dates, subject and credentials
    ''' are left for the caller.
    ''' </summary>
    Private Function PPGetXML() As String
        'Updated again 2011-12-05 for error correction of "endtime missing zero time on first load
        Dim i, j, PPTranStatus As Short
        Dim x, y, z As String


        On Error GoTo L1


        y = XMLPath & "PayPalSearch.xml"

        If My.Computer.FileSystem.FileExists(y) Then
            fnDebug("PP Get XML File found ")
            Dim ioFile As Scripting.TextStream = SysFileObj.GetFile(y).OpenAsTextStream
            x = Replace(ioFile.ReadAll, vbCrLf, " ")
            ioFile.Close()
        Else
            ': default behavior
            fnDebug("PP Get XML - Default XML ")

            x = PPXMLSoapTransactionSearchRequest

        End If

        If PPTransClass = "" Then
            PPTransClass = "Received"
        End If
        If PPTransStatus = "" Then
            PPTransStatus = "Success"
        End If

        x = Replace(Replace(x, PPTransClassKW, PPTransClass), PPTransStatusKW, PPTransStatus)

        fnDebug("PP Get XML XML=" & x)
L0:
        Return x
L1:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "PP Get XML Err=" & CStr(Ern) & " " & Erd

        ' Error 70 means the file is locked. Yes retries; otherwise the handler returns x as it
        ' stands.
        If Ern = 70 Then
            Msg = "PP XML File is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True)
            If retB = vbYes Then
                Resume
            End If
            frmWebDownLoad.SetCtls(True)
            FileClose(5)
            Resume L0

        End If

        If MyTesting Then
            Stop
            Return x
            Resume
        End If

        ' Error 52 is Bad file name or number; Yes retries, and otherwise x is returned as it
        ' stands.
        If Ern = 52 Then
            Msg = "File processing error." & vbCrLf & Msg & vbCrLf & TheFN & vbCrLf

            fnDebug("PayPal SOAP Processing " & RegPage)
            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True)
            If retB = vbYes Then
                Resume
            End If
        End If

        Resume L0

    End Function

End Module
