Imports ADODB

''' <summary>
''' Holds each store's ODBC recordset slot and the shared connection string used to open the
''' connection and to reopen it after a dropped link.
''' </summary>
Module ODBCm
    Public SQLRsAR() As Recordset
    Public ODBCConnString As String

    ''' <summary>
    ''' Returns True once the statement has executed, even when the provider reports errors. It
    ''' returns False, its default value, when the store is not ODBC, the connection cannot open,
    ''' the user cancels, or an error is not retried.
    ''' </summary>
    Public Function ODBCSQLExec(ByRef pCN As Connection, ByRef pSQL As String, Optional ByRef pOutAffectedRows As Integer = -1, Optional ByRef pOutRS As Recordset = Nothing,
                                Optional pTimeDelaySecs As Int16 = 2, Optional ByRef pOutReason As String = "") As Boolean

        Dim AffectedRows, I, NumFields, NumBytes, ErrNum As Integer
        Dim TSQL As String
        Dim CurDB As String
        Static Testing As Boolean
        Dim RetryC As Int16 = 0
        Dim Reopening As Boolean = False

        On Error GoTo TheError

        fnDebug("SQL Exec Interface " & ThisStoreNdx & " " & pSQL, 5, False, True, True, False, False, 100000, 10000000)
        ' The value -10 marks that no statement ran. Callers see it whenever the function leaves
        ' before Execute.
        If Not IsNothing(pOutAffectedRows) Then
            pOutAffectedRows = -10
        End If
        ' Only stores whose cart selection ends in "{ODBC}" go on. All others leave silently with
        ' False.
        If Right(frmMain.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) <> "{" & "ODBC" & "}" Then Exit Function
        TSQL = pSQL
        If pCN Is Nothing Then
            If SQLOpenDB(pCN, ODBCConnString, SQLRsAR(ThisStoreNdx), pTimeDelaySecs) = False Then
                Msg = "Unable to open connection for " & FormStores.cboStoreCurrent.Text
                pOutReason = Msg
                fnDebug("ODBC SQL EXEC " & Msg, 5, False, True, True, False, False, 100000, 10000000)
                Return False
            End If
        Else
            If pCN.State <> ObjectStateEnum.adStateOpen Then
                If SQLOpenDB(pCN, ODBCConnString, SQLRsAR(ThisStoreNdx), pTimeDelaySecs) = False Then
                    Msg = "Cannot to open connection for " & FormStores.cboStoreCurrent.Text
                    pOutReason = Msg
                    Return False
                End If
            End If
        End If

        CurDB = pCN.DefaultDatabase
        If CurDB <> "TisTheSeason" Then NumFields = NumFields
        ' Only the copy in TSQL is rewritten, so the error report at the end shows the caller's
        ' original pSQL.
        TSQL = SQLReplacements(TSQL, Nothing)
        ' Testing is Static, so this debugger break fires on the first UPDATE only, not on every
        ' one.
        If MyTesting And TestingDontUpdate Then
            If UCase(Left(TSQL, 7)) = "UPDATE " Then
                If Not Testing Then
                    Testing = True
                    Msg = ""
                    Stop
                End If
            End If
        End If
        ' DoEvents lets a pending cancel click set bStop. The flag is cleared so the next call
        ' runs normally.
        DoEvents()
        If bStop Then
            bStop = False
            frmWebUpload.lblMsg.Text = "Cancelled OSE00048"
            Return False
        End If
        If UCase(Left(TSQL, 6)) <> "SELECT" Then NumFields = NumFields

        ' Execute writes the affected-row count into NumFields through its ByRef argument.
        pOutRS = pCN.Execute(TSQL, NumFields, -1)

        pOutAffectedRows = NumFields

        If NumFields <> 1 Then NumFields = NumFields
        If MyTesting Then
        End If
        pOutAffectedRows = NumFields
        ' NumFields is reused here for the provider error count. These errors are logged, but the
        ' result still becomes True.
        NumFields = pCN.Errors.Count
        Msg = ""
        If NumFields > 0 Then
            For I = 0 To pCN.Errors.Count - 1
                Msg = Msg & pCN.Errors(I).Description & vbNewLine
            Next
            fnDebug(Msg, 5, False, True, True, False, False, 100000, 10000000)
        Else
            fnDebug("ODBC SQL Exec Exit Good " & pOutAffectedRows, 5, False, True, True, False, False, 100000, 10000000)
        End If
        ODBCSQLExec = True
ErrExit:
        fnDebug("ODBC SQL Exec Exit " & ODBCSQLExec & " " & pOutAffectedRows, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function

TheError:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "ODBC SQL Exec Err=" & Ern & " Hex(" & Hex(Ern) & ") " & Erd & vbNewLine & "Doing " & TheItemName & " " & WhereAT
        ' In testing mode the debugger halts and the function returns False before any retry.
        If MyTesting Then Stop : Return False : Resume
        ' Only this error number, with a message about a lost or gone server, gets a reconnect.
        If Ern = -2147467259 And (InStr(Erd, "server has gone away") > 0 Or InStr(Erd, "Lost connection") > 0) Then
            ' RetryC is local, so each call allows at most four reconnects. Resume then runs the
            ' failed statement again.
            If RetryC < 4 Then
                RetryC = RetryC + 1
                Reopening = True
                fnDebug("ODBC SQL Exec Re-open " & Msg & ", Sleeping Secs=" & pTimeDelaySecs, 5, False, True, True, False, False, 100000, 10000000)
                pCN.Close()
                L = pTimeDelaySecs
                ' Delays outside 1–120 seconds become 2. For example, 0 gives a 2-second sleep and
                ' 30 gives 30 seconds.
                If L <= 0 Or L > 120 Then L = 2
                Sleep(L * 1000)
                If ODBCReopen(pCN) Then Resume
            End If
        End If
        If Ern = 429 Then Msg = "It appears that the Driver for ODBC is not installed (properly) for Interface " & frmMain.cboStoreCurrent.Text & vbNewLine & "Please install the appropriate driver " & vbNewLine & vbNewLine & Msg
        pOutReason = Msg
        DoErrorsNoReturn(Msg & vbNewLine & pSQL, "ERROR" & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, or Cancel to STOP download", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
        ' When retB is 2 the import is marked stopped and False is returned. Any other answer
        ' resumes at ErrExit with False.
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Import Stopped (4)"
            Return False
        End If
        Resume ErrExit

    End Function

    Private Function ODBCReopen(ByRef pCN As Connection) As Boolean
        Try
            pCN.Open(ODBCConnString, "", "", -1)
            Return True
        Catch
            Return False
        End Try
    End Function

End Module
