Imports VB = Microsoft.VisualBasic

''' <summary>
''' Settings form that is built once and then shown and hidden again and again, so its controls keep
''' their values between visits.
''' </summary>
Friend Class frmSettingsBase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set once the ini values have been loaded into the controls, so that later calls never reload
    ''' them over the user's edits.
    ''' </summary>
    Private iniRead As Boolean

    ''' <summary>
    ''' Closing by the user is cancelled and the form is only hidden. The instance and its control
    ''' values survive for the next time it is shown.
    ''' </summary>
    Private Sub frmSettingsBase_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmSettingsBase_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Static locals belong to this instance, so only the first Load event hides the form.
        ' Later Load events exit at once.
        Static doneOne As Boolean
        If Not doneOne Then
            doneOne = True
        Else
            Exit Sub
        End If
        Me.Hide()
        Me.Visible = False
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The actual setup step, which callers run themselves instead of relying on Load. The static
    ''' guard below makes every call after the first return True without doing any work.
    ''' </summary>
    Public Function Logical_Form_Load() As Boolean
        Dim i As Short
        Static doneOne As Boolean
        If Not doneOne Then
            doneOne = True
        Else
            Logical_Form_Load = True
            Exit Function
        End If
        Me.Hide()

        SSTab1.SelectedIndex = 0

        ' Outside testing, any tab whose caption begins with "Tab " is set not visible.
        If Not MyTesting Then
            For i = 0 To SSTab1.TabPages.Count - 1
                If VB.Left(SSTab1.TabPages(i).Text, 4) = "Tab " Then SSTab1.TabPages(i).Visible = False
            Next i
        End If

        lblCopyRight.Text = My.Application.Info.Copyright
        lblMsg.Text = ""

        TestStr = txtTest.Text

        ' The control collection is built before ReadIni fills the controls from the ini file.
        ' chkINIRead is then ticked to record that the read happened.
        If Not iniRead Then
            CreateCtlCollection(Me, -3)
            ReadIni(Me, True, True, Nothing, "") : chkINIRead.Checked = True
            iniRead = True
        End If
        ' B2 and TestStr are shared values copied from controls. The copies made after ReadIni
        ' hold the loaded values rather than the designer defaults.
        B2 = chkBypassItemQuery.Checked
        TestStr = txtTest.Text
        dtpCacheTransDaysBack.Value = Date.FromOADate(Today.ToOADate - Val(txtCacheTransDaysBack.Text))
        ' The picker first falls back to a fixed date, which is what a blank or zero days-back
        ' entry leaves in place. Otherwise the next line sets it to today minus that many days;
        ' for example, 120 gives the date 120 days before today, because OA dates count whole
        ' days.
        dtpCacheTransDaysBack.Value = "01/01/1990"
        If Val(txtCacheTransDaysBack.Text) > 0.0# Then dtpCacheTransDaysBack.Value = Date.FromOADate(Today.ToOADate - Val(txtCacheTransDaysBack.Text))
        B2 = chkBypassItemQuery.Checked
        TestStr = txtTest.Text

        Return True

    End Function


    Private Sub txtCacheTransDaysBack_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtCacheTransDaysBack.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim LowNumber As Short, HighNumber As Short
        Dim FldErrMsg As String
        Dim success As Boolean
        ' The accepted range is 1 to 32000. A blank entry is skipped, and so is any entry made
        ' before MainComplete is set.
        LowNumber = 1 : HighNumber = 32000
        txtCacheTransDaysBack.Text = Trim(txtCacheTransDaysBack.Text)
        If txtCacheTransDaysBack.Text = "" Or Not MainComplete Then Exit Sub

        success = frmMain.CheckNumerics(txtCacheTransDaysBack.Text, LowNumber, HighNumber, False, False, True, FldErrMsg)

        ' A valid entry also moves dtpCacheTransDaysBack at once, so typing 30 shows the date 30
        ' days ago.
        If Not success Then MsgBox("Invalid format must be " & LowNumber & " - " & HighNumber & ", Error=" & FldErrMsg) : eventArgs.Cancel = True Else dtpCacheTransDaysBack.Value = Date.FromOADate(Today.ToOADate - Val(txtCacheTransDaysBack.Text))

    End Sub


    Private Sub txtDeleteDays_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDeleteDays.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        txtDeleteDays.Text = Trim(txtDeleteDays.Text)
        ' The three delete-days boxes check only that the text is numeric, with no range. Unlike
        ' the other validators they do not skip a blank entry, and an empty box fails IsNumeric
        ' and shows the message.
        If Not MainComplete Then Exit Sub
        If Not IsNumeric(txtDeleteDays.Text) Then
            MsgBox("Invalid value - must be numeric")
            eventArgs.Cancel = True
        End If

    End Sub

    Private Sub txtDeleteDaysDebugErr_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDeleteDaysDebugErr.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        txtDeleteDaysDebugErr.Text = Trim(txtDeleteDaysDebugErr.Text)
        If Not MainComplete Then Exit Sub
        If Not IsNumeric(txtDeleteDaysDebugErr.Text) Then
            MsgBox("Invalid value - must be numeric")
            eventArgs.Cancel = True
        End If

    End Sub

    Private Sub txtDeleteDaysErrLog_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtDeleteDaysErrLog.Validating
        Dim Cancel As Boolean = eventArgs.Cancel

        txtDeleteDaysErrLog.Text = Trim(txtDeleteDaysErrLog.Text)
        If Not MainComplete Then Exit Sub
        If Not IsNumeric(txtDeleteDaysErrLog.Text) Then
            MsgBox("Invalid value - must be numeric")
            eventArgs.Cancel = True
        End If

    End Sub

    Private Sub txtIterationMax_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtIterationMax.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim FldErrMsg As String
        Dim success As Boolean
        Dim LowNumber As Short, HighNumber As Short
        ' The range starts at 0 because the label defines 0 as no iteration.
        LowNumber = 0 : HighNumber = 20000
        txtIterationMax.Text = Trim(txtIterationMax.Text)
        If txtIterationMax.Text = "" Or Not MainComplete Then Exit Sub

        success = frmMain.CheckNumerics((txtIterationMax.Text), LowNumber, HighNumber, True, False, True, FldErrMsg)


        If Not success Then

            MsgBox("Invalid must be numeric between " & LowNumber & " - " & HighNumber & " , Error=" & FldErrMsg)

            eventArgs.Cancel = True

        End If

    End Sub

    Private Sub chkBypassItemQuery_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBypassItemQuery.CheckStateChanged
        If Not MainComplete Then Exit Sub
        ' This only warns when the bypass conflicts with frmMain's sub-item matching; the box
        ' stays checked.
        If chkBypassItemQuery.Checked And frmMain.chkMatchSubItemsToItems.Checked Then
            Msg = "Matching sub items to items (Advanced Setting) is mutually exclusive with Bypassomg Intial Item Query (Control) - msg 2"
            retB = MyMsgBox(Msg, Nothing, "", Nothing, Nothing, Nothing)
        End If

    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Marks the settings as changed before SaveSettings runs, then hides the form rather than
        ' closing it.
        iniChanged = True
        SaveSettings(Nothing, "")
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Hides the form without saving. Since Logical_Form_Load does not reread the ini, the unsaved
    ''' edits are still in the controls next time and are written by a later save.
    ''' </summary>
    Private Sub cmdReturn_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReturn.Click
        Me.Hide()
    End Sub

    Private Sub cmdSaveSettings_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveSettings.Click
        cmdSaveSettings.Enabled = False
        iniChanged = True
        SaveSettings(Nothing, "")
        cmdSaveSettings.Enabled = True
        lblMsg.Text = "Settings Saved"
    End Sub

    Private Sub txtLastDateTimeNowLessSecs_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtLastDateTimeNowLessSecs.Validating
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim LowNumber As Short, HighNumber As Short
        Dim FldErrMsg As String
        Dim success As Boolean
        LowNumber = 0 : HighNumber = 32000
        txtLastDateTimeNowLessSecs.Text = Trim(txtLastDateTimeNowLessSecs.Text)
        If txtLastDateTimeNowLessSecs.Text = "" Or Not MainComplete Then Exit Sub
        success = frmMain.CheckNumerics(txtLastDateTimeNowLessSecs.Text, LowNumber, HighNumber, False, True, True, FldErrMsg)


        If Not success Then MsgBox("Invalid must be a positive number of seconds less than " & HighNumber & ", Error=" & FldErrMsg) : eventArgs.Cancel = True

    End Sub

    ''' <summary>
    ''' One handler serves every box in the txtTimeDiff control array; GetIndex tells which one
    ''' raised the event, for example 20 for the GMT box or 1 for the store box.
    ''' </summary>
    Private Sub txtTimeDiff_Validating(ByVal eventSender As System.Object, ByVal eventArgs As System.ComponentModel.CancelEventArgs) Handles txtTimeDiff.Validating

        Dim Cancel As Boolean = eventArgs.Cancel
        Dim Index As Short = txtTimeDiff.GetIndex(eventSender)
        Dim LowNumber As Short, HighNumber As Short
        Dim FldErrMsg As String
        Dim success As Boolean
        LowNumber = 1 : HighNumber = 23

        txtTimeDiff(Index).Text = Trim(txtTimeDiff(Index).Text)
        If txtTimeDiff(Index).Text = "" Or Not MainComplete Then Exit Sub
        ' The value must be a whole number of hours from 1 to 23, and a blank is skipped.
        success = frmMain.CheckNumerics(txtTimeDiff(Index).Text, LowNumber, HighNumber, False, True, True, FldErrMsg)

        If Not success Then MsgBox("Invalid must be 1 - 23, Error=" & FldErrMsg) : eventArgs.Cancel = True
    End Sub

    ''' <summary>
    ''' Enables or disables the two cache-file buttons together, and sets the current cursor to
    ''' match pTF.
    ''' </summary>
    Private Function SetCtls(ByRef pTF As Boolean) As Boolean
        Dim oldcursor As System.Windows.Forms.Cursor
        Dim newcursor As System.Windows.Forms.Cursor
        oldcursor = System.Windows.Forms.Cursors.WaitCursor
        newcursor = System.Windows.Forms.Cursors.Default
        cmdCacheTransRptWrite.Enabled = pTF
        cmdCacheTransRtpLoadFromFile.Enabled = pTF
        If pTF Then
            System.Windows.Forms.Cursor.Current = newcursor
        Else
            System.Windows.Forms.Cursor.Current = oldcursor
        End If
    End Function

End Class
