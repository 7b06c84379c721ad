Imports VelmeLor

''' <summary>
''' A trial whose first run is 20 days back, kept as the program writes it (LorveTorPOSEI1.sys in the all-users
''' folder, "yyyy-MM-dd|days"; the earlier of its two records counts): the start-up stops at "Trial Expired".
''' </summary>
<Collection("Program")>
Public Class ExpiredTrialTests
    <Fact>
    Public Sub ExpiredTrialStopsTheStartUp()
        Directory.CreateDirectory(ProgramRun.DataDir)
        IO.File.WriteAllText(Path.Combine(ProgramRun.DataDir, "LorveTorPOSEI1.sys"), Format(Today.AddDays(-20), "yyyy-MM-dd") & "|15")
        ProgramRun.Answers.Add(New KeyValuePair(Of String, String)("NO to terminate", "Yes"))
        ProgramRun.Started = Function() ProgramRun.Messages.ToArray().Any(Function(m) m.Contains("NO to terminate"))
        ProgramRun.Start()
        Assert.Contains("Trial Expired ", ProgramRun.Messages)
        Assert.Equal("Trial Expired", ProgramRun.StartMessage)
        Assert.False(CommonM.MainComplete)
        Assert.False(ProgramRun.OnUi(Function() aaaBase.FormMain.cmdGo.Enabled))
    End Sub
End Class
