Partial Friend Class frmMain
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Flips on each call of chks_CheckStateChanged, and only the call that finds it False runs the
    ''' edition check, so every second change event is skipped.
    ''' </summary>
    Private co As Boolean

    ''' <summary>
    ''' Returns True only when no early exit is taken and no stop was requested. A supplied pDt
    ''' replaces only the start time shown in messages, while LastPollTime always gets the real
    ''' clock time. pOutReason is only written to the debug log.
    ''' </summary>
    Public Function PollItNow(Optional ByRef pDt As Object = Nothing, Optional ByRef pOutReason As String = "") As Boolean
        Dim thisTextBox As System.Windows.Forms.RadioButton
        Dim ndx As Short
        Dim ndx7 As Short
        Dim FieldNdx As Short
        Dim FieldVariable As Short
        Dim RecNdx As Short
        Dim StartCounterDt As Date

        PollItNow = False
        fnDebug("Poll It now Entry ")
        ' Lets a pending stop click set bStop before any work starts.
        System.Windows.Forms.Application.DoEvents()

        ' A stop request is used up here. The method returns False but still passes through the
        ' common exit, which clears DoingPollNowBol and closes the database.
        If bStop Then
            bStop = False
            GoTo ReturnNow
        End If

        DoingPollNowBol = True
        ' Nothing in this method turns the timer back on.
        Timer1.Enabled = False

        ' A housekeeping failure aborts only when retB is 2; any other failure lets the poll go
        ' on.
        If GeneralHouseKeeper() = False Then
            If retB = 2 Then GoTo lServerErr
        End If

        StartCounterDt = Today & " " & TimeOfDay
        LastPollTime = StartCounterDt

        ' Stage "1" is run before the work and stage "2" after it, so the two calls bracket the
        ' cycle.
        PollingReCalc("1")

        If Not IsNothing(pDt) Then
            StartCounterDt = pDt
        End If

        lblMsg.Text = "Starting Polling at " & StartCounterDt
        lblMsg.Refresh()
        fnDebug(lblMsg.Text)
        NotifyIcon1.ShowBalloonTip(2000, "VelmeLor", lblMsg.Text, ToolTipIcon.Info)

        ' Remembers which stop-on option was checked before frmWebRemote's choice is copied over,
        ' so it can be restored near the end. If none is checked, thisTextBox stays Nothing and
        ' nothing is restored.
        If optStopOnAll.Checked = True Then
            thisTextBox = optStopOnAll
        ElseIf optStopOnError.Checked = True Then
            thisTextBox = optStopOnError
        ElseIf optStopOnWarning.Checked = True Then
            thisTextBox = optStopOnWarning
        ElseIf optStopOnNone.Checked = True Then
            thisTextBox = optStopOnNone
        End If
        ' For this cycle, this form's stop-on option is set to match frmWebRemote, tested in the
        ' order None, Error, Warning, All.
        With frmWebRemote
            If .optStopOnNone.Checked = True Then
                optStopOnNone.Checked = True
            ElseIf .optStopOnError.Checked = True Then
                optStopOnError.Checked = True
            ElseIf .optStopOnWarning.Checked = True Then
                optStopOnWarning.Checked = True
            ElseIf .optStopOnAll.Checked = True Then
                optStopOnAll.Checked = True
            End If
        End With

        CheckDesignerStud("Poll It Now init ")
        ' Without an open point-of-sale connection, no download, upload or linker runs, and the
        ' method returns False.
        If QBPOSOpen() = False Then
            lblMsg.Text = "Could not open QuickBooks Point Of Sale® polling skipped"
            fnDebug("Poll it now " & lblMsg.Text)
            GoTo lServerErr
        End If

        ThisStoreNdx = ThisStoreNdx
        ' A download failure goes on to the upload unless retB is 2.
        If DoCmdAllDownloads() = False Then
            'pollitnow did a down but no up
            fnDebug("Poll It Now Do Cmd All Downloads failed ")
            If retB = 2 Then GoTo lServerErr
        End If

        CheckDesignerStud("Poll it Now After Downloads ")

        'Now do uploads
        B = frmWebUpload.chkUploadAutoActive.Checked
        ' Forcing upload-by-dates makes every automatic upload use date mode, whatever the user
        ' chose last.
        If frmWebUpload.chkUploadAutoActive.Checked Then
            frmWebUpload.optUpLoadByDates.Checked = True
            fnDebug("Poll It upload")
            lblMsg.Text = "Poll It upload"
            lblMsg.Refresh()
            NotifyIcon1.ShowBalloonTip(2000, "VelmeLor", lblMsg.Text, ToolTipIcon.Info)
            FormMain.lblStatusActivity.Text = "Upload"
            FormMain.fraStatus.Refresh()
            If FormWebUpload.DoUpload(False, 0, -3, -3) = False Then
                If retB = 2 Then GoTo lServerErr
            End If
        End If

        Dim thisTag As String = FormWebUpload.chkUpdateAutoActiveItems(ThisStoreNdx).Tag
        fnDebug("Poll It Now Closing QB")
        ' The connection stays open when polling is set in seconds, or every 10 minutes or less,
        ' to save reopening time. Longer intervals close it.
        If FormWebRemote.chkPollTimeSecs.Checked Then
            'save time
            ndx = ndx
        ElseIf Val(frmWebRemote.txtPollTimeMins.Text) <= 10 Then
            'save time
        Else
            QBPOSClose("")
            ' QBClearAll runs only when both file names are non-empty and differ. For example, "A"
            ' against "B" clears, while "" against "B" does not.
            If QBCompFile = "" Then
                'save time
            ElseIf QBCompFile = QBCompanyFileNameCurr Then
                'save time
            ElseIf QBCompanyFileNameCurr = "" Then
                'save time
            Else
                fnDebug("Poll It Now QB Clear " & QBCompFile & "/" & QBCompanyFileNameCurr)
                QBClearAll()
            End If
        End If

        ' The linker needs its auto box checked and thisPV at least 8, so an edition level of 7
        ' skips it.
        If frmChannelAdvisorLinker.chkUploadAutoActive.Checked = True AndAlso thisPV >= 8 Then
            lblMsg.Text = "Starting Channel Advisor Linker "
            lblMsg.Refresh()
            fnDebug(lblMsg.Text)
            NotifyIcon1.ShowBalloonTip(2000, "VelmeLor", lblMsg.Text, ToolTipIcon.Info)
            If frmChannelAdvisorLinker.DoAllCmdUploads() = False Then
                fnDebug("frm Channel AdvsiorLinker DoAll CmdUploads failed ")
                If retB = 2 Then GoTo lServerErr
            End If
        End If


        CheckDesignerStud("Poll it Now before PollingReCalc 2 ")
        PollingReCalc("2")

        ' Puts back the stop-on option the user had before this cycle.
        If thisTextBox Is Nothing Then
        Else
            thisTextBox.Checked = True
        End If
        ' The minutes to go use thousands separators, so 1500 shows as "1,500".
        lblMsg.Text = "Next Poll=" & NextPollTime & " now=" & StartCounterDt & ", mins to go=" & Compatibility.VB6.Support.Format(lngPollIntervalToGoMins, "#,##0")
        fnDebug(lblMsg.Text)
        _lblStatus_5.Text = frmWebRemote.txtPollTimeMins.Text
        _lblStatus_6.Text = NextPollTime
        System.Windows.Forms.Application.DoEvents()
        ' A stop requested during the cycle makes the method return False with retB set to 2, even
        ' though every stage ran.
        If bStop Then
            bStop = False
            retB = 2
            GoTo pollitNowReturnNOW
        End If

        PollItNow = True
        FormMain.lblStatusActivity.Text = "Waiting on Poll"
        FormMain.fraStatus.Refresh()

' All exits meet here, so every path clears DoingPollNowBol and runs DBClose with errors ignored.
lServerErr:
pollitNowReturnNOW:
ReturnNow:
        fnDebug("Poll It now Exit " & PollItNow & " " & pOutReason)
        DoingPollNowBol = False
        On Error Resume Next 'init
        DBClose()
    End Function


    ''' <summary>
    ''' Syncs ThisStoreNdx and ThisInterfaceNdx from the store combo on FormStores before
    ''' CheckTxtPattern. When nothing is selected, the current indices are kept.
    ''' </summary>
    Private Sub txtPattern_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs) Handles txtPattern.TextChanged
        Dim ndx As Short
        Dim FieldVariable As Short
        Dim RecNdx As Short
        Dim DisplayValue As String

        Dim cTable As String
        Dim cCriteria As String
        Dim cEmptyTable As String
        Const ROUTINENAME As String = "chkAuto_Click"
        On Error Resume Next 'init
        txtPattern.Text = Trim(txtPattern.Text)

        cEmptyTable = ""

        ' Nothing runs during startup until MainComplete is set.
        If MainComplete = False Then Exit Sub
        If FormStores.cboStoreCurrent.SelectedIndex > -1 Then
            ThisStoreNdx = FormStores.cboStoreCurrent.SelectedIndex
            ThisInterfaceNdx = GetInterfaceNdx("", -3, cEmptyTable)
        End If

        CheckTxtPattern()
    End Sub
    Private Sub txtPattern_Validating(eventSender As System.Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtPattern.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim ndx As Short
        Dim RecNdx As Short
        Dim cTable As String
        Dim cCriteria As String
        Dim cAnd As String
        Dim cField As String
        Dim cNewValue As String
        Dim cWhere As String
        Dim cComma As String
        Dim cValue As String
        Dim cWhereAnd As String
        Dim cEmptyTable As String
        Const ROUTINENAME As String = "txtPattern_Validating"


        cEmptyTable = ""

        txtPattern.Text = Trim(txtPattern.Text)
        If MainComplete = False Then Exit Sub

        ' A pattern with no dot, such as "orders*", is logged as invalid and skips
        ' CheckTxtPattern. "orders*.csv" passes.
        ndx = InStr(txtPattern.Text, ".") 'the file extension
        If ndx = 0 Then
            Msg = "invalid pattern"
            Cancel = True
            eventArgs.Cancel = Cancel
            fnDebug(Msg)
            Exit Sub
        End If

        CheckTxtPattern()
    End Sub
    ''' <summary>
    ''' GetCTLIndex maps the sender to its position in chks. GetPVLevel returns the edition level a
    ''' feature needs and fills cCriteria with that edition's name for the message.
    ''' </summary>
    Private Sub chks_CheckStateChanged(eventSender As System.Object, eventArgs As System.EventArgs)
        Dim index As Short = GetCTLIndex(eventSender)
        Dim ndx As Short
        Dim lvl As Short
        Dim FieldVariable As Short
        Dim DisplayValue As String
        Dim cCriteria As String
        Dim thisValue As String

        If MainComplete = False Then Exit Sub
        If co Then
            co = False
        Else
            co = True
            DisplayValue = chks(index).Tag

            ndx = InStr(thisValue, "\")
            If ndx > 0 Then thisValue = Trim(Mid(DisplayValue, ndx + 1))
            ndx = GetPVLevel(chks(index), cCriteria)
            ' For example, a needed level of 8 with thisPV 7 shows the message and unchecks the
            ' box. The uncheck's own change event finds co True and skips the check.
            If ndx > thisPV Then
                MyMsgBox("This feature is supported at the " & cCriteria & " version or better")
                If chks(index).Checked Then
                    chks(index).Checked = False
                Else
                    'leave it off
                End If
            Else
                'it is ok
            End If
        End If

    End Sub

    ''' <summary>
    ''' Prefers the product-named PDF and falls back to the generic name. The "not available"
    ''' message shows the fallback path. ShellExecute opens the file with the default viewer, using
    ''' LorveTorPath as the working folder.
    ''' </summary>
    Public Sub mnuSeeReadMe_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSeeReadMe.Click
        Dim s As String

        s = ProdPath & "VelmeLorReadMe.pdf"
        If My.Computer.FileSystem.FileExists(s) = False Then
            s = ProdPath & "ReadMe.pdf"
            If My.Computer.FileSystem.FileExists(s) = False Then
                MyMsgBox(s & " not available.")
                Exit Sub
            End If
        End If

        retB = ShellExecute(0, vbNullString, s, vbNullString, LorveTorPath, 1)
    End Sub
    ''' <summary>
    ''' Same lookup order as the read-me: the product-named operations guide first, then the generic
    ''' name.
    ''' </summary>
    Public Sub mnuSeeDoc_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSeeDoc.Click
        Dim s As String

        s = ProdPath & "VelmeLorOperations.pdf"
        If My.Computer.FileSystem.FileExists(s) = False Then
            s = ProdPath & "Operations.pdf"
            If My.Computer.FileSystem.FileExists(s) = False Then
                MyMsgBox(s & " not available.")
                Exit Sub
            End If
        End If
        retB = ShellExecute(0, vbNullString, s, vbNullString, LorveTorPath, 1)
    End Sub
    Public Sub mnuSpecialInternal_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuSpecialInternal.Click
        frmSpecial.Show()
    End Sub
    ''' <summary>
    ''' The position of the clicked item in the menu array selects which view DoMnuViews shows.
    ''' </summary>
    Public Sub mnuViews_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuViews.Click
        Dim Index As Short = mnuViews.GetIndex(eventSender)
        DoMnuViews(Index)
    End Sub
    ''' <summary>
    ''' The comma check reports the problem but keeps going. The duplicate check ignores case, blank
    ''' rows and this row, so "Shop" and "SHOP" conflict.
    ''' </summary>
    Private Sub txtStoreName_Validating(eventSender As System.Object, eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim index As Short = GetCTLIndex(eventSender)
        Dim ndx As Short
        Dim RecNdx As Short
        Dim cTable As String
        Dim cCriteria As String
        Dim cAnd As String
        Dim cField As String
        Dim cNewValue As String
        Dim cWhere As String
        Dim cComma As String
        Dim cValue As String
        Dim cWhereAnd As String
        Dim thisName As String
        Dim thatName As String
        Dim cEmptyTable As String
        Const ROUTINENAME As String = "txtInterfaceName_Val"
        On Error GoTo ErrorHandler


        cEmptyTable = ""

        If MainComplete = False Then
            Exit Sub
        End If
        If txtStoreName(index).Text <> "" Then
            If txtStoreName(index).Text.Contains(",") Then
                lblMsg.Text = "Invalid character (comma) in name " & txtStoreName(index).Text
                MsgBox(lblMsg.Text)
                eventArgs.Cancel = True
            End If
        End If
        thatName = UCase(txtStoreName(index).Text)
        If thatName = "" Then

        Else
            For ndx = 0 To txtStoreName.Count - 1
                thisName = UCase(txtStoreName(ndx).Text)
                If thisName = "" Then
                    'skip
                ElseIf ndx = index Then
                    'me but if useing database then could be a change, not a delete then add
                Else
                    If thisName = thatName Then
                        MsgBox("Name " & txtStoreName(index).Text & " already used")
                        Cancel = True
                        eventArgs.Cancel = Cancel
                        Exit Sub
                    End If
                End If
            Next
            ' An index past the end of the combo means a new store row, so there are no old files
            ' to list.
            If index > cboStoreCurrent.Items.Count - 1 Then 'is new
            Else
                ' When an existing store is renamed, lists files in ProdPath whose names start
                ' with the currently selected store name, because those may carry the old name.
                If Compatibility.VB6.Support.GetItemString(cboStoreCurrent, index) <> txtStoreName(index).Text Then
                    If txtStoreName(index).Text <> "" Then
                        If cboStoreCurrent.Text <> "" Then
                            filFind.Pattern = cboStoreCurrent.Text & "*"
                            filFind.Path = ProdPath
                            filFind.Refresh()
                            If filFind.Items.Count > 0 Then
                                Msg = ""
                                For ndx = 0 To filFind.Items.Count - 1
                                    Msg = Msg & filFind.Items.Item(ndx) & vbNewLine
                                    ' The loop exits after index 26, so at most 27 names are
                                    ' listed before "More ....".
                                    If ndx > 25 Then
                                        Msg = Msg & vbNewLine & "More ...."
                                        Exit For
                                    End If
                                Next
                                If Msg <> "" Then
                                    Msg = "The following files might need to be renamed to " & txtStoreName(index).Text & vbNewLine & vbNewLine & Msg
                                    retB = MsgBox(Msg)
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' Makes this row the current store and rebuilds the captions and the combo. Errors from
        ' selecting the index are ignored.
        ThisStoreNdx = index
        DoTabCaptions(-3)
        FillStoreCurrent()
        On Error Resume Next 'init
        cboStoreCurrent.SelectedIndex = index
        Exit Sub

' The error is logged. Under MyTesting the code breaks into the debugger, and Resume retries the
' failing line.
ErrorHandler:
        ERN = Err.Number
        ERD = Err.Description
        Msg = "txt Interface name val Err=" & ERN & " " & ERD

        If MyTesting Then
            Stop
            Resume
        End If
        fnDebug(Msg)
    End Sub

    ''' <summary>
    ''' The prefix is cleared whenever ValidateCtls rejects its row.
    ''' </summary>
    Private Sub txtTrnsNoPrefix_TextChanged(eventSender As System.Object, eventArgs As System.EventArgs)
        Dim index As Short = GetCTLIndex(eventSender)
        If ValidateCtls(index, B) = False Then
            txtTrnsNoPrefix(index).Text = ""
        End If
    End Sub
    Private Sub txtTrnsNoPrefix_Validating(eventSender As System.Object, eventArgs As System.ComponentModel.CancelEventArgs)
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim index As Short = GetCTLIndex(eventSender)

        If ValidateCtls(index, Cancel) = False Then Cancel = True
    End Sub
    ''' <summary>
    ''' Rejects only when all of these hold: a row above 0, thisPV below 7, not the sample company,
    ''' not testing, and MainComplete False. For example, row 1 with thisPV 6 shows the one-store
    ''' message and sets pOutCancel.
    ''' </summary>
    Private Function ValidateCtls(ByRef Index As Short, ByRef pOutCancel As Boolean) As Boolean
        If Index > 0 AndAlso thisPV < 7 AndAlso IsSampleCompany = False AndAlso MyTesting = False AndAlso MainComplete = False Then
            MyMsgBox("This edition only supports 1 cart / store")
            pOutCancel = True
            Exit Function
        End If

        Return True
    End Function
    ''' <summary>
    ''' Loads the advanced store form and shows it modally, but only when it is not already visible.
    ''' </summary>
    Private Sub cmdStoreAdvanced_Click()
        If frmStoresAdvanced.Visible = True Then
        Else
            frmStoresAdvanced.Logical_Form_Load()
            frmStoresAdvanced.ShowDialog()
        End If
    End Sub
    Private Sub cmdControl_Click()
        frmSQLControl.Show()
    End Sub

    ''' <summary>
    ''' Timer1 first hands the start-up over once the form shows (frmMain_Load names this form in
    ''' TimerFunctionReturn); after that it drives polling: while PollingIsOn, a tick at or past
    ''' NextPollTime runs PollItNow, which turns the timer off, so it is turned back on here.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        If TimerFunctionReturn = Me.Name Then
            TimerFunctionReturn = ""
            Call frmMain_logical_Form("")
        ElseIf PollingIsOn AndAlso Not DoingPollNowBol AndAlso Now >= NextPollTime Then
            Call PollItNow()
            Timer1.Enabled = PollingIsOn
        End If
    End Sub

    ''' <summary>
    ''' Sets the polling interval from frmWebRemote's minutes, or seconds when "Seconds Not Minutes"
    ''' is checked (at least 1), and the next poll time from the start of the last poll
    ''' (LastPollTime), or from its end when "From END of LAST Poll" is chosen; pStage "1" is before
    ''' the poll's work and "2" after it. The timer ticks at least as often as the interval.
    ''' </summary>
    Public Sub PollingReCalc(ByVal pStage As String)
        Dim Unit As DateInterval = If(frmWebRemote.chkPollTimeSecs.Checked, DateInterval.Second, DateInterval.Minute)
        lngPollIntervalMins = Val(frmWebRemote.txtPollTimeMins.Text)
        If lngPollIntervalMins < 1 Then lngPollIntervalMins = 1
        lngPollIntervalMS = lngPollIntervalMins * If(Unit = DateInterval.Second, 1000, 60000)
        Timer1.Interval = Math.Min(CInt(TimerSave), lngPollIntervalMS)
        NextPollTime = DateAdd(Unit, lngPollIntervalMins, If(pStage = "2" AndAlso frmWebRemote.optPollMethTimeFromLast.Checked, Now, LastPollTime))
        lngPollIntervalToGoMins = Math.Max(0, DateDiff(DateInterval.Minute, Now, NextPollTime))
        lngPollIntervalToGoMS = lngPollIntervalToGoMins * 60000
        fnDebug("Polling ReCalc " & pStage & " next=" & NextPollTime & " mins=" & lngPollIntervalMins)
    End Sub

    ''' <summary>
    ''' Ends polling: the timer stops and Start Polling is offered again.
    ''' </summary>
    Public Function PollingStop() As Boolean
        PollingIsOn = False
        Timer1.Enabled = False
        mnuPollingStart.Enabled = True
        mnuPollingStop.Enabled = False
        Return True
    End Function

    ''' <summary>
    ''' Starts polling the way frmWebRemote's Enabled box does (edition 7 or better, after
    ''' start-up): the first poll runs on the next tick, then every interval until stopped.
    ''' </summary>
    Private Sub mnuPollingStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPollingStart.Click
        If thisPV < 7 OrElse Not MainComplete Then Exit Sub
        PollingIsOn = True
        NextPollTime = Now
        mnuPollingStart.Enabled = False
        mnuPollingStop.Enabled = True
        lblMsg.Text = "Polling Started"
        Timer1.Enabled = True
    End Sub

    Private Sub mnuPollingStop_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuPollingStop.Click
        PollingStop()
        lblMsg.Text = "Polling Stopped"
    End Sub
End Class
