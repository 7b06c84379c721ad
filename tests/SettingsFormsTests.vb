Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Forms
Imports VelmeLor

''' <summary>
''' The settings forms and the events their buttons, tabs and arrays are joined to, raised on the
''' controls themselves so that each reaches its handler through the program's own join.
''' </summary>
<Collection("Program")>
Public Class SettingsFormsTests
    Private Shared Sub Raise(ctl As Control, eventName As String, args As EventArgs)
        GetType(Control).GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, {args})
    End Sub

    ''' <summary>Each form's Save or Close writes its values to the INI, and ReadIni gives them back.</summary>
    <Fact>
    Public Sub SaveAndCloseWriteTheSettingsThatReadIniGivesBack()
        ProgramRun.Start()
        ProgramRun.OnUi(
            Sub()
                Dim purchases = VelmeLor.My.MyProject.Forms.frmPurchases
                Dim boxes As New List(Of Tuple(Of Form, TextBox, Button)) From {
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormSettings, aaaBase.FormSettings.txtDefaultLineDiscountCode, aaaBase.FormSettings.cmdClose),
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormSettingsBase, aaaBase.FormSettingsBase.txtIterationMax, aaaBase.FormSettingsBase.cmdSaveSettings),
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormStoresAdvanced, aaaBase.FormStoresAdvanced._txtCartDiscountItem_0, aaaBase.FormStoresAdvanced.cmdSaveSettings),
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormStoreControls, aaaBase.FormStoreControls._txtOrderStatusCodesAs1_0, aaaBase.FormStoreControls.cmdClose),
                    Tuple.Create(Of Form, TextBox, Button)(purchases, purchases.txtPORefSuffix(0), purchases.cmdSaveSettings),
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormWebRemote, aaaBase.FormWebRemote.txtPollTimeMins, aaaBase.FormWebRemote.cmdSaveSettings),
                    Tuple.Create(Of Form, TextBox, Button)(aaaBase.FormSpecial, aaaBase.FormSpecial.txtMergeFileItemId, aaaBase.FormSpecial.cmdCLose)}
                For Each entry In boxes
                    Dim value = "7" & Date.Now.Ticks Mod 1000
                    entry.Item2.Text = value
                    Raise(entry.Item3, "Click", EventArgs.Empty)
                    entry.Item2.Text = "changed"
                    CommonM.ReadIni(entry.Item1, False, False, Nothing, "")
                    Assert.Equal(entry.Item1.Name & "=" & value, entry.Item1.Name & "=" & entry.Item2.Text)
                Next
                aaaBase.FormCustomFlds.optCFCustomerUpdate(1).Checked = True
                Raise(aaaBase.FormCustomFlds.cmdClose, "Click", EventArgs.Empty)
                aaaBase.FormCustomFlds.optCFCustomerUpdate(0).Checked = True
                CommonM.ReadIni(aaaBase.FormCustomFlds, False, False, Nothing, "")
                Assert.True(aaaBase.FormCustomFlds.optCFCustomerUpdate(1).Checked)
            End Sub)
    End Sub

    ''' <summary>
    ''' The pay plans' prefix boxes are one array: Validating reaches the handler with the box's own
    ''' index, which trims that box and refuses a "--" text other than the two keywords.
    ''' </summary>
    <Fact>
    Public Sub PayPlanPrefixIsValidatedInTheBoxOfItsIndex()
        ProgramRun.Start()
        ProgramRun.OnUi(
            Sub()
                Dim prefix = aaaBase.FormSettings.txtPayPlanTrnsNoPrefix
                prefix(1).Text = " WEB- "
                prefix(2).Text = " --Blank "
                Dim e As New CancelEventArgs()
                Raise(prefix(2), "Validating", e)
                Assert.Equal("--Blank", prefix(2).Text)
                Assert.Equal(" WEB- ", prefix(1).Text)
                Assert.True(e.Cancel)
                For Each ok In {"-- Blank --", "-- Use Default --", "WEB-"}
                    prefix(2).Text = ok
                    e = New CancelEventArgs()
                    Raise(prefix(2), "Validating", e)
                    Assert.False(e.Cancel, ok)
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' A number box is refused only outside its range: the ChannelAdvisor block size (Xtra Settings) outside 1 to the
    ''' label's maximum, and Settings Base's "seconds less than 32000" above 32000.
    ''' </summary>
    <Fact>
    Public Sub NumberBoxesAreRefusedOnlyOutsideTheirRange()
        ProgramRun.Start()
        ProgramRun.OnUi(
            Sub()
                For Each entry In {"Block:0:True", "Block:abc:True", "Block:50:False", "Secs:40000:True", "Secs:2:False"}
                    Dim part = entry.Split(":"c)
                    Dim box = If(part(0) = "Block", aaaBase.FormSettings.txtCAItemsPerBlock, aaaBase.FormSettingsBase.txtLastDateTimeNowLessSecs)
                    box.Text = part(1)
                    Dim e As New CancelEventArgs()
                    Raise(box, "Validating", e)
                    Assert.Equal(entry, part(0) & ":" & box.Text & ":" & e.Cancel)
                Next
            End Sub)
    End Sub

    ''' <summary>
    ''' Return ends a dialog by hiding it: the main window is given back, and a tab chosen while the
    ''' form was hidden is the only page shown at its next showing. Closing the shown form only hides
    ''' it, as Return does.
    ''' </summary>
    <Fact>
    Public Sub ReturnGivesBackTheMainWindowAndTheNextShowingShowsTheChosenTab()
        ProgramRun.Start()
        Dim pagesShown As String = ""
        ProgramRun.OnUi(
            Sub()
                Dim settings = aaaBase.FormSettings
                settings.SSTab1.SelectedIndex = 1
                ShowThenReturn(settings, Nothing)
                Assert.True(aaaBase.FormMain.Enabled)
                settings.SSTab1.SelectTab(settings._SSTab1_CartDefaults)
                ShowThenReturn(settings, Sub() pagesShown = String.Join(",", settings.SSTab1.TabPages.Cast(Of TabPage)().Where(Function(p) p.Visible).Select(Function(p) p.Name)))
                Assert.True(aaaBase.FormMain.Enabled)
                ShowThenReturn(settings, Sub() settings.Close())
                Assert.False(settings.IsDisposed)
                Assert.True(aaaBase.FormMain.Enabled)
            End Sub)
        Assert.Equal("_SSTab1_CartDefaults", pagesShown)
    End Sub

    Private Shared Sub ShowThenReturn(dialog As frmSettings, whileShown As Action)
        Dim t As New System.Windows.Forms.Timer With {.Interval = 500}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               whileShown?.Invoke()
                               If dialog.Visible Then Raise(dialog.cmdReturn, "Click", EventArgs.Empty)
                           End Sub
        t.Start()
        dialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' The next poll is an interval after the start of the last poll, or after the end of the poll
    ''' (stage "2") when "From END of LAST Poll" is chosen; the interval is in seconds when "Seconds
    ''' Not Minutes" is checked.
    ''' </summary>
    <Fact>
    Public Sub NextPollTimeFollowsTheIntervalUnitAndItsStart()
        ProgramRun.Start()
        ProgramRun.OnUi(
            Sub()
                Dim started = Now.AddHours(-1)
                aaaBase.LastPollTime = started
                aaaBase.FormWebRemote.txtPollTimeMins.Text = "40"
                aaaBase.FormWebRemote.chkPollTimeSecs.Checked = True
                aaaBase.FormWebRemote.optPollMethTimeFromLast.Checked = True
                aaaBase.FormMain.PollingReCalc("1")
                Assert.Equal(started.AddSeconds(40), aaaBase.NextPollTime)
                aaaBase.FormMain.PollingReCalc("2")
                Assert.InRange(aaaBase.NextPollTime, Now.AddSeconds(39), Now.AddSeconds(41))
                aaaBase.FormWebRemote.chkPollTimeSecs.Checked = False
                aaaBase.FormWebRemote.optPollMethTimeStartAt.Checked = True
                aaaBase.FormMain.PollingReCalc("2")
                Assert.Equal(started.AddMinutes(40), aaaBase.NextPollTime)
            End Sub)
    End Sub
End Class
