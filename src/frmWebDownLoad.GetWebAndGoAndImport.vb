'frmWebDownload This Form is for both web download and interface
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmWebDownLoad
    Inherits System.Windows.Forms.Form

#Region "Member Variables and Structures"
#End Region

#Region "Windows Form Designer generated code "
#End Region

	'FOR ANY SECTION OF CODE that uses INET and WINSOCk 
    'YOU MUST INCLUDE DOEvents SINCE THIS IS AN asynchronous EXTERNAL PROCESS
    'OTHERWISE THE CONTROL WILL RETURN to this form AND THE BUSINESS LOGIC 
    'WILL BE BROKEN AND DIDN’T WORK in at least SOME CASES.
    'DoEvents gives the other process that is running asynchronous TIME TO RUN
    'PUBLIC Function for Get Web Download Can be used anywhere
    Public Function GetWeb(ByRef pTheURL As String,
                Optional ByRef pExitStrAR As String() = Nothing,
                Optional ByRef pTimeOutInSecs As String = Nothing,
                Optional ByRef pReportErr As Boolean = True,
                Optional ByRef pPostDataCvt As String = Nothing, Optional ByRef pPostDataNotCvt As String = "", Optional ByRef pOutReason As String = "") As Short

        ' Loads pTheURL in WB and waits until the page is complete, an exit string shows up, the
        ' timeout passes or the user stops it. It then captures the body HTML into
        ' CommonWeb.HTMLPage and the cleaned text into CommonWeb.RegPage. It returns -1
        ' (Int(True)) on success, 202 when the page looks like a login page, and 0 on stop,
        ' timeout or error; pOutReason carries the reason.
        Dim sFName, sTMP As String
        Dim sSearchStr, sSenderTxt As String
        Dim i, GetWebRetry As Short
        ' These hold Microsoft.VisualBasic.Timer readings, which are seconds since midnight, so
        ' timeDiffInSecs is the elapsed wait in seconds.
        Dim dEndTimer, dStartTimer, timeDiffInSecs As Object
        Dim dTimeOutInSecs As Double
        ' Pause per polling pass in milliseconds: a web delay setting of "2" gives 1000 * 2 =
        ' 2000.
        Dim iThreadSleep As Short
        ' Stays 0 on every path that doesn't reach the success assignment, so timeout and early
        ' exits report failure.
        Dim retGetWeb As Short = Int(False)
10:     On Error GoTo GetWebErrHandler2
        CommonM.fnDebug("Get Web entered " & pTheURL)

20:     pOutReason = ""
25:     If chkShowBrowserWindow.Checked = True Then
30:         Me.Visible = True
35:         ssTabWebs.Visible = False
40:         WB.Top = 0
45:         WB.Height = VB6.TwipsToPixelsY(7000)
50:         WB.Visible = True
55:     End If


60:     bLoggedIn = False

        'in any case these variables must be the same whether get web with https or not

65:     iThreadSleep = 1000 * Val(frmSettings.txtWebDelay.Text)
70:     dTimeOutInSecs = Val(frmSettings.txtTimeOut.Text)
        'overwrite default with ref parameter
75:     If IsNothing(pTimeOutInSecs) = False Then
80:         dTimeOutInSecs = Val(pTimeOutInSecs)
85:     Else

90:     End If

95:     CommonWeb.RegPage = ""
100:    CommonWeb.HTMLPage = ""

        'In some setups the user can use %ordertable% in place of the
        '     actual order table name.  It will be replaced here
105:    pTheURL = Replace(Replace(Replace(pTheURL, "%ordertable%", DBTabNameOrders), "%qbimportedflag%", DBNameQBImportedFlag), "%ordersidname%", DBNameOrderID)

110:    GetWebRetry = 0
111:    With WB
130:        i = 1
            ' Collapses each HTML-escaped "&amp;" to "&": for "a=1&amp;b=2", i=4, Left keeps
            ' "a=1&" and Mid from 9 adds "b=2", giving "a=1&b=2".
            Do While i > 0
135:            i = InStr(pTheURL, "&amp;")
140:            If i > 0 Then
145:                pTheURL = VB.Left(pTheURL, i) & Mid(pTheURL, i + 5)
150:            End If
155:        Loop
165:        CommonM.fnDebug("GetWeb url=" & pTheURL & ", retry=" & GetWebRetry)
168:        lblMsg.Text = "Going to Interface For ID=" & sFromID & ", Page=" & iMoreCnt
169:        Me.Refresh()
170:        sSenderTxt = ""
180:        If Not UCase(VB.Left(pTheURL, 4)) = "HTTP" Then
185:            sSenderTxt = "http://"
187:        End If
188:        sFName = sSenderTxt & pTheURL

196:        Dim bWBVisible = WB.Visible

197:        Dim bMeVisible = Me.Visible
198:        Me.Visible = True
199:        WB.Visible = True
200:        If .Document IsNot Nothing Then
                ' Empties the old body first so the exit-string scan and the captures below can't
                ' match text left over from the previous page.
                If .Document.DomDocument IsNot Nothing Then
203:                If .Document.DomDocument.Body IsNot Nothing Then
204:                    If .Document.DomDocument.Body IsNot Nothing Then
206:                        .Document.DomDocument.Body.innerhtml = ""
207:                        .Document.DomDocument.Body.innertext = ""
208:                    End If
209:                End If
210:            End If
211:        End If

212:        If bStop Then
213:            bStop = False

214:            lblMsg.Text = "Download Stopped by User "
215:            pOutReason = lblMsg.Text
216:            frmMain.lblMsg.Text = lblMsg.Text
217:            retB = -2
218:            Return Int(False)
219:        End If
220:        Dim objDataOut As Byte() = System.Text.Encoding.ASCII.GetBytes(pPostDataNotCvt)
            If objDataOut.Length > 0 Then
                .Navigate(New Uri(sFName), "", objDataOut, "Content-Type: application/x-www-form-urlencoded" & vbCrLf)
            Else
222:            .Navigate(New Uri(sFName))
            End If
            ' Navigate returns before the page loads, so the wait happens in the polling loop that
            ' follows.
            CommonM.fnDebug("Get Web - Back from Navigate " & sFName)

230:        dStartTimer = Microsoft.VisualBasic.Timer
240:        CommonM.fnDebug("Get Web - Going into Navigate Ready loop, timeout=" & frmSettings.txtWebDelay.Text & ", sleepTimer=" & iThreadSleep)

245:        GoTo NavLoopcon
' Each pass pumps messages so the browser can load and a Stop click can set bStop, then sleeps,
' shows status, checks the timeout and scans for exit strings before retesting ReadyState.
navLoop:
252:        Application.DoEvents()
253:        If bStop Then
255:            bStop = False

256:            lblMsg.Text = "Stopped"
257:            CommonM.fnDebug("Download STOPPED")
258:            pOutReason = lblMsg.Text
260:            retB = -2
261:            Return Int(False)
263:        End If
264:        If iThreadSleep > 0 Then
265:            Sleep(iThreadSleep)
266:        End If

270:        If .Document IsNot Nothing Then
                ' A missing DomDocument is only reported on the label and the loop keeps polling
                ' until the timeout.
                If .Document.DomDocument Is Nothing Then
300:                CommonM.fnDebug("Get Web retry it, document.DomDocument is nothing, status =" & CStr(.ReadyState))
301:                lblMsg.Text = "Document was nothing, Time=" & timeDiffInSecs & ", status=" & CStr(.ReadyState)
302:                lblMsg.Refresh()
303:            Else
304:                CommonWeb.Obj = .Document.DomDocument
305:                lblMsg.Text = "Time=" & timeDiffInSecs & ", status=" & .ReadyState & ", page=" & iMoreCnt
306:                lblMsg.Refresh()
420:                Me.Refresh()
                End If
307:        Else
308:            CommonM.fnDebug("Get Web retry it, document is nothing, status =" & CStr(.ReadyState))
310:            lblMsg.Text = "Document was nothing, Time=" & timeDiffInSecs & ", status=" & CStr(.ReadyState)
311:            lblMsg.Refresh()
312:        End If

317:        dEndTimer = Microsoft.VisualBasic.Timer
320:        timeDiffInSecs = dEndTimer - dStartTimer
        If timeDiffInSecs < 0 Then timeDiffInSecs = timeDiffInSecs + 86400


325:        CommonM.fnDebug("Get Web - Navigate loop status =" & .ReadyState)
327:        If timeDiffInSecs > dTimeOutInSecs Then
                ' On timeout both captured pages are left empty and control jumps to Out with
                ' retGetWeb still 0. With a timeout of 0 (Val of an empty setting), the first pass
                ' that measures any elapsed time ends the wait.
                bWBVisible = WB.Visible
                CommonWeb.RegPage = ""
                CommonWeb.HTMLPage = ""
                Msg = "Time out attempting to download "
                pOutReason = Msg
                CommonM.fnDebug(Msg)
                If pReportErr = True Then
                    ' Reported only when the caller asked for error reports. The reason is
                    ' returned through pOutReason either way.
                    ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
                End If
                ' Under MyTesting the browser fills the primary screen and Stop breaks into the
                ' debugger so the stuck page can be inspected.
                If MyTesting Then
                    WB.Top = 0
                    WB.Left = 0
                    WB.Height = Screen.PrimaryScreen.Bounds.Height
                    WB.Width = Screen.PrimaryScreen.Bounds.Width
                    WB.Visible = True
                    Me.Visible = bMeVisible
                    Stop
                End If
328:            GoTo Out
329:        End If
332:        If Not IsNothing(pExitStrAR) Then
335:            If .Document IsNot Nothing Then
                ' Exit strings match case-insensitively as substrings of the body text, and empty
                ' entries are skipped. For example, {"", "Order Total"} matches a body holding
                ' "ORDER TOTAL:". The first hit ends the wait even if ReadyState is not yet
                ' Complete.
                If .Document.DomDocument IsNot Nothing Then
338:                If .Document.DomDocument.Body IsNot Nothing Then

341:                    sTMP = UCase(.Document.DomDocument.Body.innertext)
368:                    If sTMP <> "" Then
370:                        For i = 0 To UBound(pExitStrAR)
375:                            sSearchStr = UCase(pExitStrAR(i))

380:                            If sSearchStr <> "" And InStr(sTMP, sSearchStr) > 0 Then
382:                                GoTo FinWB
384:                            End If
387:                        Next i
390:                    End If
393:                End If
394:            End If
395:            End If
396:        End If
' The first entry jumps here directly, so an already complete page skips the sleep and goes
' straight to capture.
NavLoopcon:
398:        If .ReadyState <> WebBrowserReadyState.Complete Then
400:            GoTo navLoop
410:        End If
' Stops any further loading, then switches to the handler that retries on error 91. Document
' access from here to the next handler change can fail while the page is still settling.
FinWB:
416:        Me.Refresh()
418:        .Stop()
419:        CommonM.fnDebug("Get Web Out of Navigate Loop Timer=" & dStartTimer - Microsoft.VisualBasic.Timer)
428:        On Error GoTo getWebErrorHandler
430:        If .Document.DomDocument Is Nothing Then
435:            Msg = "Get Web Document is nothing"
440:            pOutReason = Msg
445:            If pReportErr = True Then
446:                ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
450:            End If
455:            Exit Function
460:        End If
465:        If .Document.DomDocument.Body Is Nothing Then
470:            Msg = "Get Web Document body is nothing"
475:            pOutReason = Msg
480:            If pReportErr = True Then
481:                ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
485:            End If
490:            Exit Function

491:        End If

492:        retGetWeb = Int(False)

495:        CommonWeb.HTMLPage = .Document.DomDocument.Body.innerhtml

496:        frmSpecial.txtTab.Text = Trim(frmSpecial.txtTab.Text)
497:        CommonWeb.RegPage = Replace(.Document.DomDocument.Body.innertext, Chr(9), frmSpecial.txtTab.Text)

            'chr 160 was a problem if used spaces instead
498:        CommonWeb.RegPage = Replace(CommonWeb.RegPage, Chr(160), " ")

499:        If (frmSpecial.chkRepSpecChars.Checked = True Or frmSpecial.chkRepAllSpecChars.Checked = True) Then
500:            CommonWeb.RegPage = SpecialCharReplacmentsM.ReplaceSpecChars2Norm(CommonWeb.RegPage, frmSpecial.chkRepAllSpecChars.Checked, frmSpecial.txtRepAllSpecChars.Text, "")
501:        End If
520:        If (Len(frmSpecial.txtLoginNonHtmlID.Text) > 0 And InStr(UCase(CommonWeb.HTMLPage), UCase(frmSpecial.txtLoginNonHtmlID.Text)) > 0) Or
                (frmSpecial.txtLoginHtmlID.Text <> "" And (InStr(UCase(CommonWeb.HTMLPage), UCase(frmSpecial.txtLoginHtmlID.Text)) > 0 Or InStr(UCase(CommonWeb.HTMLPage), "<INPUT") > 0)) Then
525:            WB.Top = 0
527:            WB.Width = VB6.TwipsToPixelsX(11000)
529:            WB.Height = VB6.TwipsToPixelsY(11000)
530:            retGetWeb = 202
540:            bLoggedIn = True
562:            Return 202
610:        End If
            ' The retry handler covers only the document checks and captures above. Later errors
            ' go to the general handler.
            On Error GoTo GetWebErrHandler2

1800:       retGetWeb = Int(True)
1802:       frmSpecial.txtDescCrLf.Text = Trim(frmSpecial.txtDescCrLf.Text)
9900:       lblMsg.Text = frmMain.lblMsg.Text & " " & lblMsg.Text
' Reached by timeout or by normal completion. Early returns for stop, login and missing document
' skip this log.
Out:
            CommonM.fnDebug("Get Web Exit " & VB.Left(CommonWeb.RegPage, 300))

9999:       Return retGetWeb

' Error 91 counts a retry and resumes polling at navLoop. For example, with a retries setting of
' "3" the fourth error 91 gives up and returns 0. Any other error turns handling off and re-runs
' the failing statement, so a repeat error goes to the caller.
getWebErrorHandler:
10000:      Ern = Err.Number
10005:      Erd = Err.Description
10010:      Msg = "Get Web Err=" & Ern & " " & Erd

10011:      CommonM.fnDebug(Msg)

10025:      If Err.Number = 91 Then
10030:          GetWebRetry = GetWebRetry + 1
10035:          lblMsg.Text = "err=" & Ern & " " & Erd & ", retries=" & GetWebRetry & ", status=" & .ReadyState
10040:          lblMsg.Refresh()
10045:          pOutReason = lblMsg.Text

10050:          If GetWebRetry > Val(frmSettings.txtRetries.Text) Then
10055:              Msg = "Unable to complete download - max retries"
10060:              CommonM.fnDebug(Msg)
10065:              ErrorLogHandling.DoErrorsNoReturn(Msg, "INFO" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
10070:              If MyTesting Then
10075:                  WB.Top = 0
10080:                  WB.Left = 0
10085:                  WB.Height = Screen.PrimaryScreen.Bounds.Height
10090:                  WB.Width = Screen.PrimaryScreen.Bounds.Width
10095:                  WB.Visible = True
10100:                  If Not bClipBoardDisabled Then
10105:                      My.Computer.Clipboard.Clear()
10110:                      My.Computer.Clipboard.SetText(Me.lblURL.Text)
10115:                  End If
10120:                  Stop
10125:              End If
10130:              Exit Function
10135:          End If
10140:          Resume navLoop
10145:      Else
10150:          On Error GoTo 0
10155:          Resume
10160:      End If
        End With
' Handles errors outside the retry window. Under MyTesting it breaks and re-runs the failing
' statement; otherwise it logs, sets pOutReason and returns 0.
GetWebErrHandler2:
10174:  Ern = Err.Number
10175:  Erd = Err.Description
10180:  Msg = "Get Web ErrX=" & Ern & " " & Erd

10185:  If MyTesting Then
10187:      Stop
10191:      retB = 2
10195:      Resume
10197:  End If

50020:  pOutReason = Msg
50025:  ErrorLogHandling.DoErrorsNoReturn(Msg, "ERROR" & vbTab & vbTab & vbTab & vbTab & Msg, "Click YES to continue, NO to terminate", MsgBoxStyle.YesNo, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
50030:  Exit Function


    End Function

    ''' <summary>
    ''' Only delegates, so the same download-and-import run can be started from code through
    ''' DocmdGoAndImport.
    ''' </summary>
    Private Sub cmdGoAndImport_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdGoAndImport.Click
        DocmdGoAndImport()
    End Sub
    ''' <summary>
    ''' Resets the stop flag and result, hides the browser behind the tab control and disables the
    ''' form's controls before running WebDownloadDoGo. Success closes the form and returns True.
    ''' Failure shows and reports pOutReason and returns False. Either way the controls are
    ''' re-enabled and the main status goes back to Idle.
    ''' </summary>
    Private Function DocmdGoAndImport(Optional ByRef pOutReason As String = "") As Boolean
        pOutReason = 0
        retB = 0
        bStop = False
        CommonM.fnDebug("Web Download - cmd Go and Imported Clicked")
        ssTabWebs.Visible = True
        WB.Visible = False
        SetCtls(False)

        If WebDownloadDoGo(pOutReason) Then
            cmdClose_Click(cmdClose, New EventArgs())
            DocmdGoAndImport = True
        Else
            lblMsg.Text = pOutReason
            FormMain.lblMsg.Text = lblMsg.Text
            lblMsg.Refresh()
            FormStores.lblMsg.Refresh()
            ' For the settlement cart profile checked here, a "no report" reason is only written
            ' to the log as INFO instead of prompting, since the report may be generated later.
            If pOutReason <> "" AndAlso CartProfile = "AmazonSettlement" AndAlso pOutReason.ToLower.Contains("no report") Then 'in this case not generated is not an error, might cone later
                ErrorLogHandling.WriteLog("INFO" & vbTab & vbTab & vbTab & vbTab & pOutReason, False, "", "", "", "", "", "")
            Else
                ' Unlike GetWeb's prompts, this one adds Cancel so the user can stop the whole
                ' run.
                ErrorLogHandling.DoErrorsNoReturnCancelStop(pOutReason, "ERROR" & vbTab & vbTab & vbTab & vbTab & pOutReason, "Click YES to continue, NO to terminate, Cancel to STOP ", MsgBoxStyle.YesNoCancel, MsgBoxResult.No, False, False, True, MsgBoxResult.Ok, True, Nothing)
            End If
        End If

        ' Runs on both outcomes so a failed run still leaves the form usable.
        SetCtls(True)
        FormMain.lblStatusActivity.Text = "Idle"
        FormMain.fraStatus.Refresh()


    End Function
End Class
