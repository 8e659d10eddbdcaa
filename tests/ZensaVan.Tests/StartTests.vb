Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub CommandSwitchRunsTheCommandLine()
        Dim target = Path.Combine(Path.GetTempPath(), "zensavan-u-" & Guid.NewGuid.ToString("N"))
        RunExe("/u touch " & target)
        Dim deadline = Now.AddSeconds(10)
        Do Until File.Exists(target) OrElse Now > deadline
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(File.Exists(target))
        File.Delete(target)
    End Sub

End Class
