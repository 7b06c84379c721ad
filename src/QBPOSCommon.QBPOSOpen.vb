Imports Interop.qbposfc4

Partial Module QBPOSCommon

    'M1.5.6  B QBPOSOpen Open Connection to QBPOS and Setup Global Variables
    Public Function QBPOSOpen(Optional ByVal pHowOpen As String = "", Optional ByVal pCloseIfNoQB As Boolean = True, Optional ByVal pUnAttended As Boolean = False, Optional ByVal pCompFile As String = "", Optional ByRef pOutReason As String = "") As Boolean
        ' ConnectErr and MinorVersion are scratch variables reused throughout the function.
        ' ConnectErr serves as the major-version argument of the first request set, then as the
        ' index of "=" while parsing connection-string parts, then as a logged store number.
        ' MinorVersion serves as a loop index over combo items and stores, so neither keeps one
        ' meaning.
        Dim ConnectErr As Int32
        Dim QBFileFullPath As String
        Dim MinorVersion As Integer
        Dim ReqMajVer As Int32, ActMajVer As Int32
        Dim s As String, sNum As String, sName As String, sVer As String
        Dim i1 As Int32, i2 As Int32
        Dim sSrv As String
        Dim VerRequestMsgSet As IMsgSetRequest
        Dim VerResponseMsgSet As IMsgSetResponse
        Dim DataExtDefQuery As IDataExtDefQuery
        ' pOutReason is cleared first so a caller only sees a reason filled in during this call,
        ' such as the one MSPopulate may set for a multi-store failure.
        pOutReason = ""
        Dim sPractice As String = ""
        ' Timer1's interval and enabled state are captured before anything changes them, because
        ' the session start below arms the timer at 5000 ms and OpenDoneA puts both values back.
        Dim SaveTimer1Int As Integer = FormMain.Timer1.Interval
        Dim SaveTimer1Ena As Boolean = FormMain.Timer1.Enabled
        Const LogLevPerformance As Int16 = 5

        On Error GoTo ErrorHandler
        ' bCanDoCC is reset on every call, including the early return for an already open session.
        bCanDoCC = False
        fnDebug("QB Open Entered Country=" & Country & ", opened=" & QBPOSOpened, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        ' Resetting QBPOS_bBeenHere lets the wrong-version branch of ErrorHandler retry exactly
        ' once per call before it gives up.
        QBPOS_bBeenHere = False
        ' An open session returns True at once through OpenDoneA, which skips the QBPOSOpen =
        ' QBPOSOpened assignment at OpenDone, so the result is set explicitly here.
        If QBPOSOpened Then
            QBPOSOpen = True : GoTo OpenDoneA
        End If
        ' An explicit pCompFile overrides the global QBCompFile. QBFileFullPath appears only in
        ' log and error messages and in the connection string the handler builds from typed
        ' connection info.
        QBFileFullPath = QBCompFile
        If pCompFile <> "" Then QBFileFullPath = pCompFile
        ConnectErr = 0
        ' ReDim without Preserve gives SupQtyTypesAR six fresh elements (0 through 5) on every
        ' open that gets this far, discarding earlier contents.
        ReDim SupQtyTypesAR(5)
        ' The name chosen here is passed as both arguments to OpenConnection and is logged with
        ' each open attempt.
        If UCase(Left("VelmeLor", 6)) <> "LORVETOR" Then
            cAppName = "LorveTor's " & "VelmeLor"
        Else
            cAppName = "VelmeLor"
        End If
' TryItAgain is the restart point for most retry paths in ErrorHandler, which usually call
' QBPOSClose first; with QBPOSOpened False it builds a new session manager and connection from
' scratch.
TryItAgain:
        If MyTesting Then

        End If
        ' If QBPOSOpened is already True when control returns through TryItAgain (an error after
        ' it was set further down), the connection is not rebuilt and the function returns via
        ' OpenDone with that flag as its result.
        If Not QBPOSOpened Then
            WhereAT = "QBO - Not"
            On Error GoTo ErrorHandler
            QBPOSSessionManager = New QBPOSSessionManager
            ' This first request set is created at version 3.0 only so the manager has one before
            ' the connection opens; RequestMsgSet is recreated at the negotiated version after
            ' BeginSession.
            ConnectErr = 3 : MinorVersion = 0
            RequestMsgSet = QBPOSSessionManager.CreateMsgSetRequest(ConnectErr, MinorVersion)
            fnDebug("QB Open Back from Open Connection2 " & cAppName, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
            QBPOSSessionManager.OpenConnection(cAppName, cAppName)

        Else
            GoTo OpenDone
        End If

' CheckUQBOE is where ErrorHandler resumes after the user types connection info, so the existing
' session manager and open connection are reused and only the server text is parsed again.
CheckUQBOE:
        Dim TestPort As Boolean = False
OpenItem:
        ' The combo text packs computer name, company data and version joined by QBPOSConnStrDlm.
        ' With parts A, B and C it becomes "Computer Name=A;Company Data=B;Version=C", plus
        ' ",Practice=Yes " when the practice box is checked.
        If FormMain.cboServers.Text <> "" Then
            ' IsPractice is only ever set to True in this function, never back to False.
            If FormMain.chkQBPOSPractice.Checked Then
                sPractice = ",Practice=Yes "
                IsPractice = True
            End If
            sName = FormMain.cboServers.Text
            sAR = Split(sName, QBPOSConnStrDlm)
            sarCnt = UBound(sAR)
            ' UBound is the part count minus one. With fewer than three parts QBPOSOpenConnString
            ' keeps whatever value it had before. With more than three, only the first three are
            ' used, yet the warning below still fires.
            If sarCnt > 1 Then QBPOSOpenConnString = "Computer Name=" & sAR(0) & ";Company Data=" & sAR(1) & ";Version=" & sAR(2) & sPractice
            ' The warning is shown twice: once through DoErrorsNoReturn and again as a plain
            ' MsgBox whose answer overwrites retB.
            If Not sarCnt = 2 Then
                Msg = "Server parse count " & sarCnt & " <> 2 - may have invalid name space dash space is used to separate the parts and is reserved." & sName
                DoErrorsNoReturn(Msg, "WARNING" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                retB = MsgBox("Server parse count <> 2 - may have invalid name " & sName)
            End If

        End If
OpenItem2:
        fnDebug("QB POS Open Conn String=" & QBPOSOpenConnString & " fileame=" & QBFileFullPath, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        WhereAT = "QuickBooks Desktop Point of Sale - Application Certificate"
        ' The timer runs at a 5 second interval only for the duration of BeginSession, which may
        ' block while servers are searched. It is disabled and its interval restored right after
        ' the call.
        FormMain.Timer1.Interval = 5000
        FormMain.Timer1.Enabled = True
        ConnectErr = ConnectErr
        ' An empty connection string is still passed to BeginSession, which then looks for servers
        ' itself instead of using a named one.
        If QBPOSOpenConnString <> "" Then
            FormMain.lblMsg.Text = "Begin Session with QBPOS QBPOSOpenConnString=" & QBPOSOpenConnString
            FormMain.lblMsg.Refresh()
            QBPOSSessionManager.BeginSession(QBPOSOpenConnString)
            ' The connection string is parsed back into the combo's delimited form so the matching
            ' entry can be selected. For "Computer Name=HOST", IndexOf("=") is 13 and Mid from
            ' position 15 yields "HOST". Company and Version values are taken the same way, with a
            ' delimiter between parts.
            sAR = QBPOSOpenConnString.Split(";")
            sSrv = ""
            For Each s In sAR
                ConnectErr = s.IndexOf("=")
                sVer = Mid(s, ConnectErr + 2)
                If s.StartsWith("Comput") Then
                    sSrv = sVer & QBPOSConnStrDlm
                Else
                    If s.StartsWith("Company") Then
                        sSrv = sSrv & sVer & QBPOSConnStrDlm
                    Else
                        If s.StartsWith("Ver") Then
                            sSrv = sSrv & sVer
                        Else
                            ConnectErr = ConnectErr
                        End If
                    End If
                End If
            Next
            If sSrv <> "" Then
                ' The search starts at item index 1, so item 0 is never compared. Matching ignores
                ' case, and the first match wins.
                For MinorVersion = 1 To FormMain.cboServers.Items.Count - 1
                    If UCase(FormMain.cboServers.Items(MinorVersion)) = UCase(sSrv) Then
                        FormMain.cboServers.Text = sSrv
                        Exit For
                    End If
                Next
            End If
        Else
            ' This branch shows the search message but makes the same BeginSession call with the
            ' empty string.
            FormMain.lblMsg.Text = "Begin Session with QBPOS which will search for servers. Conn String=" & QBPOSOpenConnString
            FormMain.lblMsg.Refresh()
            QBPOSSessionManager.BeginSession(QBPOSOpenConnString)
        End If
        FormMain.Timer1.Enabled = False
        FormMain.Timer1.Interval = SaveTimer1Int
        ' The same mapping is repeated when the combo is still blank after the session started but
        ' a connection string exists, so the selected server reflects what was actually opened.
        If FormMain.cboServers.Text = "" And QBPOSOpenConnString <> "" Then
            sAR = QBPOSOpenConnString.Split(";")
            sSrv = ""
            For Each s In sAR
                ConnectErr = s.IndexOf("=")
                sVer = Mid(s, ConnectErr + 2)
                If s.StartsWith("Comput") Then
                    sSrv = sVer & QBPOSConnStrDlm
                Else
                    If s.StartsWith("Company") Then
                        sSrv = sSrv & sVer & QBPOSConnStrDlm
                    Else
                        If s.StartsWith("Ver") Then
                            sSrv = sSrv & sVer
                        Else
                            ConnectErr = ConnectErr
                        End If
                    End If
                End If
            Next
            If sSrv <> "" Then
                For MinorVersion = 1 To FormMain.cboServers.Items.Count - 1
                    If UCase(FormMain.cboServers.Items(MinorVersion)) = UCase(sSrv) Then
                        FormMain.cboServers.Text = sSrv
                        Exit For
                    End If
                Next
            End If
        End If
        FormMain.lblMsg.Text = "Completed Begin Session with QBPOS QBPOSOpenConnString=" & QBPOSOpenConnString
        FormMain.lblMsg.Refresh()
        WhereAT = "QuickBooks Desktop Point of Sale - Application Certificate After BeginSession"
        ' Resume Next covers only the MyTesting prompts below, so cancelling an input box cannot
        ' reach ErrorHandler; the normal handler is restored straight after.
        On Error Resume Next
        If MyTesting Then
            sName = InputBox("Enter server Name", , "POSHOST01")
            sVer = InputBox("Enter Company Name", , "new company data")
            sSrv = InputBox("Enter Version", , "6")
        End If
        ConnectErr = ConnectErr
        On Error GoTo ErrorHandler
        fnDebug("QB POS Open QBP file=" & QBCompanyFileNameCurr, LogLevPerformance, False, True, True, False, False, 100000, 10000000)

retry:
        ' The 3.0 defaults stand until the session's version list is read, and ThisQBFileMaxMinSht
        ' stays 0 because only the major part of a version is parsed below.
        ReqMajVer = 3
        ActMajVer = 0
        qbMajSht = 3
        qbMinSht = 0
        ThisQBFileMaxMajSht = qbMajSht : ThisQBFileMaxMinSht = qbMinSht
        ' The last entry of QBPOSXMLVersionsForSession is taken as the highest version. For "3.0",
        ' Split gives two parts (UBound 1), so major 3 is used and minor stays 0. A value such as
        ' "3.0.1" is logged as invalid but its major part is still used.
        sAR = QBPOSSessionManager.QBPOSXMLVersionsForSession
        sarCnt = UBound(sAR)
        sName = sAR(sarCnt)
        sAR2 = Split(sName, ".")
        sar2Cnt = UBound(sAR2)
        If sar2Cnt > -1 Then
            ThisQBFileMaxMajSht = Val(sAR2(0))
            If sar2Cnt > 1 Then fnDebug("QB POS Open -  max file versions invalid " & sar2Cnt & sName, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
            qbMajSht = ThisQBFileMaxMajSht : qbMinSht = ThisQBFileMaxMinSht
        Else
            'This seems to indicate a version error
        End If
        For MinorVersion = 0 To sarCnt
            sName = sAR(MinorVersion)
            If IsNumeric(sName) Then
                i1 = Val(sName)
            End If
        Next
        ' ReqMajVer and ActMajVer take the negotiated major and minor (ActMajVer holds qbMinSht)
        ' as the arguments of the probe request at TryIt.
        ReqMajVer = qbMajSht : ActMajVer = qbMinSht
' TryIt is also the resume point for the single wrong-version retry, which resets ReqMajVer and
' ActMajVer to 3.0 but leaves qbMajSht and qbMinSht, used for the shared sets below, unchanged.
TryIt:
        fnDebug("QB Open Doing Create Msg Set Request --- (" & Country & ", " & ReqMajVer & "," & ActMajVer & ") for country=" & Country, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        ' An empty request set is sent through DoRequests as a probe, so a version or connection
        ' problem raises here, before any shared request set is built.
        VerRequestMsgSet = QBPOSSessionManager.CreateMsgSetRequest(ReqMajVer, ActMajVer)
        fnDebug("QBPOSTrace Request " & vbTab & VerRequestMsgSet.ToXMLString, 39, False, True, True, False, False, 100000, 10000000)
        VerResponseMsgSet = QBPOSSessionManager.DoRequests(VerRequestMsgSet)
        IncludeRetElNOTSupported = True
        fnDebug("QB Opening as " & qbMajSht & "." & qbMinSht & "OE=" & DoingQBOE, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        ' Every shared request set is created at the same negotiated version, so requests appended
        ' to any of them later in the session use that version.
        RequestMsgSet = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetC = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetD = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetE = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetI = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetQ = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetV = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetX = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetPO = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        RequestMsgSetTQ = QBPOSSessionManager.CreateMsgSetRequest(qbMajSht, qbMinSht)
        ' Each set is emptied and set to roeStop, which makes the SDK stop processing a set's
        ' remaining requests after the first one that fails.
        RequestMsgSet.ClearRequests()
        RequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetC.ClearRequests()
        RequestMsgSetC.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetD.ClearRequests()
        RequestMsgSetD.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetE.ClearRequests()
        RequestMsgSetE.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetI.ClearRequests()
        RequestMsgSetI.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetQ.ClearRequests()
        RequestMsgSetQ.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetV.ClearRequests()
        RequestMsgSetV.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetX.ClearRequests()
        RequestMsgSetX.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetPO.ClearRequests()
        RequestMsgSetPO.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSetTQ.ClearRequests()
        RequestMsgSetTQ.Attributes.OnError = ENRqOnError.roeStop
        iDocNumMaxLen = -10
        If iDocNumMaxLen = 0 Then iDocNumMaxLen = 11
        ' QBPOSOpened is set before the field-limit, company and custom-field queries. An error
        ' after this point that resumes at TryItAgain therefore returns through OpenDone with
        ' True.
        QBPOSOpened = True
        ' MinReqLen is the XML length of the empty request set plus 30 characters.
        MinReqLen = Len(RequestMsgSet.ToXMLString) + 30


        ' Field limits are read from an add request that is appended only to be inspected and
        ' cleared unsent. GetMaxLength returns a string, and an empty one falls back to 20 for ALU
        ' and 18 for UPC.
        ItemInventoryAdd = RequestMsgSet.AppendItemInventoryAddRq
        sName = ItemInventoryAdd.ALU.GetMaxLength
        ItemALUMaxLen = Val(sName)
        If sName = "" Then ItemALUMaxLen = 20

        sName = ItemInventoryAdd.UPC.GetMaxLength
        ItemUPCMaxLen = Val(sName)
        If sName = "" Then ItemUPCMaxLen = 18
        sName = ItemInventoryAdd.Desc1.GetMaxLength
        ' Desc1 has no fallback, so an empty limit string leaves ItemDescMaxLen at 0 through Val.
        ItemDescMaxLen = Val(sName)

        ' ShipBy's length is read under Resume Next, so a version without that field leaves
        ' ShipMethodMaxLen at its previous value instead of reaching ErrorHandler.
        SalesOrderAdd = RequestMsgSet.AppendSalesOrderAddRq
        If Not SalesOrderAdd Is Nothing Then
            On Error Resume Next
            ShipMethodMaxLen = SalesOrderAdd.ShippingInformation.ShipBy.GetMaxLength
            On Error GoTo ErrorHandler
        End If
        ConnectErr = ConnectErr
        ' Clearing removes both throwaway add requests so neither is ever sent through DoRequests.
        RequestMsgSet.ClearRequests()
        RequestMsgSet.ClearRequests()


        ' The company query's raw response XML is kept on QBPOSMultiStore before
        ' ParseCompanyQueryRs reads the company name and country details from it; CompanyRet is
        ' checked next.
        CompanyQuery = RequestMsgSet.AppendCompanyQueryRq
        fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSet.ToXMLString, 39, False, True, True, False, False, 100000, 10000000)

        ResponseMsgSet = QBPOSSessionManager.DoRequests(RequestMsgSet)
        QBPOSMultiStore.ResponseMsgSetCompanyXML = ResponseMsgSet.ToXMLString
        ParseCompanyQueryRs(ResponseMsgSet, Country)
        fnDebug("QB POS OPEN Company Name=" & QBCompanyName, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        FormMain.txtQBPOSCompany.Text = Trim(QBCompanyName)

        If Not CompanyRet Is Nothing Then
            StoreList = CompanyRet.StoreList
            ' A company counts as multi-store only when StoreList holds more than one store; its
            ' own code and number come from CompanyRet, not from the list.
            QBPOSMultiStore.IsQBPOSMultiStore = Not StoreList Is Nothing AndAlso StoreList.Count > 1
            QBPOSMultiStore.ThisStoreCode = CompanyRet.StoreCode.GetValue
            QBPOSMultiStore.ThisStoreNumber = CompanyRet.StoreNumber.GetValue
            fnDebug("QB POS OPEN StoreCode=" & QBPOSMultiStore.ThisStoreCode & " Store Number=" & QBPOSMultiStore.ThisStoreNumber & " Is Multi-Interface=" & QBPOSMultiStore.IsQBPOSMultiStore & " Store Cnt=" & If(StoreList Is Nothing, "Nothing", CStr(StoreList.Count)), LogLevPerformance, False, True, True, False, False, 100000, 10000000)
            If StoreList Is Nothing Then
                fnDebug("QB POS OPEN Store List is nothing ", LogLevPerformance, False, True, True, False, False, 100000, 10000000)
            Else
                ' Each store is only logged here. A missing number is shown as -9 and a missing
                ' name as "No Store Name".
                For MinorVersion = 0 To StoreList.Count - 1
                    Store = StoreList.GetAt(MinorVersion)
                    If Not Store Is Nothing Then
                        ConnectErr = -9
                        If Not Store.StoreNumber Is Nothing Then
                            ConnectErr = Store.StoreNumber.GetValue
                        End If
                        sVer = "No Store Name"
                        If Not Store.StoreName Is Nothing Then
                            sVer = Store.StoreName.GetValue
                        End If

                        fnDebug("QB POS OPEN (QBPOSFC) Store#=" & MinorVersion & " Store Number=" & ConnectErr & " StoreCode=" & Store.StoreCode.GetValue & " StoreName=" & sVer, LogLevPerformance, False, True, True, False, False, 100000, 10000000)

                    Else
                        fnDebug("QB POS OPEN Store#=" & MinorVersion & " Store is nothing", LogLevPerformance, False, True, True, False, False, 100000, 10000000)
                    End If
                Next
            End If

            ' A failed MSPopulate ends the open only when retB is 2 (MsgBoxResult.Cancel). That
            ' exit closes the session and skips OpenDone, so the function returns False.
            If Not QBPOSMultiStore.MSPopulate(pOutReason) Then
                If retB = 2 Then
                    QBPOSClose("")
                    GoTo OpenDoneA
                End If
            End If
        End If
        RequestMsgSet.ClearRequests()
OpenDB:
        ' Errors while loading custom field definitions jump to TryNext instead of ErrorHandler,
        ' so a failure here does not stop the open.
        On Error GoTo TryNext
        DataExtDefQuery = RequestMsgSet.AppendDataExtDefQueryRq()
        RequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
        ' Owner ID "0" restricts the query to custom field definitions with that owner before
        ' GetDataExtentions reads the response.
        DataExtDefQuery.ORDataExtDefQuery.OwnerIDList.Add("0")
        fnDebug("QBPOSTrace Request " & vbTab & RequestMsgSet.ToXMLString, 10, False, True, True, False, False, 100000, 10000000)
        ResponseMsgSet = QBPOSSessionManager.DoRequests(RequestMsgSet)
        GetDataExtentions(ResponseMsgSet)

' TryNext is reached both after a normal definition load and after one that failed, and leaves
' RequestMsgSet empty for later callers.
TryNext:
        RequestMsgSet.ClearRequests()
        RequestMsgSet.Attributes.OnError = ENRqOnError.roeStop
        RequestMsgSet.ClearRequests()
        DoingPOSFun = ""
        RequestMsgSet.ClearRequests()
OpenDone:
BadFunExit:
        ' Every normal path ends here, so the result equals QBPOSOpened rather than a separately
        ' tracked success flag.
        QBPOSOpen = QBPOSOpened
OpenDoneA:
        ' OpenDoneA restores the timer state saved at entry; paths that leave with Return instead
        ' keep whatever timer state they had.
        FormMain.Timer1.Enabled = SaveTimer1Ena
        FormMain.Timer1.Interval = SaveTimer1Int
        fnDebug("QB Open " & QBPOSOpen & " QB Company name=" & QBCompanyName & " file=" & QBCompanyFileNameCurr, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        Exit Function
ErrorHandler:
        ' Err is copied before any other call that could reset it; Msg carries the number in
        ' decimal and hex plus the current server text.
        Ern = Err.Number : Erd = Err.Description
        Msg = "QB Open Err " & Ern & " hex(" & Hex(Ern) & ") " & Erd & " Server=" & FormMain.cboServers.Text
        ' The timer is disabled on any error. Branches that end in Return False leave it disabled,
        ' because only OpenDoneA restores it.
        FormMain.Timer1.Enabled = False
        fnDebug("QB Open Err X Err=" & Ern & " " & Erd & "--" & Country, LogLevPerformance, False, True, True, False, False, 100000, 10000000)
        ' In MyTesting mode the handler breaks into the debugger and returns False, skipping every
        ' recovery branch below.
        If MyTesting Then System.Diagnostics.Debugger.Break() : Return False
        ' Each branch matches one exact error number; this one reports the error and ends the
        ' program through CloseEnd.
        If Ern = -2147199465 Then
            FormMain.lblMsg.Text = Msg
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            CloseEnd()
        ElseIf Ern = -2147199480 Then
            ' Yes (or Cancel) closes the session, clears the server and rescans. No lets the user
            ' type connection info, which is added, selected and re-parsed from CheckUQBOE along
            ' with a fixed computer name, the current file and version 7.
            Msg = "The program cannot connect to (" & FormMain.cboServers.Text & ") " & vbCrLf & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg & vbCrLf & vbCrLf, vbCrLf & "Hit YES to scan for QBPOS Servers, No to Enter connection info, Cancel to cancel attempt to open QuickBooks Point Of Sale®", MsgBoxStyle.YesNoCancel, -333, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' A blank answer to the connection prompt falls through to the rescan after a second
            ' message.
            If retB = MsgBoxResult.No Then
                s = QBPOSAsk4ConnectInfo()
                If s <> "" Then
                    FormMain.cboServers.Items.Add(s)
                    FormMain.cboServers.Text = s
                    QBPOSOpenConnString = "Computer Name=poshost01;Company Data=" & QBFileFullPath & ";Version=7"
                    Resume CheckUQBOE
                End If
                Msg = "No connection info provided " & vbCrLf & Msg
                DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
            ' A successful GetNewServers restarts the open from TryItAgain; a failed scan returns
            ' False.
            FormMain.lblMsg.Text = "Scanning for Servers "
            FormMain.lblMsg.Refresh()
            s = FormMain.cboServers.Text : FormMain.cboServers.Text = ""
            QBPOSClose(Msg)
            If MyTesting Then System.Diagnostics.Debugger.Break()
            If GetNewServers("") Then
                ConnectErr = ConnectErr
                Resume TryItAgain
            End If
            Return False
        ElseIf Ern = ErrActiveXNotInstalled Then

            ' The installer name is built as QBPOSFC3_0Installer.exe and is searched for in
            ' ProdPath first, then in LorveTorPath.
            s = "QBPOSFC" & 3 & "_" & 0 & "Installer.exe"
            sNum = "" : sVer = ProdPath & s
            ' Whether the installer is run or downloaded, the program waits 60 seconds and asks
            ' again. OK resumes the statement that failed, and No ends through CloseEnd.
            If My.Computer.FileSystem.FileExists(sVer) Then
                sNum = ProdPath
            Else
                sVer = LorveTorPath & s
                If My.Computer.FileSystem.FileExists(sVer) Then
                    sNum = LorveTorPath
                End If
            End If
            If sNum <> "" Then
                Msg = "It looks like " & s & " is not installed.  Install it now?" & vbCrLf & vbCrLf & Msg
                DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Yes Then
                    Shell(sVer, AppWinStyle.MinimizedFocus)
                    CloseWmsg("Please restart after install of " & s & " is complete ")
                    Sleep(60000)
                    retB = MsgBox("After " & s & " is fully installed hit OK. No to terminate", MsgBoxStyle.YesNo)
                    If retB = MsgBoxResult.No Then CloseEnd()
                    Resume
                End If
                CloseEnd()
            Else
                Msg = "A required compont Intuit's QBPOSFC was not installed and the installer (" & s & " was not found in our folders.  Download from our web site or terminate?"
                DoErrorsNoReturn(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                sVer = "https://www.LorveTor.example/downloads/" & s
                retB = ShellExecute(0, Nothing, sVer, Nothing, LorveTorPath, SW_SHOWNORMAL)
                CloseWmsg("Please restart after install of " & s & " is complete ")
                Sleep(60000)
                retB = MsgBox("After " & s & " is fully installed hit OK. No to terminate", MsgBoxStyle.YesNo)
                If retB = MsgBoxResult.No Then CloseEnd()
                Resume
            End If

            Msg = "It looks like " & s & " is not installed.  Please install it and then restart" & vbCrLf & vbCrLf & Msg
            MsgBox(Msg)
            CloseEnd()
        ElseIf Ern = -2147220432 Then
            ' A missing unattended authorization is reported and returns False without any retry.
            Msg = "The application has not been properly authorized to run in unatteneded mode. Please check the Integrated Applications Preferences in QuickBooks Point Of Sale®" & vbCrLf & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            GoTo OpenDoneA
        ElseIf Ern = -2147199473 Then

            ' The saved server selection is cleared and saved so the next start asks for a server;
            ' the Yes, No or Cancel answer is not acted on, and the function returns False.
            Msg = "There has been a change in the database/services and the program must be restarted. After the restart you must select the correct server. Then save the settings. Continue?" & vbCrLf & vbCrLf & Msg
            retB = MsgBox(Msg, MsgBoxStyle.YesNoCancel)
            FormMain.cboServers.Text = ""
            iniChanged = True
            SaveSettings(Nothing, "")
            Return False
        ElseIf Ern = -2147220470 Then
            ' A company file different from QBFileFullPath is reported and returns False with no
            ' retry.
            Msg = "The application is requesting file " & QBFileFullPath & " but the file that is opened is different" & vbCrLf & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Return False
        ElseIf Ern = qbErrNeedsConnector Then
            ' A missing connector is fatal and ends the program through CloseEnd.
            Msg = "Looks like QB Connector is not installed" & vbCrLf & Msg
            DoErrorsNoReturn(Msg, "ERROR" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            CloseEnd()
        ElseIf Ern = -2147220456 Then
            ' The session is closed before asking for an Admin logon; the answer is not checked
            ' here, and the whole open restarts from TryItAgain.
            QBPOSClose(Msg)
            Msg = "The Admin user must grant authority the first time the program is used. Please logon as Admin and try again" & vbCrLf & vbCrLf & Erd
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & Msg, "Hit YES AFTER you logged on as Admin or hit NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Resume TryItAgain
        ElseIf Ern = qbErrWrongVer Then
            ' The first wrong-version error retries the probe at TryIt with 3.0 and Country set to
            ' "CA"; QBPOS_bBeenHere makes a second one end through CloseWmsg.
            Msg = Erd & vbCrLf & "Perhaps, this is for the wrong QuickBooks Point Of Sale® version this country=" & Country
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
            If Not QBPOS_bBeenHere Then
                QBPOS_bBeenHere = True
                ReqMajVer = 3 : ActMajVer = 0
                Country = "CA"
                Resume TryIt
            End If
            CloseWmsg(Msg)
        ElseIf Ern = qbErrCommErr Then
            ' A communication error offers Yes to retry and No to end the program; a retry closes
            ' the session first and starts over at TryItAgain.
            fnDebug("QB Open Problem Comm with QB " & vbCrLf & Msg, 5, False, True, True, False, False, 100000, 10000000)
            If Len(Msg) = 0 Then Msg = "QB Err=" & Ern & " " & Erd
            retB = MsgBox(Msg & vbCrLf & "Retry?", MsgBoxStyle.YesNo, "VelmeLor")
            If retB = MsgBoxResult.No Then CloseEnd()
            QBPOSClose(Msg)
            Resume TryItAgain
        ElseIf (Ern = qbErrNotAuth) Or (Ern = qbErrNotAuth2) Then

            ' A modal dialog open in the point-of-sale program is detected by its error text,
            ' ignoring case, and can be retried after closing it; any other authorization error is
            ' fatal.
            If InStr(LCase(Erd), "modal dialog") > 0 Then    'cannot close application while modal dialog (in middle of processing) is open
                Msg = Err.Description
                fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
                QBPOSClose(Msg)
                retB = MsgBox("There is a modal dialog open in QuickBooks Point Of Sale® preventing the program from continuing.  Please close the dialog then hit YES, NO to TERMINATE", MsgBoxStyle.YesNo, "VelmeLor")
                If retB = MsgBoxResult.No Then CloseEnd()
                If retB = MsgBoxResult.Yes Then Resume TryItAgain
            End If
            retB = MsgBox("The program is not authorized to access the QuickBooks Point Of Sale® files." & vbCrLf & "Please contact the QuickBooks Point Of Sale® administrator" & vbCrLf & "err=" & Ern, MsgBoxStyle.Critical, "VelmeLor")
            CloseEnd()
        ElseIf (Ern = qbErrNotOpen Or (Ern = -2147220458 And Not pUnAttended)) Then

            ' Both error numbers here mean the point-of-sale company is not open or no user with
            ' the proper authority is logged on.
            sNum = "A QuickBooks Point Of Sale® company must be opened and user with the proper authority must be logged onto QuickBooks." & vbCrLf & Msg
            ' i2 picks the buttons (4 and 3 are the MsgBoxStyle values YesNo and YesNoCancel) and
            ' i1 is passed in the same argument position as the default result in the other calls.
            If pCloseIfNoQB Then
                s = "Hit YES to retry, NO to terminate." : i1 = 7 : i2 = 4
            Else
                sNum = sNum
                s = "Hit YES to retry, NO to ignore. Cancel to terminate program." : i1 = 99 : i2 = 3
            End If
            DoErrorsNoReturn(sNum, "ERROR" & vbTab & sNum, s, i2, i1, True, False, True, MsgBoxResult.Ok, True, Nothing)
            QBPOSClose(sNum)
            ' No stores the error number in retB and leaves through OpenDoneA with a False result;
            ' Cancel ends the program through CloseEnd, and any other answer retries from TryItAgain.
            If retB = MsgBoxResult.Cancel Then CloseEnd()
            If retB = MsgBoxResult.No Then
                fnDebug("QB open retb = vbNo " & sNum & "=" & s & "," & i2 & ", i4=" & i1, 5, False, True, True, False, False, 100000, 10000000)
                retB = Ern : GoTo OpenDoneA
            End If
            Resume TryItAgain
        ElseIf Ern = -2147220458 Or Ern = qbErrNotUp2 Then
            ' The session is closed before either prompt, so every way out of this branch leaves
            ' QBPOSPOS disconnected until TryItAgain reconnects.
            fnDebug("QBPOSOpen No QB fall thru " & Ern & " " & Erd, 5, False, True, True, False, False, 100000, 10000000)
            s = "QuickBooks Point Of Sale® must be running to process transaction." & vbCrLf & "Hit YES to retry, NO to terminate." & vbCrLf & vbCrLf & Msg
            QBPOSClose(Msg)
            ' Unattended callers get no prompt and a False result.
            If pUnAttended Then
                fnDebug("QB not opened and running unattended", 5, False, True, True, False, False, 100000, 10000000)
                GoTo OpenDoneA
            End If

            ' With pCloseIfNoQB only a Cancel answer stops; any other answer retries from
            ' TryItAgain.
            If pCloseIfNoQB Then
                s = s : sSrv = "Hit YES to retry, NO to terminate." : sNum = 7
                DoErrorsNoReturn(s, "ERROR" & vbTab & s, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    FormMain.lblMsg.Text = "QuickBooks Point Of Sale® not opened"
                    GoTo OpenDoneA
                End If
                Resume TryItAgain
            Else
                ' Here No or Cancel stores the error number in retB and returns False, Yes
                ' retries, and any other answer falls into the generic tail below.
                s = "QuickBooks Point Of Sale® is not running to process transaction." & vbCrLf & vbCrLf & vbCrLf & Msg
                sSrv = "Hit YES to retry, NO to ignore." : sNum = "-99"
                DoErrorsNoReturn(s, "ERROR" & vbTab & s, sSrv, MsgBoxStyle.YesNo, sNum, True, False, True, MsgBoxResult.Ok, True, Nothing)
                If retB = MsgBoxResult.No Then
                    retB = Ern
                    GoTo OpenDoneA
                End If
                If retB = MsgBoxResult.Cancel Then
                    retB = Ern
                    GoTo OpenDoneA
                End If

                If retB = MsgBoxResult.Yes Then
                    Resume TryItAgain
                End If
            End If

        ElseIf Ern = -2147199472 Then
            ' Changes to handle condition - QB Company Not Open
            '------------------------------------------------------
            sSrv = FormMain.cboServers.Text

            ' The server selection is cleared and the session closed before the message, so the
            ' retry at TryItAgain starts with no server chosen.
            FormMain.cboServers.Text = ""

            QBPOSClose("")

            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

            ConnectErr = ConnectErr
            FormMain.cboServers.Text = ""
            Resume TryItAgain
        Else
            ' An unrecognised error is shown and then falls into the generic tail below.
            Msg = "QB Open Err occured " & Ern & " " & Erd
            DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

        ' The tail ends the program through CloseEnd. If execution continues past it, it closes
        ' the session, clears the server, rescans and retries from TryItAgain whatever
        ' GetNewServers returns.
        fnDebug("QB Open Should not occur falling thru " & Msg, 5, False, True, True, False, False, 100000, 10000000)
        CloseEnd()
        sSrv = FormMain.cboServers.Text
        QBPOSClose("")
        ConnectErr = ConnectErr
        FormMain.cboServers.Text = ""
        If Not GetNewServers("") Then
            ConnectErr = ConnectErr
        End If

        Resume TryItAgain
    End Function
    'M1.5.6  E QBPOSOpen Open Connection to QBPOS and Setup Global Variables
End Module
