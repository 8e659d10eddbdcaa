Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub CommandSwitchRunsTheCommandLine()
        ' A quoted argument with spaces stays one argument.
        Dim target = Path.Combine(Path.GetTempPath(), "zensavan u " & Guid.NewGuid.ToString("N"))
        ' The file may appear after the exe exits, so the check polls for up to ten seconds.
        RunExe("/u touch """ & target & """")
        Dim deadline = Now.AddSeconds(10)
        Do Until File.Exists(target) OrElse Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(File.Exists(target))
        File.Delete(target)
    End Sub

    <Fact>
    Public Sub PowerSwitchesCallExitWindowsExWithTheirFlagsAfterOk()
        ' Each switch is paired with the uFlags value it must pass. "Return" accepts the
        ' confirmation.
        For Each s In {Tuple.Create("/s", 8), Tuple.Create("/r", 2), Tuple.Create("/l", 0), Tuple.Create("/f", 6)}
            Assert.Contains($"ExitWindowsEx uFlags={s.Item2} dwReason=0", RunExe(s.Item1, "Return"))
        Next
    End Sub

    <Fact>
    Public Sub CancelOfAPowerSwitchCallsNothing()
        Assert.DoesNotContain("ExitWindowsEx", RunExe("/r", "Escape"))
    End Sub

    <Fact>
    Public Sub TaskManagerButtonOpensItsStartupPage()
        ' Windows 7 (6.1) and older have the startup list in System Configuration instead.
        Dim v = Environment.OSVersion.Version
        ' For example, 6.1 gives 601, the upper bound for System Configuration.
        Dim expected = If(v.Major * 100 + v.Minor <= 601, "msconfig.exe /4", "Taskmgr.exe /0 /Startup")
        Assert.Contains(expected, RunExe("/ALRUN", "alt+t", "Escape", "Return"))
    End Sub

End Class
