Imports ADODB

Partial Module ODBCm

    ''' <summary>
    ''' Adds a WHERE condition to SQLString for the current store, based on the filter option chosen
    ''' on frmWebDownLoad. Returns True when a filter, or the No Parms option, was applied. Returns
    ''' False when no option is checked or when an error is reported.
    ''' </summary>
    Private Function DoODBCosCommerce() As Boolean
        On Error GoTo ErrorHandler
        Dim IX As Short
        Dim j As Short
        Dim k As Short
        Dim mDBTblDBName As String
        Dim mDBFieldDBName As String
        Dim mBaseURL As String
        Dim mCardID As String
        Dim r As Short
        Dim t As String

        With frmWebDownLoad
            DBNameOrderDate = DBNameOrderDate

            MyOrderPrefix = ""
            ' The lowercase alias is tested first, so "o." wins when both forms could match.
            If InStr(TheSQLString, " AS o,") > 0 Or InStr(TheSQLString, " AS o ") > 0 Or InStr(TheSQLString, " o.") > 0 Then
                MyOrderPrefix = "o."
            Else
                If InStr(TheSQLString, " AS O,") > 0 Or InStr(UCase(TheSQLString), " AS O ") > 0 Or InStr(UCase(TheSQLString), " O.") > 0 Then
                    MyOrderPrefix = "O."
                End If
            End If
            MyOrderTableWithDot = MyOrderPrefix & DBNameOrderID
            ' With a one-element array (UBound 0), the SQLString already set is kept as the base
            ' query.
            If UBound(mSQLAR) > 0 Then
                SQLString = mSQLAR(0)
            End If
            If .optDateRange(ThisStoreNdx).Checked Then
                FromDate = YYYYmmDD(.dtpFrom(ThisStoreNdx).Value)
                ToDate = YYYYmmDD(.dtpTo(ThisStoreNdx).Value)
                ' The upper bound gets " 23:59:59" added so that orders from any time on the last
                ' day still match.
                SQLString = SQLString & AndCon & DatePurchased & " >= '" & FromDate & "' AND " & DatePurchased & " <= '" & ToDate & " 23:59:59' "
            ElseIf .optLastOrder(ThisStoreNdx).Checked And .txtLastOrder(ThisStoreNdx).Text <> "" Then
                ' Strictly greater than, so the order number typed in is itself excluded. This
                ' pulls only orders after the last one downloaded.
                SQLString = SQLString & AndCon & OrdersID & " > " & SQLNumber(.txtLastOrder(ThisStoreNdx).Text)
            ElseIf .optLastID(ThisStoreNdx).Checked And .txtLastOrderID(ThisStoreNdx).Text <> "" Then
                SQLString = SQLString & AndCon & OrdersID & " > " & SQLNumber(.txtLastOrderID(ThisStoreNdx).Text)
            ElseIf .optLastOrderDate(ThisStoreNdx).Checked Then
                t = GetDateTimeDBFormat(.dtpFromLast(ThisStoreNdx).Value, .dtpFromLastTime(ThisStoreNdx).Value)
                SQLString = SQLString & AndCon & MyOrderPrefix & DBNameOrderDate & " > '" & t & "' "
            ElseIf .optOrderRange(ThisStoreNdx).Checked Then
                ' Both ends are inclusive. If only one box is filled, the filter is one-sided, for
                ' example From=100 with To empty gives ">= 100". If both are empty, nothing is
                ' appended.
                If .txtFromOrder(ThisStoreNdx).Text <> "" And .txtToOrder(ThisStoreNdx).Text <> "" Then
                    SQLString = SQLString & AndCon & OrdersNo & " >= " & SQLNumber(.txtFromOrder(ThisStoreNdx).Text) & AndCon & OrdersNo & " <= " & SQLNumber(.txtToOrder(ThisStoreNdx).Text)
                ElseIf .txtToOrder(ThisStoreNdx).Text <> "" Then
                    SQLString = SQLString & AndCon & OrdersNo & " <= " & SQLNumber(.txtToOrder(ThisStoreNdx).Text)
                Else
                    If .txtFromOrder(ThisStoreNdx).Text <> "" Then
                        SQLString = SQLString & AndCon & OrdersNo & " >= " & SQLNumber(.txtFromOrder(ThisStoreNdx).Text)
                    End If
                End If

            ElseIf .optIDRange(ThisStoreNdx).Checked Then
                If .txtFromOrderID(ThisStoreNdx).Text <> "" And .txtToOrderID(ThisStoreNdx).Text <> "" Then
                    SQLString = SQLString & AndCon & OrdersID & " >= " & SQLNumber(.txtFromOrderID(ThisStoreNdx).Text) & AndCon & OrdersID & " <= " & SQLNumber(.txtToOrderID(ThisStoreNdx).Text)
                ElseIf .txtToOrderID(ThisStoreNdx).Text <> "" Then
                    SQLString = SQLString & AndCon & OrdersID & " <= " & SQLNumber(.txtToOrderID(ThisStoreNdx).Text)
                Else
                    If .txtFromOrderID(ThisStoreNdx).Text <> "" Then
                        SQLString = SQLString & AndCon & OrdersID & " >= " & SQLNumber(.txtFromOrderID(ThisStoreNdx).Text)
                    End If
                End If
            ' No filter is appended, and the function still returns True.
            ElseIf .optNoParms(ThisStoreNdx).Checked Then
            Else
                ' Reached only when no option button is checked. The function returns False
                ' without changing the filter.
                MSG = "Do ODBC Invalid opt parms (osc) - Please set No Parms if none are to be used " & CartProfile
                ErrorLogHandling.DoErrorsNoReturnStd(MSG, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo EndFunction
            End If

            DoODBCosCommerce = True
        End With

EndFunction:
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        MSG = "Do ODCBC osCommerce Err=" & Ern & vbCrLf & Erd
        ' When this error number comes from the SQL2 step, the function exits quietly and returns
        ' False.
        If Ern = 99999 And WhereAT = SQL2 Then Exit Function
        If MyTesting Then
            Stop
            Resume
        End If
        ' On the first "already open" error, all connections are closed and the connection string
        ' is rebuilt. Resume then runs the failing statement again.
        If Ern = 3705 And bRetry = False Then  ' allready open
            bRetry = True
            DBClose()
            fnDebug("Do ODBC retry (1)" & MSG)
            If ODBCSetupConnString() Then Resume
        End If
        ' This branch reports the SQL error and then leaves the function through End Function, so
        ' the result is False.
        If Ern = -2147217900 Then
            fnDebug(MSG)
            MSG = "Error return from SQL osCommerce " & vbCrLf & vbCrLf & MSG & vbCrLf
            ErrorLogHandling.DoErrorsNoReturn(MSG, "ERROR" & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            If MyTesting Then
                Stop
                Resume
            End If
        Else
            ' Any other error, for example error 5 raised by SQLNumber for text like "12a", ends
            ' here. The message goes to both forms' labels and the function returns False.
            ErrorLogHandling.DoErrorsNoReturn(MSG, "ERROR" & vbTab & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

            frmMain.lblMsg.Text = MSG
            frmWebDownLoad.lblMsg.Text = MSG
            Resume EndFunction
        End If

    End Function

    ''' <summary>
    ''' Closes the two recordsets and the connection, then every element of SQLRsAR and SQLCNar.
    ''' Errors on single objects are ignored, so one failed close doesn't stop the rest.
    ''' </summary>
    Public Function DBClose()
        'close all 
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim s As String = ""
        fnDebug("DB Close Entered ")

        'close all 
        ODBCRS.Close()
        ODBCRS2.Close()
        ODBCCon.Close()

        ODBCRS = Nothing
        ODBCRS2 = Nothing
        ODBCCon = Nothing


        On Error GoTo ErrorHandler
        fnDebug("SQL Close DB Entered  ")
        On Error Resume Next
        ' UBound raises an error on an unallocated array. That error is caught through Ern, and
        ' the loop is skipped instead of jumping to the handler.
        j = UBound(SQLRsAR)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo ErrorHandler
        If Ern <> 0 Then
            fnDebug("SQL Close DB SQLRs AR Trying CNs Err=" & Ern & " " & Erd)

        Else
            For i = 0 To j
                ' Turned back on for every element so that a failing Close on one element still
                ' lets the loop reach the next.
                On Error Resume Next
                If Not (SQLRsAR(i) Is Nothing) Then
                    SQLRsAR(i).Close()
                    SQLRsAR(i) = Nothing
                End If
            Next
        End If
        On Error Resume Next
        j = UBound(SQLCNar)
        Ern = Err.Number
        Erd = Err.Description
        On Error GoTo ErrorHandler
        If Ern <> 0 Then
            fnDebug("SQL Close DB CNs AR Err=" & Ern & " " & Erd)
        Else
            On Error GoTo ErrorHandler
            For i = 0 To j
                On Error Resume Next
                If Not (SQLCNar(i) Is Nothing) Then
                    SQLCNar(i).Close()
                    SQLCNar(i) = Nothing
                End If
            Next
        End If

        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        MSG = "Close DB Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug("Close DB err" & Ern & " " & Erd)

    End Function
    ''' <summary>
    ''' Builds the connection string from the store's base URL template. The %user% placeholder is
    ''' replaced with the cart ID and %password% with the decoded password. The result is stored in
    ''' ODBCConnString, and the version before the password goes into ODBCConnStringCoded.
    ''' </summary>
    Public Function ODBCSetupConnString() As Boolean

        On Error GoTo ErrorHandler
        Dim IX As Short
        Dim j As Short
        Dim k As Short
        Dim mDBTblDBName As String
        Dim mDBFieldDBName As String
        Dim mBaseURL As String = ""
        Dim mPW As String = ""
        Dim tc As String = ""
        Dim r As Short

        Dim bRetry As Boolean

        With frmMain
            mBaseURL = frmMain.txtBaseURL(ThisStoreNdx).Text
            tc = Replace(mBaseURL, "%user%", frmMain.txtCartID(ThisStoreNdx).Text)
            ' Stored before the password is put in, so the label and the debug log get the string
            ' without it.
            ODBCConnStringCoded = tc
            frmWebDownLoad.lblURL.Text = tc
            mBaseURL = frmMain.txtPW(ThisStoreNdx).Text
            fnDebug("ODBC Setup Connstring " & ODBCConnStringCoded)

            mPW = DecodePSWD(mBaseURL)
            mBaseURL = frmMain.txtBaseURL(ThisStoreNdx).Text
            ' The password goes into the string that already has the user name, so both
            ' placeholders are filled in ODBCConnString.
            tc = Replace(tc, "%password%", mPW)
            ODBCConnString = tc

        End With
        ODBCSetupConnString = True

EndFunction:
        Exit Function
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        MSG = "Do ODCBC ErrX=" & Ern & " " & Erd
        If Ern = 99999 And WhereAT = SQL2 Then Resume EndFunction
        If Ern = 3705 And bRetry = False Then  ' allready open
            bRetry = True
            DBClose()
            fnDebug("Do ODBC retry (2)" & MSG)
            Resume
        End If
        If Ern = -2147217900 Then
            fnDebug(MSG)
            MSG = "Error return from SQL " & vbCrLf & MSG
            ErrorLogHandling.DoErrorsNoReturn(MSG, "ERROR" & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Else
            If MyTesting Then
                Stop
                Resume
            End If
            ErrorLogHandling.DoErrorsNoReturn(MSG, "ERROR" & vbTab & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        End If
    End Function

    ''' <summary>
    ''' Escapes text for a SQL literal. When no type is forced, it takes MySQL rules if the base URL
    ''' contains "MYSQL", and otherwise doubles the quotes. For example, O'Brien becomes O\'Brien
    ''' for MySQL and O''Brien otherwise. A forced type other than Y or W returns the text
    ''' unchanged.
    ''' </summary>
    Public Function DBToReplace(ByVal pS As String, Optional ByVal pDBType As String = "") As String
        Dim i As Integer
        Dim lcl As String = ""
        Dim s As String = ""
        Dim DBType As String = ""
        s = pS
        If pDBType <> "" Then                        ' used to force db type
            DBType = UCase(pDBType)
        Else
            lcl = UCase(frmMain.txtBaseURL(ThisStoreNdx).Text)
            If InStr(lcl, "MYSQL") > 0 Then
                DBType = "Y"
            Else
                DBType = "W"
            End If
        End If
        Select Case DBType
            Case "Y"
                s = Replace(Replace(Replace(pS, "\", "\\"), "'", "\'"), """", "\""")
            Case "W"
                s = Replace(pS, "'", "''")
            Case Else
        End Select
        Return s
    End Function

    ''' <summary>
    ''' Reverses DBToReplace. For MySQL, each doubled backslash is first swapped for a placeholder,
    ''' the remaining single backslashes are removed, and then the placeholder turns back into one
    ''' backslash. For example, a\\b\'c becomes a\b'c.
    ''' </summary>
    Public Function DBFromReplace(ByVal pS As String, Optional ByVal pDBType As String = "") As String
        Dim i As Integer
        Dim lcl As String = ""
        Dim s As String = ""
        Dim bsl As String = ""
        Dim DBType As String = ""
        s = pS
        If pDBType <> "" Then
            DBType = UCase(pDBType)
        Else
            lcl = UCase(frmMain.txtBaseURL(ThisStoreNdx).Text)
            If InStr(lcl, "MYSQL") > 0 Then
                DBType = "Y"
            Else
                DBType = "W"
            End If
        End If
        Select Case DBType
            Case "Y"
                bsl = "~|!|!|.."
                s = Replace(s, "\\", bsl)
                s = Replace(s, "\", "")
                s = Replace(s, bsl, "\")

            Case "W"
                s = Replace(pS, "''", "'")
            Case Else
        End Select
        Return s
    End Function

    ''' <summary>
    ''' Opens pCN unless it is already open, then gives the caller a new empty recordset in pOutRs.
    ''' A blank connection string is reported and returns False. An existing closed connection is
    ''' replaced with a new one.
    ''' </summary>
    Public Function SQLOpenDB(ByRef pCN As ADODB.Connection, ByRef pConnString As String, ByRef pOutRs As Recordset, Optional ByVal pTimeDelaySecs As Short = 2) As Boolean
        'Input: pCN - pointer to www variable ;  pConnString - connection string complete
        Dim i As Short
        Dim j As Short
        Dim k As Short
        Dim mX As String

        Dim mSkipCounter As Short

        fnDebug("SQL Open DB Entered Interface=" & ThisStoreNdx)

        If Len(pConnString) = 0 Then
            MSG = "Connect string is blank"
            ErrorLogHandling.DoErrorsNoReturn(MSG, "CRITICAL" & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            Return False
        End If
        If pCN IsNot Nothing Then
            If pCN.State = ADODB.ObjectStateEnum.adStateOpen Then
                Return True ' already open
            Else
                k = 804  ' exist but closed
            End If
        Else
            k = 803 ' does not exist
        End If

        pCN = New ADODB.Connection
        pCN.CursorLocation = 3 ' adUseClientBatch

        On Error GoTo ErrorHandler
        ' Errors from here on go to the handler. A Resume there runs this Open again.
        pCN.Open(pConnString)

        pOutRs = New ADODB.Recordset
        Return True
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description
        MSG = "Open DB Err=" & Ern & " " & Erd
        If MyTesting Then
            Stop
            Return False
            Resume
        End If
        If MyTesting Then
            Stop
            Resume
        End If
        ' Error -2147467259 is retried. The counter is kept across Resume within the same call, so
        ' Open is attempted at most three times. After that, the driver/network hint is added to
        ' the message.
        If Ern < 0 Then
            If Ern = -2147467259 Then
                fnDebug(MSG)
                mSkipCounter = mSkipCounter + 1
                If mSkipCounter < 3 Then
                    L = pTimeDelaySecs
                    ' The delay is limited to 1–120 seconds, so 0 or 200 both become a 2-second
                    ' wait.
                    If L <= 0 Or L > 120 Then L = 2
                    Sleep(L * 1000)
                    Resume
                End If
                MSG = "ODBC Driver may not be installed or there could be an net connection problem " & vbCrLf & MSG
            End If
            MSG = "Connection/SQL Problem " & vbCrLf & MSG
        End If
        ErrorLogHandling.DoErrorsNoReturn(MSG, "ERROR" & vbTab & vbTab & vbTab & MSG, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, False, Nothing)
        Exit Function
    End Function
    ''' <summary>
    ''' Checks that the text is a plain decimal number in invariant culture, with an optional sign
    ''' and surrounding spaces, before it is put into the query. Valid input comes back trimmed, for
    ''' example " 42 " becomes "42". Anything else, such as "5;x", raises error 5 in the caller.
    ''' </summary>
    Private Function SQLNumber(ByVal pS As String) As String
        Dim d As Decimal
        If Not Decimal.TryParse(pS, Globalization.NumberStyles.AllowLeadingSign Or Globalization.NumberStyles.AllowDecimalPoint Or Globalization.NumberStyles.AllowLeadingWhite Or Globalization.NumberStyles.AllowTrailingWhite, Globalization.CultureInfo.InvariantCulture, d) Then
            Err.Raise(5, , "Invalid number: " & pS)
        End If
        Return Trim(pS)
    End Function
    ''' <summary>
    ''' Late-bound. It closes a recordset and a connection while ignoring any errors, then sets the
    ''' caller's two variables to Nothing through ByRef.
    ''' </summary>
    Private Sub SQLcloseDBobj(ByRef Obj, ByRef c)
        On Error Resume Next
        Obj.Close()
        c.Close()
        Obj = Nothing
        c = Nothing
        Exit Sub
    End Sub
End Module
