''' <summary>
''' Checks three system features through the registry values and files they change. The next-boot
''' test fills the file dialog through DialogHandler and then checks the pending rename list. The
''' tweak test clears values, applies the tweaks and restarts to see them read back. The phonebook
''' test toggles the read-only protection of rasphone.pbk and checks the status label each time.
''' </summary>
Public Class SystemTests
    Private Const SessionManager As String = "SYSTEM\CurrentControlSet\Control\Session Manager"

    <Fact>
    Public Sub DeleteOnNextBootAppendsTheChosenFileToEarlierPairs()
        Dim chosen As String = MakeFile("Program Files\App\in use.dll").Replace("\", "/")
        Dim pending = Registry.LocalMachine.OpenSubKey(SessionManager, True)
        ' An earlier pair saved first shows that the chosen file is appended, not written over it.
        pending.SetValue("PendingFileRenameOperations", {"\??\C:\old.tmp", ""}, RegistryValueKind.MultiString)
        DialogHandler = Sub(d)
                            ' The first editable combo box of the dialog gets the path, then the
                            ' dialog's Open button is clicked.
                            d.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = chosen
                            d.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
                        End Sub
        RunProgram(Sub(f) f.Button8.PerformClick())
        ' The chosen file is added after the earlier pair as a "\??\" source with an empty target.
        Assert.Equal({"\??\C:\old.tmp", "", "\??\" & chosen, ""}, PendingOperations())
    End Sub

    <Fact>
    Public Sub TweaksAreWrittenAndShownSetAtTheNextStart()
        Dim layout = Registry.LocalMachine.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\OptimalLayout")
        Dim restore = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore")
        ' Deleting the values, without failing if they are absent, makes the first start show
        ' AutoLayoutCheck unchecked.
        layout.DeleteValue("EnableAutoLayout", False)
        restore.DeleteValue("DiskPercent", False)
        ' CPUPriority 1 is expected to show as priCheckBox checked at start.
        Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS").SetValue("CPUPriority", 1)
        RunProgram(Sub(f)
                       Assert.False(f.AutoLayoutCheck.Checked)
                       Assert.True(f.priCheckBox.Checked)
                       Assert.False(f.FDRAMCheckBox.Enabled)
                       f.SSCTabs.SelectedTab = f.OptimizingTabPage
                       ' Off Windows XP the code disables the group; here it is enabled as on XP.
                       f.GroupBox4.Enabled = True
                       f.AutoLayoutCheck.Checked = True
                       f.RestoreCheck.Checked = True
                       f.Button10.PerformClick()
                   End Sub)
        Assert.Equal("Tweaks applied, please reboot!", Messages.Last())
        layout = Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\OptimalLayout")
        restore = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore")
        ' Applying writes EnableAutoLayout 1 together with the Layout.ini path, and DiskPercent 6
        ' for RestoreCheck.
        Assert.Equal(1, layout.GetValue("EnableAutoLayout"))
        Assert.Equal(Environment.GetEnvironmentVariable("windir") & "\Prefetch\Layout.ini", layout.GetValue("LayoutFilePath"))
        Assert.Equal(6, restore.GetValue("DiskPercent"))
        ' A second start reads the saved values back into the check boxes.
        RunProgram(Sub(f)
                       Assert.True(f.AutoLayoutCheck.Checked)
                       Assert.True(f.RestoreCheck.Checked)
                   End Sub)
    End Sub

    <Fact>
    Public Sub PhonebookToggleProtectsAndUnprotectsAndShowsItsStatus()
        Dim pbk As String = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\Application Data\Microsoft\Network\Connections\Pbk\rasphone.pbk"
        ' Read-only is cleared first, since an earlier run may have left the file protected, and
        ' Delete fails on a read-only file.
        If IO.File.Exists(pbk) Then
            IO.File.SetAttributes(pbk, FileAttributes.Normal)
            IO.File.Delete(pbk)
        End If
        RunProgram(Sub(f)
                       f.SSCTabs.SelectedTab = f.TabPage2
                       f.Button9.PerformClick()
                       ' With no phonebook file, the toggle only shows a bare status.
                       Assert.Equal("Status:", f.Label13.Text)
                       MakeFileAt(pbk)
                       f.Button9.PerformClick()
                       Assert.Equal("Status: protected", f.Label13.Text)
                       ' Each further click flips the file between the ReadOnly and Normal
                       ' attributes, and the status text flips with it.
                       Assert.Equal(FileAttributes.ReadOnly, IO.File.GetAttributes(pbk))
                       f.Button9.PerformClick()
                       Assert.Equal("Status: unprotected", f.Label13.Text)
                       Assert.Equal(FileAttributes.Normal, IO.File.GetAttributes(pbk))
                   End Sub)
    End Sub
End Class
