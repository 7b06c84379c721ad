Imports VelmeLor

<Collection("Program")>
Public Class StartTests
    ''' <summary>Sub Main's housekeeping, the main window and the timer's hand-off to frmMain_logical_Form.</summary>
    <Fact>
    Public Sub StartFromSubMainCompletesAsTrial()
        ProgramRun.Start()
        Assert.True(CommonM.MainComplete)
        Assert.Contains(ProgramRun.Messages, Function(m) m.Trim().StartsWith("Trial Ends in"))
        Assert.Equal("Ready, Select Interface from dropdown, then either one of the Download Buttons or select file and Import File",
                     ProgramRun.StartMessage)
        Assert.True(IO.File.Exists(Path.Combine(ProgramRun.DataDir, "QBPOS-My Store.xml")))
        Assert.Equal("Copyright 2008-2010 LorveTor Corp. Sample City, USA. All Rights Reserved", ProgramRun.OnUi(Function() aaaBase.FormMain.lblCopyRight.Text))
    End Sub

    ''' <summary>
    ''' Start-up's open of QuickBooks POS (again by File > Open QuickBooks) with the server chosen in the list, as
    ''' the settings file gives it back (trimmed), and the initial item query on: no warning, no error.
    ''' </summary>
    <Fact>
    Public Sub OpenWithTheChosenServerAndTheItemQuery()
        ProgramRun.Start()
        ProgramRun.AddItems("ST-CUP=2")
        ProgramRun.OnUi(Sub()
                            QBPOSCommon.QBPOSClose("")
                            aaaBase.FormSettingsBase.chkBypassItemQuery.Checked = False
                            aaaBase.FormMain.cboServers.Text = Trim(aaaBase.FormMain.cboServers.Items(1))
                            aaaBase.FormMain.mnuOpenQB.PerformClick()
                        End Sub)
        Assert.DoesNotContain(ProgramRun.Messages, Function(m) m.Contains("Server parse count") OrElse m.Contains("Get Items err"))
        Assert.True(QBPOSCommon.QBPOSOpened)
    End Sub
End Class
