''' <summary>
''' Starts the program once and checks its title, that two check boxes mirror the saved settings,
''' and that it has four tabs.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormLoadsWithTitleAndSettings()
        RunProgram(Sub(f)
                       Assert.Contains("SimpleSystemCleaner - 1.5.2.0", f.Text)
                       Assert.Equal(Global.talsavik.My.MySettings.Default.recycl, f.recycleCheckBox.Checked)
                       Assert.Equal(Global.talsavik.My.MySettings.Default.shareddlls, f.shareddllsCheckBox.Checked)
                       Assert.Equal(4, f.SSCTabs.TabPages.Count)
                   End Sub)
        ' A startup message beginning with the platform warning is expected.
        Assert.Contains(Messages, Function(m) m.StartsWith("This application is designed for Windows XP!"))
    End Sub
End Class
