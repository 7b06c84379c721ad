Option Explicit On

Imports Microsoft.VisualBasic.FileIO
Imports System.Management

Partial Module aaaBase



    ''' <summary>
    ''' Runs each statement of pSQLar in order on pCN and adds its rows-affected count to
    ''' iAffectedRows, which is never reset here. A failing statement is reported and appended to
    ''' pOutReason, but unless the user cancels, the loop goes on and the function still returns True.
    ''' Callers must check pOutReason to detect partial failure. Only a cancel or the error handler
    ''' leaves the result False.
    ''' </summary>
    Public Function DOCommonODBCSQL(ByRef pSQLar() As String, ByRef pCN As ADODB.Connection, Optional ByRef pOutRS As ADODB.Recordset = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        Dim UBX As Integer = 0
        Dim X As Integer = 0
        Dim XX As Integer = 0
        Dim XY As Integer = 0
        Dim XZ As Integer = 0
        On Error GoTo ERH
        retB = 0
        DOCommonODBCSQL = False
        pOutReason = ""
        Dim ThisSQL As String
        fnDebug("Do Common SQL Entered ", 5, False, True, True, False, False, 100000, 10000000)
        ' An empty array gives -1 here and only logs; a Nothing array raises and goes to the error
        ' handler.
        UBX = UBound(pSQLar)
        If UBX > -1 Then
            For X = 0 To UBX
                ' Statements are flattened to one line, so a multi-line entry runs as a single
                ' statement.
                ThisSQL = Replace(Replace(Trim(pSQLar(X)), vbCr, ""), vbLf, "")
                ' Entries of five characters or fewer are skipped as blank or filler.
                If ThisSQL <> "" And Len(ThisSQL) > 5 Then
                    fnDebug("DOCommon ODBC SQL=" & ThisSQL, 5, False, True, True, False, False, 100000, 10000000)
                    If ODBCSQLExec(pCN, ThisSQL, XY, pOutRS, 2, pOutReason) = False Then
                        Msg = "Failure during exectution of Trans OK SQL=" & ThisSQL
                        pOutReason = pOutReason & Msg
                        Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", 3, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                        ' retB = 2 is the Cancel answer; the labels change and the remaining
                        ' statements are not run.
                        If retB = MsgBoxResult.Cancel Then
                            frmMain.lblMsg.Text = "Import Stopped (5)"
                            frmWebUpload.lblMsg.Text = frmMain.lblMsg.Text
                            Exit Function
                        End If
                    End If
                    ' With the retry option checked, a statement that touched 0 rows is run once
                    ' more after Sleep(2000). Its new count replaces XY before being totalled.
                    If XY = 0 And frmMain.chkRedoIfRowsAffectedIf0.Checked = True Then
                        Call Sleep(2000)
                        If ODBCSQLExec(pCN, ThisSQL, XY, pOutRS, 2, "") = False Then
                            frmWebDownLoad.lblMsg.Text = "Failure to set order flag in database Order=" & OrderIDStr
                            WriteErr(frmWebDownLoad.lblMsg.Text, False)
                        End If
                    End If
                    iAffectedRows = iAffectedRows + XY
                End If
            Next X
        Else
            fnDebug("Do Common ODBC SQL p SQL AR empty " & UBX, 5, False, True, True, False, False, 100000, 10000000)
        End If
        DOCommonODBCSQL = True
        fnDebug("Do Common ODBC SQL Exit " & DOCommonODBCSQL & " " & pOutReason, 5, False, True, True, False, False, 100000, 10000000)
        Exit Function
ERH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do Common SQL Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then Stop
        Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", 4, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function

    ''' <summary>
    ''' Ensures the current store has an open connection, building the ODBC connection string first
    ''' if the slot or string is missing. An already open connection is reused without reconnecting.
    ''' Returns False on any failure, including from the error handler, where the result is never
    ''' set.
    ''' </summary>
    Function DOSQLCNOpen(Optional ByVal pTimeDelaySecs As Short = 2) As Boolean
        Dim R As Short = 0
        Dim X As Short = 0
        Dim XX As Short = 0
        Dim XY As Short = 0
        Dim XZ As Short = 0
        On Error GoTo ERH
        fnDebug("Do SQL CN open ", 5, False, True, True, False, False, 100000, 10000000)
        If SQLCNar(ThisStoreNdx) Is Nothing Or ODBCConnString = "" Then
            If ODBCSetupConnString() = False Then
                Msg = "Failure trying to setup connection"
                Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                Return False
            End If
        End If

        If SQLCNar(ThisStoreNdx) Is Nothing Then
        Else
            If SQLCNar(ThisStoreNdx).State = ADODB.ObjectStateEnum.adStateOpen Then
                Return True
            End If
        End If
        ' pTimeDelaySecs is passed through to SQLOpenDB; the store's recordset slot is passed with
        ' the connection.
        If SQLOpenDB(SQLCNar(ThisStoreNdx), ODBCConnString, SQLRsAR(ThisStoreNdx), pTimeDelaySecs) = False Then
            ' Prepends to whatever Msg already holds, so details left by the open attempt are kept
            ' in the message.
            Msg = "Failure trying to connect" & vbCrLf & Msg
            Call DoErrorsNoReturnStdCancel(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate, Cancel to STOP ", 3, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            ' Cancel and other answers both return False; Cancel only also sets the status label.
            If retB = MsgBoxResult.Cancel Then
                frmMain.lblMsg.Text = "Operation Canceled (DQCNO0272)"
                Return False
            End If
            Return False
        End If

        Return True
ERH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Do SQL CN Open Err=" & Ern & " " & Erd & " " & WhereAT
        If MyTesting = True Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "WARNING" & vbTab & InCntWorkingOn & vbTab & Msg, "Click YES to continue, NO to terminate", 4, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function

    End Function

    ''' <summary>
    ''' Shows the shared save dialog on frmMain, pre-filled with pFn, and puts the chosen name in
    ''' pOutFn. Returns True only when the chosen name differs from pFn. pOutFn stays "" when the
    ''' name is unchanged, for example when pFn was given and the user cancels.
    ''' </summary>
    Function DoBrowse(ByRef pFn As Object, ByRef pOutFn As Object, Optional ByRef pFilter As Object = "All csv (*.csv)|*.csv|All files (*.*)|*.*", Optional ByRef pForm As Form = Nothing) As Boolean
        Dim bTemp, fnOld, FN, z, X, storeMDBPATHar, Y, F, newPath As Object
        bTemp = False
        DoBrowse = CBool(bTemp)
        Dim SaveFile As SaveFileDialog
        SaveFile = frmMain.CDSave
        Dim fmx As Form = frmMain
        ' pForm only changes which form is refreshed after the dialog closes.
        If pForm IsNot Nothing Then fmx = pForm
        pOutFn = ""
        SaveFile.FileName = ""
        If Len(pFn) > 0 Then
            fnOld = pFn
            storeMDBPATHar = Split(pFn, "\")
            Y = UBound(storeMDBPATHar)
            storeMDBPATHar(Y) = ""
            SaveFile.FileName = fnOld
        End If
        SaveFile.Filter = pFilter
        SaveFile.FilterIndex = 1
        ' The dialog result is ignored; a cancel is detected by the file name staying as it was.
        SaveFile.ShowDialog()

        fnDebug("cmdCD_Click showopen returned  " & FN, 5, False, True, True, False, False, 100000, 10000000)

        If fnOld = SaveFile.FileName Then
            Exit Function ' short circuit return failure no change
        End If
        FN = SaveFile.FileName
        fnDebug("cmdCD_Click showopen returned OK " & FN, 5, False, True, True, False, False, 100000, 10000000)
        For z = Len(FN) To 1 Step -1
            If Mid(FN, z, 1) = "\" Then Exit For
        Next z
        fmx.Refresh()
        pOutFn = SaveFile.FileName
        bTemp = Not (SaveFile.FileName = pFn)
        DoBrowse = CBool(bTemp)
        SaveFile = Nothing
        Exit Function
    End Function

    ''' <summary>
    ''' Always hands back frmMain. Returns True for pNdx of 0 or more, otherwise the default False.
    ''' </summary>
    Function SetCompanyFormByNdx(ByRef pNdx As Object, ByRef pOutForm As Object) As Boolean
        pOutForm = Nothing

        pOutForm = frmMain
        If pNdx < 0 Then
        Else
            SetCompanyFormByNdx = True
        End If


    End Function

    Function SetMaxBasedOnLevel() As Boolean


    End Function

    ''' <summary>
    ''' Fills %...% placeholders in configured SQL from the module's DB name fields and current
    ''' order values, and returns the result. The input is left unchanged. Replace is
    ''' case-sensitive, so a placeholder spelled in other case stays in the text. Returns Nothing if
    ''' an error is handled.
    ''' </summary>
    Function SQLReplacements(ByRef pSQL As String, Optional ByRef pNewFlag As Object = Nothing) As String
        Dim SQLW As String
        Dim X As Short = 0
        Dim XX As Short = 0
        Dim XY As Short = 0
        Dim XZ As Short = 0
        On Error GoTo ERH
        Dim Lim1 As String = ""
        Dim Lim2 As String = ""
        Dim tDBID, aDBID As String
        Dim tNewFlag As String
        SQLW = pSQL
        ' The limit row is chosen by matching the upper-cased store base URL against each DBID
        ' box. For example, URL "STOREA/API" and DBID "storea" match, so Lim2 comes from that
        ' row's txtDBLimit1. The first matching row wins.
        aDBID = UCase(frmMain.txtBaseURL(ThisStoreNdx).Text)
        For X = 0 To frmSpecial.txtDBID.Count - 1
            If aDBID <> "" Then
                tDBID = UCase(frmSpecial.txtDBID(X).Text)
                If tDBID <> "" And InStr(aDBID, tDBID) > 0 Then
                    ' %firstlimit% always becomes empty; only %lastlimit% takes the configured
                    ' limit.
                    Lim1 = ""
                    Lim2 = frmSpecial.txtDBLimit1(X).Text
                    Exit For
                End If
            End If
        Next X
        SQLW = Replace(SQLW, "%qbimportedflag%", DBNameQBImportedFlag)
        SQLW = Replace(SQLW, "%ordertable%", DBTabNameOrders)
        SQLW = Replace(SQLW, "%dbprefix%", DBNamePrefix)
        SQLW = Replace(SQLW, "%ordersidname%", DBNameOrderID)
        ' Only the order ID and document number have quotes doubled; the other values are inserted
        ' raw.
        SQLW = Replace(SQLW, "%OrderID%", Replace(OrderIDStr, "'", "''"))
        SQLW = Replace(SQLW, "%firstlimit%", Lim1)
        SQLW = Replace(SQLW, "%lastlimit%", Lim2)

        SQLW = Replace(Replace(Replace(SQLW, "%TrnsNo%", Replace(sDocNum, "'", "''")), "%OrderID%", Replace(OrderIDStr, "'", "''")), "%CurrDate%", CurrDateYYYYMMYY)
        SQLW = Replace(SQLW, "%qbimportedflag%", DBNameQBImportedFlag)


        ' The first letter of pNewFlag chooses the flag text: "I" for imported, "N" for not
        ' imported. Any other letter, or empty flag text, leaves %flag% unreplaced.
        If IsNothing(pNewFlag) = False Then
            If Left(pNewFlag, 1) = "I" Then
                tNewFlag = frmSpecial.txtDBFlagImported.Text
            ElseIf Left(pNewFlag, 1) = "N" Then
                tNewFlag = frmSpecial.txtDBFlagNotImported.Text
            End If
            If tNewFlag <> "" Then SQLW = Replace(SQLW, "%flag%", tNewFlag)
        End If

        fnDebug("SQL Replacements was " & pSQL & vbCrLf & "Now " & SQLW, 5, False, True, True, False, False, 100000, 10000000)
        Return SQLW
ERH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "SQL Replacements Err=" & Ern & " " & Erd
        If MyTesting = True Then Stop : Resume
        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", 4, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        Exit Function
    End Function


    ''' <summary>
    ''' Reads a control-array index from a name of the form "_base_N". For "_txtDBID_2", InStr finds
    ''' the second underscore at 9, Mid gives "2", and the result is 2. A name without a leading
    ''' underscore, or whose text after the second underscore is not numeric, gives -1.
    ''' </summary>
    Function GetCTLIndex(ByVal pCTL As Control) As Short
        Dim BaseName As Short
        Dim NewInd As String
        Dim NewIndEnd As String
        Dim tFX As String
        Dim NewIndx As Short
        Dim tIndex As Short
        tFX = pCTL.Name
        If Left(tFX, 1) = "_" Then
            BaseName = InStr(2, tFX, "_")
            NewInd = Mid(tFX, BaseName + 1)
            If IsNumeric(NewInd) Then NewIndx = Val(NewInd) : Return NewIndx
        Else
        End If

        Return -1 'Failure
    End Function
    ''' <summary>
    ''' Looks up a product's ID by product code and returns the first row's ID column as text.
    ''' Returns "" when no row matches or after a handled error that was not cancelled. Returns the
    ''' string "False" when stopped, when the query fails, or on cancel. Callers must therefore tell
    ''' "False" apart from a real ID.
    ''' </summary>
    Function GetProductIDFromProdTab(ByVal pItem As String, ByRef pOutRS As ADODB.Recordset, ByVal pSQL As String) As String
        Dim XX As Integer = 0
        Dim X As Integer = 0
        Dim XY As Integer = 0
        Dim XZ As Integer = 0
        Dim tSQL As String = ""
        Dim ItemID As String = ""
        Dim Filters As String = ""
        Dim tRows As String = ""
        Dim InvSel As String = ""
        Dim tElemData As String = ""
        Dim tElemData1 As String = ""
        On Error GoTo ERH
        retB = 0
        fnDebug("Get ProductID From ProdTab Entered " & pItem, 5, False, True, True, False, False, 100000, 10000000)
        tSQL = pSQL

        XX = -3
        ' The product table, code column and quote-doubled item code fill the three placeholders
        ' of pSQL.
        tSQL = Replace(Replace(Replace(tSQL, "%dbtabnameproducts%", DBTABNameProducts), "%dbnameproductcode%", DBNameProductCode), "%productcode%", Replace(pItem, "'", "''"))
        fnDebug("Get ProductID From ProdTab Doing Exec SQL=" & tSQL, 5, False, True, True, False, False, 100000, 10000000)
        ' A pending stop request is consumed here (bStop reset) and reported as retB = 2 before
        ' any query runs.
        If bStop = True Then
            bStop = False
            retB = 2
            frmMain.lblMsg.Text = "Stopped"
            Return CStr(False)
        End If
        If DoCommonSQLExecUpLoad(tSQL, pOutRS, "") = False Then
            fnDebug("Get Products ID from prod tab Failed " & tSQL, 5, False, True, True, False, False, 100000, 10000000)
            Return CStr(False)
        End If
        If pOutRS Is Nothing Then
            fnDebug("Get Products ID from prod tab p Out RS Is Nothing ", 5, False, True, True, False, False, 100000, 10000000)
            Return CStr(False)
        End If
        XZ = pOutRS.RecordCount
        ItemID = ""

        ' Only the first record is read; further matches for the same code are ignored.
        If Not pOutRS.EOF Then
            If DBNameInventoryProductID <> "" Then
                ItemID = pOutRS.Fields(DBNameInventoryProductID).Value
            Else
                ItemID = pOutRS.Fields(0).Value
            End If

        End If
        fnDebug("Get ProductID From ProdTab exit " & ItemID, 5, False, True, True, False, False, 100000, 10000000)
        Return ItemID
ERH:
        Ern = Err.Number
        Erd = Err.Description
        Msg = "Get Product ID From Prod Tab Err=" & Ern & " " & Erd
        If MyTesting = True Then Stop : Resume : Resume Next
        Msg = "An internal problem has prevented this order from being processed  (GPIFPT)" & vbCrLf & vbCrLf & Msg
        Call DoErrorsNoReturnStdCancel(Msg, "ERROR", "Click YES to continue, NO to terminate, Cancel to STOP ", 3, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        If retB = MsgBoxResult.Cancel Then
            frmMain.lblMsg.Text = "Operation Canceled (XXXXX00000)"
            Return False
        End If
        Return ""
    End Function

End Module
