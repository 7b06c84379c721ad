Partial Module QBPOSCommon

    Function QBPOSAsk4ConnectInfo() As String
        'ask for Connect information and return server name, data folder and version number
        'delimited by QBPOSConnStrDlm
        Dim S As Integer = 0
        Dim I As Integer = 0
        Dim V As String = ""
        Dim L As String = ""
        Dim V1 As String = ""
        Dim V2 As String = ""
        Dim W As String = ""
        Dim Y As String = ""
        QBPOSAsk4ConnectInfo = ""

        On Error GoTo L1

        Dim AppVrsNum As String
        Dim EnteredServerName As String = ""
        Dim S2 As String = ""

        AppVrsNum = "11"
        CommonM.retB = 0

        EnteredServerName = InputBox("Enter QBPOS Server name, blanks or cancel to terminate", , OSCommon.ComputerName)
        If EnteredServerName = "" Then CommonM.CloseEnd()

        AppVrsNum = InputBox("Enter QBPOS version number, blanks or cancel to terminate", , AppVrsNum)
        If AppVrsNum = "" Then CommonM.CloseEnd()

        ' The data path is a UNC share on the entered server. For server POS1 and version 11 it is
        ' \\POS1\, then PublicPath without its colon, then Documents\Intuit\QuickBooks Point of
        ' Sale 11.0\Data.
        L = "\\" & EnteredServerName & "\" & Replace(OSCommon.PublicPath, ":", "") & "Documents\Intuit\QuickBooks Point of Sale " & AppVrsNum & ".0\Data"
        S = My.Computer.FileSystem.GetDirectories(L).Count : ReDim CommonM.sAR(S)
        S = 0
        For Each V In My.Computer.FileSystem.GetDirectories(L)
            CommonM.sAR(S) = V : S += 1
        Next
        ' Only when exactly one data folder exists is its last path segment offered as the default
        ' name; otherwise the prompt starts blank.
        If S = 1 Then
            CommonM.sAR2 = Split(CommonM.sAR(0), "\")
            If CommonM.sAR2.Length > 0 Then S2 = CommonM.sAR2(CommonM.sAR2.Length - 1)
        End If
        V = InputBox("Enter QBPOS data folder name, blanks or cancel to terminate", , S2)
        If V = "" Then CommonM.CloseEnd()
        S2 = V
        ' Only the last segment is kept, so an answer like C:\Data\Store1 becomes Store1.
        CommonM.sAR = Split(V, "\")
        If CommonM.sAR.Length > 0 Then S2 = CommonM.sAR(CommonM.sAR.Length - 1)

        V = EnteredServerName & QBPOSConnStrDlm & S2 & QBPOSConnStrDlm & AppVrsNum
        QBPOSAsk4ConnectInfo = V

L0:
        fnDebug("QB POS Ask 5 Connect String Exit " & QBPOSAsk4ConnectInfo, 5, False, True, True, False, False, 100000, 10000000L)
        Return QBPOSAsk4ConnectInfo

L1:
        Ern = Err().Number
        Erd = Err().Description
        Msg = "QB POS Ask 5 Connect String Err " & Ern & " Hex(" & Hex(Ern) & ") " & Erd
        fnDebug(Msg & " " & Country, 5, False, True, True, False, False, 100000, 10000000L)
        If MyTesting = True Then
            Stop
            Resume
        End If
        QBPOSAsk4ConnectInfo = 0
        Resume L0
    End Function
    Function QBPOSClose(Optional ByVal pMsg As String = "") As Boolean
        fnDebug("QB POS CLOSE " & pMsg, 5, False, True, True, False, False, 100000, 10000000L)
        ' The flag is cleared before the session calls, so it reads False even if EndSession
        ' fails.
        QBPOSOpened = False
        Try
            QBPOSSessionManager.EndSession()
        Finally
            QBPOSSessionManager.CloseConnection()
        End Try
        Return True

    End Function

End Module
