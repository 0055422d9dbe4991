''' <summary>
''' Clicks the tool buttons and checks, through ToolsLog, which commands they started and in what
''' order, along with the messages shown. Each test that reads the log clears it first, so only its
''' own lines are compared. One test swaps msdtc.exe in the tools folder for a script that exits 1
''' and restores it in Finally. The log test polls because Explorer is started without waiting.
''' </summary>
Public Class ToolTests
    <Fact>
    Public Sub BootDefragAndIdleTasksRun()
        ToolsLog.Clear()
        RunProgram(Sub(f)
                       f.SSCTabs.SelectedTab = f.OptimizingTabPage
                       f.Button5.PerformClick()
                       f.Button11.PerformClick()
                   End Sub)
        ' Boot defrag comes first and idle tasks second, in click order.
        Assert.Equal({"defrag.exe c: -b", "ProcessIdleTasks"}, ToolsLog.Lines())
    End Sub

    <Fact>
    Public Sub ToolsTabStartsEachToolWithItsArguments()
        ToolsLog.Clear()
        RunProgram(Sub(f)
                       f.SSCTabs.SelectedTab = f.TabPage2
                       For Each b In {f.Button1, f.Button2, f.Button3, f.Button4, f.Button6, f.Button14}
                           b.PerformClick()
                       Next
                   End Sub)
        ' The empty argument list of sigverif shows as a trailing space.
        Assert.Equal({"netsh.exe int ip reset tcpreset.log", "netsh.exe dump", "sfc.exe /scannow", "sigverif.exe ",
                      "sfc.exe /purgecache", "msdtc.exe -resetlog"}, ToolsLog.Lines())
        Assert.DoesNotContain("Enable to execute command!", Messages)
        ' Button14, clicked last, starts msdtc, so its success message is the last one.
        Assert.Equal("Fix Done!", Messages.Last())
    End Sub

    <Fact>
    Public Sub MsdtcResetReportsFailureOnNonZeroExit()
        ' The stand-in on PATH is swapped for one that fails.
        Dim msdtc As String = Path.Combine(Path.GetDirectoryName(Environment.GetEnvironmentVariable("SSC_TOOLS_LOG")), "bin", "msdtc.exe")
        ' The working msdtc.exe is moved aside and put back in Finally, so later tests get it
        ' again.
        IO.File.Move(msdtc, msdtc & ".kept")
        Try
            ' A shell script that exits 1, once made executable, takes its place.
            IO.File.WriteAllText(msdtc, "#!/bin/sh" & vbLf & "exit 1" & vbLf)
            Process.Start("chmod", "+x " & msdtc).WaitForExit()
            RunProgram(Sub(f)
                           f.SSCTabs.SelectedTab = f.TabPage2
                           f.Button14.PerformClick()
                       End Sub)
        Finally
            IO.File.Delete(msdtc)
            IO.File.Move(msdtc & ".kept", msdtc)
        End Try
        Assert.Equal("Unable to fix", Messages.Last())
    End Sub

    <Fact>
    Public Sub WmiResetRestartsServiceDeletesRepositoryAndResetsSecurityCenter()
        ToolsLog.Clear()
        MakeFile("WINDOWS\system32\wbem\Repository\FS\OBJECTS.DATA")
        ' A preset FirewallOverride of 1 shows that the reset overwrites existing values with 0.
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Security Center").SetValue("FirewallOverride", 1)
        RunProgram(Sub(f)
                       f.SSCTabs.SelectedTab = f.TabPage2
                       f.Button7.PerformClick()
                   End Sub)
        ' winmgmt is stopped and then started, and nothing else is logged.
        Assert.Equal({"net stop winmgmt", "net start winmgmt"}, ToolsLog.Lines())
        Assert.False(Directory.Exists(PathOf("WINDOWS\system32\wbem\Repository")))
        Dim center = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Security Center")
        ' All five Security Center values are expected to be 0.
        For Each name In {"AntiVirusDisableNotify", "FirewallDisableNotify", "UpdatesDisableNotify", "AntiVirusOverride", "FirewallOverride"}
            Assert.Equal(0, center.GetValue(name))
        Next
        Assert.Equal("Please reboot Windows!", Messages.Last())
    End Sub

    <Fact>
    Public Sub LogsOpenInExplorerAndMissingLogStartsNothing()
        ToolsLog.Clear()
        Dim appdata As String = Environment.GetEnvironmentVariable("APPDATA")
        RunProgram(Sub(f)
                       f.Button12.PerformClick()
                       f.LogToolStripMenuItem.PerformClick()
                       ' Deleting ssc.log between the clicks makes the second Log menu click start
                       ' nothing, so exactly two lines are expected.
                       IO.File.Delete(appdata & "\ssc.log")
                       f.LogToolStripMenuItem.PerformClick()
                   End Sub)
        ' Explorer is not waited for: its lines come when they come, in either order.
        Dim deadline As Date = Now.AddSeconds(10)
        While ToolsLog.Lines().Length < 2 AndAlso Now < deadline
            Threading.Thread.Sleep(100)
        End While
        ' A further half second lets any unexpected third line arrive before the check.
        Threading.Thread.Sleep(500)
        ' Mono splits a command line as a shell does, dropping the backslashes of an unquoted path.
        Dim folder As String = appdata.Replace("\", "")
        Assert.Equal({"Explorer.exe " & folder & "LayoutIniClean.log", "Explorer.exe " & folder & "ssc.log"}, ToolsLog.Lines().OrderBy(Function(l) l))
    End Sub
End Class
