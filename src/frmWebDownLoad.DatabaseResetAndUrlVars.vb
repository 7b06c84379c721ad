' Resets a store's order records so orders can be downloaded again, and builds the order-filter
' part of a download URL. cmdDataBaseReset_Click works out the cart profile from the main form's
' cart box. It then resets done-control records, calls a cart's own API reset, or sends the reset
' SQL from GetResetSQLRecords. That SQL runs straight over ODBC or through GetWeb as an ExecSQL
' request, and the affected row count is read back from RegPage. AddMyVarsToURL reads the filter
' controls of the store at ThisStoreNdx and appends key=value pairs, leaving pSep as "&" once a
' pair is written so the caller's next pair joins correctly.
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form













    Private Sub cmdDataBaseReset_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles cmdDataBaseReset.Click

        Dim InStrPos As Short = 0, Inx As Short = 0, InxEnd As Short = 0, InxLeft As Short = 0
        Dim StatusCodeNdx As Short = 0, n As Short = 0
        Dim SQL As String = ""
        Dim OrderRadioSQLdb As Object = Nothing, GetReady As Object = Nothing
        Dim ShopifyErr As String = Nothing
        Dim Ret As Boolean = False
        Dim s1 As String = "", FlagOrTime As String = ""
        Dim myChar As New VB6.FixedLengthString(1)
        Dim DoneErr As String = ""

        useMapName = ""

        iAffectedRows = 0

        ' Only the text before "{" names the profile, so "Shopify{API}" gives "Shopify"; ZenCart
        ' is then handled as osCommerce.
        InStrPos = InStr(frmMain.cboCart(ThisStoreNdx).Text, "{")
        If InStrPos > 0 Then
            CartProfile = Strings.Left(frmMain.cboCart(ThisStoreNdx).Text, InStrPos - 1)
        Else
            CartProfile = frmMain.cboCart(ThisStoreNdx).Text
        End If
        If CartProfile = "ZenCart" Then CartProfile = "osCommerce"

        ' The map step must succeed before anything is reset.
        If Not frmMain.DoMapHouse("", "") Then Exit Sub


        If Not MarkDoneINactiveBol Then
            ' AndAlso binds tighter than OrElse, so the done-control option alone loads the done
            ' array, while option 10 loads it only when none is held yet (OrderDoneNdx below 1, or
            ' a missing or empty array).
            If FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn) OrElse FormStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(10) AndAlso (OrderDoneNdx < 1 OrElse OrderDoneCtlAR Is Nothing OrElse OrderDoneCtlAR.Length < 1) Then
                If GetDoneArrayForThisStore(-4, "", DoneErr) Then
                Else
                    DoneErr = "Failed to get done ctl " & DoneErr
                    DoErrorsNoReturn(DoneErr, "ERROR" & vbTab & vbTab & vbTab & DoneErr, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)

                    Exit Sub
                End If
            End If
        End If

        ' The negated test is true for FillZ and FreshBooks, so those profiles, and any store
        ' using done control, reset through DoneResetFromWebDownload unless marking done is
        ' inactive.
        If Not MarkDoneINactiveBol AndAlso (Not (CartProfile <> "FillZ" AndAlso CartProfile <> "FreshBooks") OrElse frmStoresAdvanced.lstOptsStore(ThisStoreNdx).GetItemChecked(lstOptsStoreAdvUseDoneCtlEn)) Then

            If DoneResetFromWebDownload("") Then
            Else
            End If
        Else
            If CartProfile = "InfusionSoft" Then
                lblMsg.Text = OrderRadioSQLdb & " " & GetReady
                If Not B Then Exit Sub
            ElseIf CartProfile = "ChannelAdvisors" Then
                B = ChannelAdvisorResetExported(OrderRadioSQLdb, GetReady)
                lblMsg.Text = OrderRadioSQLdb & " " & GetReady
                If Not B Then Exit Sub


            ElseIf FormStores.cboCart(ThisStoreNdx).Text = "ProductCart{API}" Then
                MsgBox("Not yet implemented")
            ElseIf FormStores.cboCart(ThisStoreNdx).Text = "Shopify{API}" Then
                InStrPos = InStrPos
                B = ShopifyOrderCtlResetSub(GetReady, ShopifyErr)
                If Not B Then
                    lblMsg.Text = "Failed " & ShopifyErr
                Else
                    lblMsg.Text = "Complete "
                End If
            ElseIf FormStores.cboCart(ThisStoreNdx).Text = "3DCart{API}" Then
                B = a3dCartResetStatus(OrderRadioSQLdb, GetReady, False)
                lblMsg.Text = Replace(OrderRadioSQLdb & " " & GetReady, vbCrLf, " ")
                If Not B Then Exit Sub

            Else
                Ret = GetResetSQLRecords()
            End If
        End If

        DoingDBReset = True
        ' Ret is set only by the generic SQL branch, so the done-control and API branches end here
        ' after their own reset.
        If Not Ret Then
            Exit Sub

        End If

        ' One statement in a one-element array, the form DOCommonODBCSQL takes.
        Dim theSQLAr(0) As String


        If GetResetSQLRecords() Then
            SQL = SQLReset
            theURL = txtURL.Text
            myChar.Value = " WHERE "
            AddParmsToSQL(SQL, myChar.Value)
            ' Separator before the ExecSQL action: "?" for a URL with no query, "&" when txtURL
            ' already has one, so "page.php?k=1" gets "&".
            myChar.Value = "?"
            If InStr(theURL, "?") > 0 Then
                myChar.Value = "&"
            End If


            s1 = theURL

            theURL = s1 & myChar.Value & "action=ExecSQL&SQL=" & SQL

            lblMsg.Text = "Issuing " & SQL
            Msg = "Please confirm the database Reset " & vbCrLf & SQL & vbCrLf


            ' %flag% is looked for before the substitution below, which leaves it in place, and is
            ' filled only after the user answers.
            InStrPos = InStr(theURL, "%flag%")

            ' The table, order-ID and imported-flag placeholders become this store's names, and
            ' the SQL is percent-escaped so spaces and quotes survive in the query string.
            SQL = Replace(Replace(Replace(SQL, "%qbimportedflag%", DBNameQBImportedFlag), "%ordertable%", DBTabNameOrders), "%ordersidname%", DBNameOrderID)
            theURL = s1 & myChar.Value & "action=ExecSQL&SQL=" & Uri.EscapeDataString(SQL)

            If InStrPos > 0 Then
                retB = MyMsgBox("Is this to RESET imported flag so the orders will re-import? (Click on YES)" & vbCrLf & "Other to NOT import (click on NO)", MsgBoxStyle.YesNoCancel, "", Nothing, Nothing, Nothing)
                If retB = MsgBoxResult.Cancel Then
                    Exit Sub
                End If
                ' Yes writes 0 into the flag so the orders re-import; No writes 1 and stamps
                ' today's date as imported.
                If retB = MsgBoxResult.Yes Then
                    SQL = Replace(SQL, "%flag%", "0")

                Else

                    SQL = Replace(SQL, "%flag%", "1")

                    FlagOrTime = GetDateTimeDBFormat(Today(), Nothing, " ")
                    SQL = Replace(SQL, "%dateimported", FlagOrTime)

                End If


                ' The URL is rebuilt because the SQL changed after the flag answer.
                theURL = s1 & myChar.Value & "action=ExecSQL&SQL=" & Uri.EscapeDataString(SQL)

                lblMsg.Text = "Issuing " & SQL
                Msg = "Please confirm the database Reset " & vbCrLf & SQL & vbCrLf
                DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "", MsgBoxStyle.YesNo, -99, True, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "", MsgBoxStyle.YesNo, -99, True, False, True, MsgBoxResult.Ok, True, Nothing)

            End If
            ' Only a Yes in retB lets the reset run; any other answer aborts here.
            If retB <> MsgBoxResult.Yes Then
                If retB <> MsgBoxResult.Yes Then
                    lblMsg.Text = "Reset aborted (1D)"
                    Exit Sub
                End If
            End If

            ' Carts whose profile text ends in {ODBC} run the SQL on the store's own connection,
            ' opened with the upload delay setting; the rest send it to the web page.
            If Strings.Right(frmMain.cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then


                If DOSQLCNOpen(Val(frmSettings.txtWebDelayUp.Text)) Then
                Else
                    Exit Sub
                End If

                theSQLAr(0) = SQL
                If DOCommonODBCSQL(theSQLAr, SQLCNar(ThisStoreNdx), Nothing, "") Then
                Else
                    If retB = 2 Then
                        Exit Sub
                    End If
                End If
            Else

                ' GetWeb gets 500 seconds and no error report; a 0 return means stop, timeout or
                ' error, and retB = -2 marks a user stop, which exits without a message.
                If GetWeb(theURL, StdWebExitStrAR, 500, False, Nothing, "", "") = 0 Then
                    If retB = -2 Then
                        Exit Sub
                    End If
                    Msg = "Error from web" & vbCrLf & Msg
                    DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    Exit Sub
                End If
            End If

            fnDebug("Cmd Data Base Reset RegPage" & vbCrLf & RegPage, 5, False, True, True, False, False, 100000, 10000000)


            ' The count is the text after "Rows Affected=" up to the next space or the page end:
            ' in "Rows Affected=12 ok" the value starts 14 characters past the match, the space
            ' ends it, and Val gives 12. Without the marker iAffectedRows stays 0.
            StatusCodeNdx = InStr(RegPage, "Rows Affected=")
            If StatusCodeNdx > 0 Then
                StatusCodeNdx = StatusCodeNdx + Len("Rows Affected=")

                InxEnd = InStr(StatusCodeNdx, RegPage, " ")

                If InxEnd = 0 Then InxEnd = Len(RegPage) + 1
                GetReady = Mid(RegPage, StatusCodeNdx, InxEnd - StatusCodeNdx)

                iAffectedRows = Val(GetReady)
            End If

            lblMsg.Text = SQL & " completed, rows affected=" & iAffectedRows


        End If


    End Sub


    ''' <summary>
    ''' Returns True on every normal path, even when no filter is chosen or no date can be read;
    ''' False comes back only after the error handler reports.
    ''' </summary>
    Public Function AddMyVarsToURL(ByRef pTheURL As Object, ByRef pSep As Object) As Boolean
        Dim Inx As Short = 0, StatusCodeNdx As Short = 0, strEndNdx As Short = 0, InxEnd As Short = 0, SaveIndex As Short = 0

        On Error GoTo ErrorHandler

        Dim ErrMsg As Object
        Dim DateFound As String, TimeFound As String, NewStr As String
        Dim SaveTabIndex As Short = ssTabWebs.TabIndex

        ' The tab index points at this store while the pairs are built and is put back before the
        ' normal return.
        ssTabWebs.TabIndex = ThisStoreNdx

        With frmMain
            NewStr = ""
            WhereAt = "AMVTU, Entry "

            ' With no parameters chosen, the URL is returned unchanged.
            If optNoParms(ThisStoreNdx).Checked Then
                Return True
            End If

            ' A failed keyword load does not stop the build.
            If Not GetURLKWsfromArray() Then
                Inx = Inx
            End If
            WhereAt = "AMVTU, After Get KWs "
            B = optOrderRange(ThisStoreNdx).Checked
            ' Only one filter kind is used, tested in this order; the last order number is sent
            ' only when one is typed.
            If Len(txtLastOrder(ThisStoreNdx).Text) > 0 And optLastOrder(ThisStoreNdx).Checked Then
                WhereAt = "AMVTU, Last Order "
                NewStr = NewStr & pSep & DBLastOrderKW & "=" & txtLastOrder(ThisStoreNdx).Text
                pSep = "&"
            ElseIf optLastOrderDate(ThisStoreNdx).Checked Then
                WhereAt = "AMVTU, Last Order Date "
                DateFound = ""
                TimeFound = ""
                ' Resume Next lets an unreadable picker leave DateFound or TimeFound empty instead
                ' of jumping to the handler; Ern and Erd keep the last error for the message.
                On Error Resume Next
                DateFound = dtpFromLast(ThisStoreNdx).Value
                Ern = Err.Number
                Erd = Err.Description
                ErrMsg = Erd
                TimeFound = dtpFromLastTime(ThisStoreNdx).Value
                Ern = Err.Number
                Erd = Err.Description
                On Error GoTo ErrorHandler

                ' With no date, the time picker's text is tried; if that is empty too, the URL is
                ' left as it was.
                If DateFound = "" Then
                    lblMsg.Text = "Add My Vars To ULR date is not obtainable Err=" & Ern & " " & Erd
                    fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    DateFound = dtpFromLastTime(ThisStoreNdx).Text
                    If DateFound = "" Then
                        Return True
                    End If
                End If

                If TimeFound = "" Then
                    lblMsg.Text = "Add My Vars To ULR date is not obtainable Err=" & Ern & " " & Erd
                    fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000)
                    ' A missing time becomes midnight, so the value reads the date, a space, then
                    ' 00:00:00.
                    TimeFound = "00:00:00"
                End If

                NewStr = NewStr & pSep & DBDateTimeNm & "=" & DateFound & " " & TimeFound


                pSep = "&"
            ElseIf optOrderRange(ThisStoreNdx).Checked Then
                WhereAt = "AMVTU, Last Order Range "
                If Len(txtFromOrder(ThisStoreNdx).Text) > 0 Then
                    NewStr = NewStr & pSep & DBFromOrderKW & "=" & txtFromOrder(ThisStoreNdx).Text
                    pSep = "&"
                End If
                If Len(txtToOrder(ThisStoreNdx).Text) > 0 Then

                    NewStr = NewStr & pSep & DBToOrderKW & "=" & txtToOrder(ThisStoreNdx).Text
                    pSep = "&"
                End If
            ElseIf optDateRange(ThisStoreNdx).Checked Then
                WhereAt = "AMVTU, Date Range "
                ' Both dates are always sent, in the form YYYYmmDD gives them.
                NewStr = NewStr & pSep & DBFromDateKW & "=" & YYYYmmDD(dtpFrom(ThisStoreNdx).Value, False)
                pSep = "&"
                NewStr = NewStr & pSep & DBToDateKW & "=" & YYYYmmDD(dtpTo(ThisStoreNdx).Value, False)

            ElseIf optIDRange(ThisStoreNdx).Checked Then
                WhereAt = "AMVTU, Last ID Range "
                If txtFromOrderID(ThisStoreNdx).Text <> "" Then
                    NewStr = NewStr & pSep & DBFromOrderIDKW & "=" & txtFromOrderID(ThisStoreNdx).Text
                End If
                pSep = "&"
                If txtToOrderID(ThisStoreNdx).Text <> "" Then

                    NewStr = NewStr & pSep & DBToOrderIDKW & "=" & txtToOrderID(ThisStoreNdx).Text


                End If
            End If
            WhereAt = "AMVTU,  Done "
            pTheURL = pTheURL & NewStr
            ssTabWebs.TabIndex = SaveTabIndex   'put back


            Return True
        End With
ErrorHandler:
        Ern = Err.Number
        Erd = Err.Description

        Msg = Me.Name & " Add My Vars To URL Err=" & Ern & " " & Erd & " " & WhereAt

        ' Error 70 asks the user to free the held file, and a Yes in retB re-runs the failing
        ' statement.
        If Ern = 70 Then

            Msg = "Output file is being held by another process. Please free it then hit Yes." & vbCrLf & Msg & vbCrLf & Fn & vbCrLf


            DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
            If retB = MsgBoxResult.Yes Then
                Resume
            End If
        Else
            If MyTesting Then
                Stop
                Resume
            End If
            ' Error 5 for an illegal OLE date skips the failing statement and carries on.
            If Ern = 5 And InStr(LCase(Erd), "not a legal oleaut date") > 0 Then
                Resume Next
            End If
            ' Any other error is reported, and the function falls through returning False.
            DoErrorsNoReturnStd(Msg, "CRITICAL", "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
        End If

    End Function

End Class
