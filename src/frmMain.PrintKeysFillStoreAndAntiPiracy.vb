Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the point-of-sale window with keystrokes: Alt+F, then F, then the form character; it
    ''' waits for the "Select" window and presses Enter, then waits for the "Print" window. It
    ''' returns True only after that Print window is found; every skip, cancel, timeout or error
    ''' path leaves the result False.
    ''' </summary>
    Private Function SendPrintKeys() As Boolean
        Dim I As Short
        Dim Q As Short
        Dim N As Short
        Dim cPatt As String
        Dim gotItI As Short
        Dim iSay As String
        Dim sFormName As String
        Dim sTab2 As String
        Dim bRePrinting As Boolean
        Dim TrnsTypeI As VB6.FixedLengthString
        Dim iHowLong As Integer
        Dim S As String
        Dim iWait As Short
        Dim j As Integer

        ' FixedLengthString(5) pads or cuts to exactly five characters, so the Print window title
        ' always has five characters after "Print ". For example "Receipt" becomes "Recei" and
        ' "SO" becomes "SO" followed by three spaces.
        TrnsTypeI = New VB6.FixedLengthString(5)

        With FormSettings

            TrnsTypeI.Value = Strings.Left(DoingTrns, 5)

            ' Resume Next stays in force until the handler is switched on after AppActivate, so
            ' failing to find the company window is recorded rather than raised.
            On Error Resume Next
            ' Both early exits return False without showing any message.
            If .chkPrintFormsAfterImport.Checked = False Then
                Exit Function
            ElseIf DoingTrnsFormChar = "" Then
                Exit Function
            End If

            ' With set-to-print unchecked, nothing is sent; an INFO entry is reported and the
            ' result stays False.
            If chkSetToPrint.Checked = False Then
                Msg = "Set to print was not check, Print commands not executed"
                Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            Else
                lblMsg.Text = "Setup for printing"
                ' Answering NO here skips all keystrokes and returns False.
                If .chkPrintFormsStopAndAsk.Checked = True Then
                    retB = MyMsgBox("Start Print Forms?" & vbCrLf & "Hit YES when ready or NO to cancel sending print commands", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
                    If retB = MsgBoxResult.No Then
                        GoTo NormalExit
                    End If
                End If

                ' AppActivate brings forward the window whose title matches the company name, so
                ' the keystrokes below reach the point-of-sale window and not this form.
                AppActivate(QBCompanyName)

                Sleep(1000)

                ern = Err.Number
                erd = Err.Description
                On Error GoTo ErrorHandler
                If ern <> 0 Then
                    Msg = "Company window not found " & QBCompanyName & " " & erd & vbCrLf & "Print commands not executed"
                    Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                    GoTo NormalExit
                End If

                ' In SendKeys "%f" is Alt+F. The one-second pauses give each menu time to open
                ' before the next key arrives.
                SendKeys.SendWait("%f")
                Sleep(1000)
                SendKeys.SendWait("f")
                Sleep(1000)
                SendKeys.SendWait(DoingTrnsFormChar)
                S = "Select " & DoingTrnsFormChar
                iWait = 200

                ' The timeout is typed in seconds. For example "30" gives 30000 ms, polled every
                ' 200 ms for 151 attempts. Text that is not a number gives 0, so only one attempt
                ' is made.
                iHowLong = Val(FormSettings.txtTimeOutPrint.Text) * 1000
                ' Each pass first looks for the Select window, then for a Warning window that may
                ' be blocking it.
                For j = 0 To iHowLong Step iWait
                    ' AppActivate raises an error when no window title matches, so each probe is
                    ' wrapped in Resume Next and judged by Err.Number.
                    On Error Resume Next
                    AppActivate(S)
                    ern = Err.Number
                    erd = Err.Description
                    On Error GoTo ErrorHandler
                    If ern = 0 Then
                        GoTo Go0
                    End If
                    On Error Resume Next
                    AppActivate("Warning")
                    ern = Err.Number
                    erd = Err.Description
                    On Error GoTo ErrorHandler
                    ' A Warning window was found, so the user clears it by hand. Result 7 is No,
                    ' which returns False at once and leaves the remaining polling undone.
                    If ern = 0 Then
                        retB = MyMsgBox("Please take care of warning message then this Yes to continue, No to Skip Printing", MsgBoxStyle.YesNo, "", Nothing, Nothing, Nothing)
                        If retB = MsgBoxResult.No Then
                            Exit Function
                        End If
                    End If
                    ' DoEvents keeps this form responsive while the loop sleeps between probes.
                    Application.DoEvents()
                    Sleep(iWait)
                Next
                ' The loop ran out of time without finding the Select window, so it reports and
                ' leaves with False.
                Msg = "Select window string for sending print command not found " & S & vbCrLf & "Transactions may not have printed"
                Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & S, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                GoTo NormalExit
Go0:
                ' The Select window is activated again before "~" (Enter in SendKeys), so the key
                ' confirms that dialog.
                AppActivate(S)
                Sleep(100)
                SendKeys.SendWait("~")

                S = "Print " & TrnsTypeI.Value
                ' This wait has a fixed limit of 100 probes 500 ms apart, about 50 seconds. It
                ' does not depend on the print timeout setting.
                Q = 1
                Do
                    On Error Resume Next
                    AppActivate(S)
                    ern = Err.Number
                    erd = Err.Description
                    On Error GoTo ErrorHandler
                    If ern = 0 Then
                        Exit Do
                    End If
                    Sleep(500)
                    Q += 1
                    If Q > 100 Then
                        Msg = "Print string window not found " & S & vbCrLf & "Transactions may not have printed"
                        Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
                        GoTo NormalExit
                    End If
                Loop

                ' Enter accepts the print dialog as it stands. Without use-defaults the dialog is
                ' left open for the user, and the result is still True.
                If .chkPrintFormsUseDefaults.Checked = True Then
                    SendKeys.SendWait("~")
                End If

                SendPrintKeys = True
            End If

NormalExit:

            Exit Function

' Reports the Err values in the shared ern and erd; the result stays False.
ErrorHandler:


            ern = Err.Number
            erd = Err.Description
            Msg = "Send Print Key err=" & ern & " " & erd

            ' In testing mode execution breaks into the debugger before the report.
            If MyTesting Then
                Stop
            End If

            Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)

        End With
        Exit Function
    End Function

    ''' <summary>
    ''' Rebuilds the current-interface combo from the interface rows, picking a store name or a name
    ''' derived from its URL for each row. It then reselects the earlier choice when it is still
    ''' listed and turns on the Download button when a download or ODBC cart is present. It returns
    ''' True unless the error handler runs.
    ''' </summary>
    Function FillStoreCurrent() As Boolean
        Dim x As Short
        Dim wcI As Short
        Dim xI As Short
        Dim N As Short
        Dim I As Short
        Dim J As Short
        Dim sx As String
        Dim se As String
        Dim sxSaved As String
        Dim sStoreName As String
        Dim bIsUnique As Boolean
        Dim sURL As String
        Dim sCart As String

        On Error GoTo ErrorHandler

        ' The text shown before the rebuild is kept so it can be reselected after Items.Clear.
        sxSaved = cboStoreCurrent.Text

        Call cboStoreCurrent.Items.Clear()

        wcI = 0
        bIsUnique = False

        x = txtBaseURL.Count

        ' The three row lists are indexed together by I, so txtStoreName and cboCart must hold at
        ' least as many entries as txtBaseURL.
        For I = 0 To txtBaseURL.Count - 1

            sStoreName = txtStoreName(I).Text
            sURL = txtBaseURL(I).Text
            sCart = cboCart(I).Text
            ' A fully blank row adds no combo item. After such a row, combo positions no longer
            ' line up with row numbers.
            If sStoreName = "" And sURL = "" And sCart = "" Then
                Continue For        ' nothing to process
            End If

            If sStoreName <> "" Then         ' First use store name if available

                Call cboStoreCurrent.Items.Add((sStoreName))
                If Name = Me.Name Then
                    Call DoTabCaptions(cboStoreCurrent.Items.Count - 1)

                End If

            Else

                If sStoreName <> "" Then         ' First use store name if available

                    Call cboStoreCurrent.Items.Add((sStoreName))
                    If Name = Me.Name Then
                        Call DoTabCaptions((-3))
                    End If

                Else
                    ' else use server name
                    sStoreName = GetServerFromStr(sURL, sCart)

                    If sStoreName = "" Then

                        If cboStoreCurrent.Items.Count > 1 Then
                            If VB6.GetItemString(cboStoreCurrent, I) = VB6.GetItemString(cboStoreCurrent, I - 1) Then
                                GoTo NextI
                            End If
                        End If

                        wcI = 0
                        ' The ODBC test reads the cart of the current store (ThisStoreNdx), not of
                        ' row I. wcI becomes nonzero whenever that cart is ODBC, and this keeps
                        ' the URL fallback below from running.
                        If ThisStoreNdx > -1 Then
                            If Strings.Right(cboCart(ThisStoreNdx).Text, Len("{ODBC}")) = "{ODBC}" Then

                                xI = InStr(UCase(sStoreName), "DB=")
                                wcI = 3

                                If xI = 0 Then
                                    xI = InStr(UCase(sStoreName), "DATABASE=")
                                    wcI = 9
                                End If

                                N = 0
                                If xI > 0 Then
                                    xI += wcI
                                    N = InStr(sStoreName, ";")
                                    If N > 0 Then
                                        sStoreName = Mid(sStoreName, xI + wcI, N - xI)
                                    End If
                                End If
                            End If
                        End If

                    End If

NextI:
                    If I < cboStoreCurrent.Items.Count Then sx = VB6.GetItemString(cboStoreCurrent, I)
                    If wcI = 0 And txtStoreName(I).Text = "" Then
                        If I < cboStoreCurrent.Items.Count Then
                            sURL = GetServerFromStr(cboStoreCurrent.Items.Item(I).ToString(), cboCart(I).Text)

                            If sURL <> "" Then
                                sAR = Split(sURL, ".")
                                xI = UBound(sAR)
                                If xI > 0 Then
                                    sURL = sAR(xI - 1)
                                End If
                                If sURL <> "" Then
                                    SSTab1.TabPages(I + TabWebEn).Text = Strings.Left(sURL, 20)
                                    sStoreName = SSTab1.TabPages(I + TabWebEn).Text
                                End If
                            End If
                        End If
                    End If

                    ' A blank name is reported as CRITICAL but is still added, so the combo keeps
                    ' one item per processed row.
                    If sStoreName = "" Then
                        Msg = "Interface name is blank for interface " & I + 1
                        Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                    End If

                    Call cboStoreCurrent.Items.Add((sStoreName))        ' Store Name is blank use url

                    If Name = Me.Name Then
                        Call DoTabCaptions((-3))
                    End If
                End If
            End If

        Next

        ' txtPattern is read before the selection changes and written back after them, so whatever
        ' those changes do to it is undone.
        se = txtPattern.Text

        ' A single item is always selected. With remember-store off, the first item is selected.
        ' With it on and several items, nothing is selected here because Items.Clear left no
        ' selection.
        If cboStoreCurrent.Items.Count = 1 Then
            cboStoreCurrent.SelectedIndex = 0
        ElseIf chkRememberStore.Checked = False Then
            If cboStoreCurrent.Items.Count > 0 Then
                cboStoreCurrent.SelectedIndex = 0
            End If
        End If

        txtPattern.Text = se

        ' The saved text is matched exactly and overrides the choice above whenever it is still in
        ' the list.
        If sxSaved <> "" Then
            For J = 0 To cboStoreCurrent.Items.Count - 1
                If sxSaved = VB6.GetItemString(cboStoreCurrent, J) Then
                    cboStoreCurrent.SelectedIndex = J
                    Exit For
                End If
            Next
        End If

        ' The button is only switched on here, on the first cart whose text ends in {Download} or
        ' {ODBC}; this method never hides it.
        For I = 0 To cboStoreCurrent.Items.Count - 1
            sx = cboCart(I).Text

            If Strings.Right(sx, Len("{Download}")) = "{Download}" Or Strings.Right(sx, Len("{ODBC}")) = "{ODBC}" Then
                cmdDownload.Enabled = True
                cmdDownload.Visible = True
                Exit For
            End If

        Next
        FillStoreCurrent = True

        Exit Function
' In testing mode Resume retries the failing line. Otherwise the error is reported and the
' function returns False.
ErrorHandler:


        ern = Err.Number
        erd = Err.Description
        Msg = "Fill Interface Current err=" & ern & " " & erd

        If MyTesting Then
            Stop
            Resume
        End If


        Call DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, True, False, True, MsgBoxResult.Ok, True, Nothing)
        If MyTesting Then
            Stop
            Resume
        End If
    End Function
    ''' <summary>
    ''' Its only effect is that, for DoingQBOE, the inventory item type list is reduced to
    ''' "Service". It never assigns its result, so callers always get False.
    ''' </summary>
    Function SetUp4QB() As Boolean
        Dim x As Short
        Dim I As Short
        Dim j As Short
        Dim HoldSt As String
        Dim Value As String
        Dim sArg0 As String
        Dim sArg1 As String
        Dim sArg2 As String
        Dim sSilent As String

        If DoingQBOE = True Then
            cboInvItemType.Items.Clear()
            cboInvItemType.Items.Add("Service")
        End If
    End Function
    ''' <summary>
    ''' Settles the edition level thisPV and the trial state, and reports the multi-currency flag
    ''' through pOutMC. A sample company, testing mode, the CustomerSetup result or a trial check
    ''' through DoAntiPiracy supplies the level; a trial or sample run may then pick another
    ''' edition. It returns True unless the trial has expired or an error occurs.
    ''' </summary>
    Function SetUpAndDOAntiPiracy(Optional ByRef pOutMC As Boolean = False, Optional ByRef pOutReason As String = "") As Boolean
        Dim ii As Short
        Dim I As Short
        Dim TrialDaysLeft As Short
        Dim ProdLevel As Short
        Dim S As String
        Dim Comment As String
        Dim AntiPCust As String
        Dim AntiPCustX As String
        Dim AntiPCustSX As String
        Dim ComputerId As String
        Dim DoNew As String
        Dim FoundC As Boolean
        Dim DoingMC As Boolean

        Comment = ""
        S = ""
        AntiPCust = ""
        AntiPCustX = ""
        AntiPCustSX = ""
        ComputerId = ""
        DoNew = "3"
        FoundC = False

        On Error GoTo ErrorHandler
        ' The CustomerSetup result becomes the level only where thisPV is still negative, meaning
        ' not yet set.
        ii = CustomerSetup(QBCompanyName, True)


        ' A sample company with no level yet runs at level 7.
        If IsSampleCompany = True Then
            If thisPV < 0 Then
                thisPV = 7
            End If
            FoundC = True
        Else

            ' Testing mode turns multi-currency on and clears the trial flag, whatever the licence
            ' says.
            If MyTesting = True Then
                DoingMC = True

                If thisPV < 0 Then
                    thisPV = ii
                End If
                If thisPV < 0 Then
                End If
                MultiCurrency.DoingMC = True
                pOutMC = MultiCurrency.DoingMC
                pvTrial = False
                FoundC = True
            Else

                If thisPV < 0 Then
                    thisPV = ii
                End If


                ' Go is enabled when this is not a trial or a level is known. Only a trial with no
                ' level reaches the DoAntiPiracy check.
                If pvTrial = False Or thisPV > -1 Then
                    cmdGo.Enabled = True
                Else
                    If thisPV <= -1 Then

                        ProdLevel = 7
                        DoNew = "1"
                        FoundC = False

                        ii = DoAntiPiracy("POSEI1", "T", CStr(ProdLevel), DoNew, False, False, "", "", 0, Nothing, AntiPCustAR, False, False, False, "", False, DoingMC, "")
                        pOutMC = DoingMC

                        ' A negative return packs days and level: its absolute value minus 10000
                        ' holds days in the tens and the level in the units. For example -10153
                        ' gives 153, so 15 days and level 3. For -9990 the value becomes -10,
                        ' which counts as expired, and the level ends at 0.
                        If ii < 0 Then
                            ii = Math.Abs(ii)
                            ii = ii - 10000
                            iTrialDaysLeft = ii \ 10
                            thisPV = ii - iTrialDaysLeft * 10
                            If ii < 0 Then
                                lblMsg.Text = "Trial expired - contact LorveTor Sales - www.LorveTor.com"
                                lblMsg.ForeColor = Color.Red
                                Me.Text = Me.Text & " " & lblMsg.Text
                                Call MyMsgBox("Trial Expired ", Nothing, "", Nothing, Nothing, Nothing)
                                SSTab1.Enabled = False
                                cboStoreCurrent.Items.Clear()
                                Me.Text = Me.Text & " Trial Expired "
                                thisPV = 0
                                bTrialExpired = True
                                Exit Function
                            End If
                            FoundC = True
                            S = " Trial Ends in " & iTrialDaysLeft & " days "
                            ' MyDate is today plus the days left, turned into text in the current
                            ' culture's date format.
                            MyDate = CStr(Date.FromOADate(Today.ToOADate() + iTrialDaysLeft))
                            Call fnDebug(S, 5, False, True, True, False, False, 100000, 10000000L)
                            Call MyMsgBox(S, Nothing, "", Nothing, Nothing, Nothing)
                        ElseIf ii = 0 Then
                            Msg = "0 return, Notifiy LorveTor Support"
                            Call DoErrorsNoReturn(Msg, "CRITICAL" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                            thisPV = 0
                        ElseIf ii > 0 Then
                            ' Are we activated
                            AntiPCustX = UCase(QBCompanyName)
                            AntiPCustX = Replace(AntiPCust, " ", "")

                            ' The company name is uppercased and stripped of spaces, commas, dots,
                            ' backslashes and apostrophes, so "Main St. Store, Inc." becomes
                            ' "MAINSTSTOREINC".
                            AntiPCustSX = Replace(Replace(Replace(Replace(Replace(UCase(QBCompanyName), " ", ""), ",", ""), ".", ""), "\", ""), "'", "")

                            ' On a containment match the level becomes ii minus 100 (105 gives 5),
                            ' and the trial and free flags are cleared.
                            For I = 0 To UBound(AntiPCustAR)
                                If AntiPCustAR(I) <> "" Then
                                    S = Replace(UCase(AntiPCustAR(I)), " ", "")

                                    S = UCase(Replace(Replace(Replace(Replace(Replace(Replace(AntiPCust, " ", ""), ",", ""), ".", ""), ".", ""), "\", ""), "'", ""))
                                    If InStr(AntiPCustSX, S) > 0 Then
                                        thisPV = ii - 100
                                        pvTrial = False
                                        bPVItFree = False
                                        Exit For
                                    End If
                                End If

                                ' This check sits inside the loop, so the question can appear on
                                ' the first entry that does not match. NO ends the program through
                                ' CloseEnd.
                                If thisPV < 0 Then
                                    retB = MsgBox("This company file is not been activated (registered), continue?." & vbCrLf _
                                        & vbCrLf & "If you previously registered but changed the QBPOS Company Change (we do license by QBPOS company) you will have to contact LorveTor or change you QBPOS company name back. " & vbCrLf _
                                        & vbCrLf & "You activate from the Help, Activate menu", MsgBoxStyle.YesNo)

                                    If retB = MsgBoxResult.No Then

                                        CloseEnd()
                                    End If
                                    Exit For
                                End If
                            Next
                        End If

                    End If
                End If

            End If
        End If


        S = ""
        FoundC = False

        If IsSampleCompany = True Then
            S = " Sample Company "
        End If
        ' Edition switching is offered only for trial or sample runs outside testing mode, and
        ' only when the level is not 0.
        If (pvTrial = True Or IsSampleCompany = True) And MyTesting = False Then
            If thisPV <> 0 Then

                If pvTrial = True And IsSampleCompany = False Then
                    S = "limited to " & 25 & " transactions"
                End If

                If thisPV > -1 Then        ' full version
                    retB = MsgBox(S & "Running as " & pvLevelsAR(thisPV) & " Edition " & S & vbCrLf _
                        & vbCrLf & "Do you want to run as a different edition?", MsgBoxStyle.YesNo)

                    If retB = MsgBoxResult.Yes Then
                        ' Yes sets level 5 and No sets level 3. Cancel changes the level only when
                        ' MyComputer is set.
                        retB = MsgBox("Run as Silver Edition? Hit Yes to run as Pro, No to run as BASIC, Cancel to run as Gold", MsgBoxStyle.YesNoCancel)

                        If retB = MsgBoxResult.Cancel Then
                            If MyComputer = True Then
                                Stop
                                thisPV = 8
                            End If
                        ElseIf retB = MsgBoxResult.Yes Then
                            thisPV = 5
                        Else
                            thisPV = 3
                        End If
                        lblMsg.Text = "Running as " & pvLevelsAR(thisPV) & " Edition "
                        Call fnDebug(lblMsg.Text, 5, False, True, True, False, False, 100000, 10000000L)
                    End If
                End If
            End If
        End If

        ' Logs the final level and trial flag for every path that gets this far.
        Call fnDebug("Set Up and DAP " & thisPV & pvTrial, 5, False, True, True, False, False, 100000, 10000000L)

        SetUpAndDOAntiPiracy = True

        Exit Function

' In testing mode Resume retries the failing line. Otherwise the error is reported and the
' function returns False.
ErrorHandler:
        ern = Err.Number
        erd = Err.Description
        Msg = "SUADAP,  Err=" & ern & " " & erd

        If MyTesting Then
            Stop
            Resume
        End If

        Call DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)


    End Function
End Class
