Imports VelmeLor.awsChannelAdvisorsStuff

Partial Module awsChannelAdvisorsStuff

    ''' <summary>
    ''' Placeholder in CAAdminServiceURL; each request replaces it with ChannelAdvVersion to build
    ''' the endpoint.
    ''' </summary>
    Public Const ChannelAdvVersionKW As String = "%caver%"
    Const CAGetAuthListAction As String = "http://api.channeladvisor.com/webservices/GetAuthorizationList"

    ''' <summary>
    ''' Requests the authorisation list for a local ID and succeeds only when the returned
    ''' AccountName equals the store name exactly; the outputs are cleared first, so callers never
    ''' see values left from an earlier call.
    ''' </summary>
    Public Function ChannelAdvisorGetAuthList _
        (Optional ByVal pLocalID As String = "", Optional pStoreNdx As Integer = -4 _
       , Optional ByRef pOutResponse As String = "" _
       , Optional ByRef pOutAccountName As String = "" _
       , Optional ByRef pOutReason As String = "") As Boolean

        On Error GoTo Err_

        Dim cReturnValue As Boolean
        Dim LcID As Short = 0
        Dim TagDataIndex As Short = 0
        Dim Ndx As Short = 0
        Dim iX As Short = 0
        Dim LinkTo As Short = 0
        Dim strPSWD As String
        Dim localID As String

        pOutReason = ""
        pOutAccountName = ""
        pOutResponse = ""

        ' The default of -4, or any negative index, means the current store (ThisStoreNdx);
        ' otherwise the given store row is used for the password, auth code and name lookups.
        Dim Y As Integer = ThisStoreNdx
        If pStoreNdx > -1 Then Y = pStoreNdx

        If CApswd = "" Then ChannelAdvisorHouseKeeper(-4)

        Dim oXMLH As MSXML2.XMLHTTP

        ' The store's decoded password doubles as the default local/profile ID; a non-blank
        ' pLocalID overrides it.
        strPSWD = DecodePSWD(FormStores.txtPW(Y).Text)

        localID = strPSWD
        If pLocalID <> "" Then
            localID = pLocalID
        End If

        ' A blank ID only records a reason; the request is still sent and will normally fail with
        ' that reason prefixed to the service error.
        If localID = "" Then pOutReason = "Local/Profile ID in password is blank "

        ProfileID = localID

        CAAccnt = GetAuthCode(frmMain.txtAuthCode(Y).Text, -2, Y, pOutReason)
        ' For example, a local ID of 12345 becomes <web:localID>12345</web:localID> inside the
        ' body, which is then appended to the header so the envelope is complete.
        localID = CAHeaderCon & Replace(CAGetAuthList, "%localid%", localID)

        frmMain.lblMsg.Text = "Requesting access from Channel Advisor "

        ' Logged before CAReplaceKWs fills the credential placeholders, and any key, password or
        ' account code text present is masked.
        Dim DebugMsg As String = Replace(Replace(Replace(localID, CAKey, "xxxxxxxxxxxxxxxx"), CApswd, "xxxxx"), CAAccnt, "ccccccccccc")
        CommonM.fnDebug(DebugMsg, 5, True, True, True, False, False, 100000, 10000000)

        localID = CAReplaceKWs(localID)

        oXMLH = New MSXML2.XMLHTTP
        If XMLSoapDoRequest(localID, pOutResponse, "", B,
                            CAGetAuthListAction,
                            Replace(CAAdminServiceURL, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason,
                            False, True, oXMLH, -5, 0, 0, 0, 15, "", True, False, "") = False Then
            ' A null-reference message from the request is reported as an invalid or unfound
            ' profile; any other failure is reported as invalid. Both keep the original reason on
            ' the next line.
            If InStr(LCase(pOutReason), "object reference not set to an instance") > 0 Then
                pOutReason = "Invalid or unfound profile id " & ProfileID & x & pOutReason
            Else
                pOutReason = "Invalid profile id " & ProfileID & x & pOutReason
            End If
            If retB = vbCancel Then GoTo ExitNow
            GoTo ExitNow
        Else
            ' Only the first AccountName tag is read, and the compare with the store name is
            ' case-sensitive, so "Shop" and "SHOP" fail here.
            pOutAccountName = Replace(Replace(GetTagData(pOutResponse, "<AccountName>", 1, "<", ">", 0, 0, 0), vbCr, ""), vbLf, "")
            If pOutAccountName <> FormStores.txtStoreName(Y).Text Then
                pOutReason = "Account Name <> Store Name "
            Else
                cReturnValue = True
            End If
        End If

ExitNow:

        CommonM.fnDebug("Channel Advisor Get Auth List Exit " & cReturnValue & " " & pOutReason & " AccountNm=" & pOutAccountName, 5, False, True, True, False, False, 100000, 10000000)
        Return cReturnValue

' Any runtime error stores its number and text in the shared Ern, Erd and msg, then leaves through
' ExitNow with cReturnValue still False unless it was already set. With MyTesting it breaks and
' retries the failing statement.
Err_:
        Ern = Err.Number : Erd = Err.Description
        msg = "Channel Advisor Get Auth List Err=" & Ern & " " & Erd
        If MyTesting = True Then Debugger.Break() : Resume
        Resume ExitNow
    End Function

    ''' <summary>
    ''' Checks the authorisation list for a profile ID against the store's cart ID and auth code,
    ''' and can write the returned AccountID back into the store's auth code box.
    ''' </summary>
    Public Function ChannelAdvisorGetAuthListByProfileID _
       (ByVal pProfileID As String _
        , Optional ByRef pOutReason As String = "" _
        , Optional pStoreNdx As Integer = -3 _
        , Optional pSetAuthCode As Boolean = False) As Boolean

        On Error GoTo Err_

        Dim cReturnValue As Boolean
        Dim LcID As Integer = 0
        Dim TagDataIndex As Integer = 0
        Dim strProfileID As String = ""
        Dim ResponseDoc As String = ""

        Dim iX As Integer
        iX = ThisStoreNdx
        If pStoreNdx > -1 Then iX = pStoreNdx

        If CApswd = "" Then ChannelAdvisorHouseKeeper(-4)

        Dim oXMLH As MSXML2.XMLHTTP, xOut As String, xStatus As String, xAccnt As String

        CAAccnt = GetAuthCode(FormMain.txtAuthCode(iX).Text, -2, pStoreNdx, "")

        strProfileID = pProfileID
        ' With no ID passed, the user is prompted; a cancelled or empty prompt leaves the ID
        ' blank, so no request is sent and False is returned.
        If strProfileID = "" Then strProfileID = InputBox("Enter the appropriate Channel Advisor's Profile/Local ID for this Interface obtained from 'My Account' Developer Network.")

        If strProfileID = "" Then
            ' The blank-ID reason is set only when no earlier ProfileID exists, so a blank prompt
            ' after a previous call can return False with an empty reason.
            If ProfileID = "" Then
                pOutReason = "Profile ID is blank (auth list)"
            End If
        Else

            ProfileID = strProfileID
            strProfileID = CAGetAuthListCon
            frmMain.lblMsg.Text = "Checking Channel Advisor Authoization List "

            Dim DebugMsg As String = Replace(Replace(Replace(strProfileID, CAKey, "xxxxxxxxxxxxxxxx"), CApswd, "xxxxx"), CAAccnt, "cccccccccc")
            CommonM.fnDebug(DebugMsg, 5, True, True, True, False, False, 100000, 10000000)

            strProfileID = CAReplaceKWs(strProfileID)

            oXMLH = New MSXML2.XMLHTTP
            If XMLSoapDoRequest(strProfileID, ResponseDoc, "", B,
                            CAGetAuthListAction,
                            Replace(CAAdminServiceURL, ChannelAdvVersionKW, ChannelAdvVersion), pOutReason,
                            False, True, oXMLH, -5, 0, 0, 0, 5, "", True, False, pOutReason) = False Then
                If InStr(LCase(pOutReason), "object reference not set to an instance") > 0 Then
                    pOutReason = "Invalid or unfound profile id (auth list)" & ProfileID & x & pOutReason
                Else
                    pOutReason = "Invalid profile id (auth list)" & ProfileID & x & pOutReason
                End If
                If retB = vbCancel Then GoTo ExitNow
                GoTo ExitNow
            End If
            xOut = ""
            xAccnt = ""
            xStatus = ""
            ' TagDataIndex is handed to the AccountID lookup and then used as the start for the
            ' Status lookup below. CR and LF are stripped from each value so line breaks in the
            ' response do not break the compares.
            xOut = Replace(Replace(Replace(GetTagData(ResponseDoc, "<AccountID>", 1, "<", ">", 0, TagDataIndex, 0), x, ""), vbLf, ""), vbCr, "")
            xAccnt = Replace(Replace(Replace(GetTagData(ResponseDoc, "<AccountName>", 1, "<", ">", 0, 0, 0), x, ""), vbLf, ""), vbCr, "")

            If xAccnt = "" Then
                pOutReason = "Account Name was not retured "
                GoTo ExitNow
            End If

            xStatus = Replace(Replace(Replace(GetTagData(ResponseDoc, "<Status>", TagDataIndex, "<", ">", 0, 0, 0), x, ""), vbLf, ""), vbCr, "")

            ' Case-insensitive, so "MyShop" in the cart ID field matches "MYSHOP" from the
            ' service.
            If UCase(FormStores.txtCartID(iX).Text) <> UCase(xAccnt) Then
                pOutReason = "Account Name did not match the id specifed " & FormStores.txtCartID(iX).Text
                GoTo ExitNow
            End If

            ' The account ID is checked only when the response contains one, and it must match
            ' CAAccnt exactly.
            If xOut <> "" Then
                If xOut <> CAAccnt Then
                    pOutReason = "Account Name did not match the id specifed " & FormStores.txtCartID(iX).Text
                    GoTo ExitNow
                End If
            End If

            If xOut <> "" Then
                ' With pSetAuthCode, the returned account ID becomes the store's auth code and is
                ' revalidated at once.
                If pSetAuthCode = True Then
                    FormStores.txtAuthCode(iX).Text = xOut
                    aaaBase.DoAuthCodeValidate(iX)
                End If
            End If

            If FormStores.txtCartID(iX).Text <> "" Then
                If UCase(FormStores.txtCartID(iX).Text) <> UCase(xAccnt) Then
                    pOutReason = "Account Name was not the same "
                    GoTo ExitNow
                End If
            End If

            frmMain.lblMsg.Text = "Authorization verified "

            cReturnValue = True

        End If


ExitNow:
        strProfileID = "Channel Advisor Get Auth List by Profile ID Exit " & cReturnValue & " " & pOutReason
        CommonM.fnDebug(strProfileID, 5, False, True, True, False, False, 100000, 10000000)

        Return cReturnValue

Err_:
        Ern = Err.Number : Erd = Err.Description
        msg = "Channel Advisor Get Auth List By ProfileID Err=" & Ern & " " & Erd
        ' Error 70 is VB's permission-denied error. The user is asked to free the file, and a Yes
        ' left in retB resumes the failing statement.
        If Ern = 70 Then
            msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf &
                    msg & x & Fn & x
            ErrorLogHandling.DoErrorsNoReturn(msg, "INFO" & vbTab & vbTab & msg, "Click YES to continue, NO to terminate",
                               MsgBoxStyle.YesNoCancel, MsgBoxResult.No,
                               True, False,
                               True,
                               MsgBoxResult.Ok, True, Nothing)
            If retB = vbYes Then Resume
        Else
            ' Returning the function name yields its implicit result, which this method never
            ' assigns, so every error path returns False.
            If MyTesting = True Then Debugger.Break() : Return ChannelAdvisorGetAuthListByProfileID : Resume
            ErrorLogHandling.DoErrorsNoReturnStd(msg, "CRITICAL", "Click YES to continue, NO to terminate",
                       MsgBoxStyle.YesNo, MsgBoxResult.No,
                       False, False,
                       True, MsgBoxResult.Ok, True, Nothing)
        End If
        Return ChannelAdvisorGetAuthListByProfileID
    End Function

    ''' <summary>
    ''' Collects the first column of every CSV row that follows the header row whose first field
    ''' equals pInvoiceID. It returns True on success, or the unassigned Object result if the file
    ''' is missing or an error occurs.
    ''' </summary>
    Public Function CAGetInvoiceNosFromReport(ByRef pCAFFn As Object, Optional ByRef pInvoiceID As Object = "Invoice #") As Object
        On Error GoTo Err_
        Dim lineData As String
        Dim csvFn As String = "N:\Accnt\CustomerFiles\SampleClient\Report.csv"
        ' The built-in report path is used only when pCAFFn is Nothing or an empty string.
        If IsNothing(pCAFFn) = False Then
            If pCAFFn <> "" Then
                csvFn = pCAFFn
            End If
        End If

        If My.Computer.FileSystem.FileExists(csvFn) = False Then
            msg = "Channel Advisor Report File not found" & vbCrLf & csvFn
            ErrorLogHandling.DoErrorsNoReturn(msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & msg, "Click YES to continue, NO to terminate",
                               MsgBoxStyle.YesNo, MsgBoxResult.No,
                               False, False,
                               True,
                               MsgBoxResult.Ok, True, Nothing)
            Return CAGetInvoiceNosFromReport
        End If

        ' Resets the shared list on every call and starts with 101 slots (0 to 100).
        CAInvoiceNoCnt = 0
        ReDim CAInvoiceNoAR(CAInvoiceNoCnt + 100)

        Dim found As Boolean = False
        Dim fileNum As Short = FreeFile()
        FileOpen(fileNum, csvFn, OpenMode.Input)
        Do While Not EOF(fileNum)
            lineData = LineInput(fileNum)
            ' The parsed fields land in the shared Flds array, whose first element is the row's
            ' first column.
            ParseCSV(lineData, Flds, ",", iFlds, 90, True, 0, -999)
            ' Rows of four characters or fewer, and rows starting with four empty columns, are
            ' skipped before any test is made.
            If Len(lineData) > 4 And Left(lineData, 4) <> ",,,," Then
                ' found is tested before it is set, so the header row itself is never stored. For
                ' example, after "Invoice #,Date" the row "10023,..." is kept at index 0, while a
                ' row starting "ABC" (only 3 characters) is skipped.
                If found = True And Len(Flds(0)) > 3 Then
                    ' Grows in steps of 100: when the count reaches 101, above UBound 100, the
                    ' array becomes 0 to 201.
                    If CAInvoiceNoCnt > UBound(CAInvoiceNoAR) Then ReDim Preserve CAInvoiceNoAR(CAInvoiceNoCnt + 100)
                    CAInvoiceNoAR(CAInvoiceNoCnt) = Flds(0)
                    CAInvoiceNoCnt += 1
                End If
                If Flds(0) = pInvoiceID Then
                    found = True
                End If
            End If
        Loop
        ' Trims to CAInvoiceNoCnt + 1 slots, so 3 invoices leave UBound 3 with the last slot
        ' empty; callers should rely on CAInvoiceNoCnt for the count.
        ReDim Preserve CAInvoiceNoAR(CAInvoiceNoCnt)
        found = False
        FileClose(fileNum)

        CAGetInvoiceNosFromReport = True
        Return CAGetInvoiceNosFromReport

' Errors are logged with WhereAT as CRITICAL; the result returned is whatever the function value
' held when the error occurred.
Err_:
        Ern = Err.Number : Erd = Err.Description
        msg = "CA GetReports Of Invoices Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then Debugger.Break() : Resume
        If fileNum > 0 Then FileClose(fileNum)

        msg = "Error occurred attempting to add an item" & vbCrLf & msg
        ErrorLogHandling.DoErrorsNoReturnStd(msg, "CRITICAL", "Click YES to continue, NO to terminate",
                   MsgBoxStyle.YesNo, MsgBoxResult.No,
                   False, False,
                   True, MsgBoxResult.Ok, True, Nothing)
        Return CAGetInvoiceNosFromReport

    End Function

End Module
