''' <summary>
''' Drives the cleaning tab end to end. LayJunk wipes and refills the folders that the chosen
''' categories read, CheckCategories ticks exactly those categories, and each test then clicks
''' analyze and clean and checks the list, the size labels and what is left on disk and in the
''' registry. Normal makes a list of paths comparable by turning backslashes into slashes and
''' sorting it. Clean must follow an analysis, and the locked file must lose its immutable flag in
''' Finally so that the next LayJunk can delete its folder. One test instead checks the menu presets
''' and that the saved choice survives a restart.
''' </summary>
Public Class CleaningTests
    Private Shared ReadOnly windir As String = Environment.GetEnvironmentVariable("windir")
    Private Shared ReadOnly temp As String = Environment.GetEnvironmentVariable("TEMP")
    Private Const SessionManager As String = "SYSTEM\CurrentControlSet\Control\Session Manager"
    ''' <summary>
    ''' 1 GiB in bytes is 1,073,741,824, so 3 * GiB shows as 3,145,728 KB in the size labels.
    ''' </summary>
    Private Const GiB As Long = 1L << 30

    ''' <summary>Empties the folders the checked categories read and lays junk in them; returns what analysis must list.</summary>
    Private Shared Function LayJunk() As List(Of String)
        ' Each folder is deleted recursively and made again empty, so only the files laid here are
        ' found, whatever earlier tests left behind.
        For Each folder In {temp, windir & "\Temp", windir & "\Prefetch", windir & "\Installer", windir & "\Debug", windir & "\security", PathOf("RECYCLER"), PathOf("System Volume Information")}
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
            Directory.CreateDirectory(folder)
        Next
        ' The list holds the files and also the folders expected to go with them (temp\sub, {bbb},
        ' RP9), 13 entries in all. The recycle bin file and hiberfil.sys are left out because the
        ' list is not expected to show them, although their sizes count.
        Dim junk As New List(Of String) From {
            MakeFileAt(temp & "\u1.tmp"), MakeFileAt(temp & "\sub\u2.tmp"), temp & "\sub",
            MakeFileAt(windir & "\Temp\w1.tmp", 3 * GiB),
            MakeFileAt(windir & "\Prefetch\OLD.pf"),
            MakeFileAt(windir & "\Installer\{bbb}\b.ico"), windir & "\Installer\{bbb}", MakeFileAt(windir & "\Installer\old.msi"),
            MakeFileAt(windir & "\setupapi.log"), MakeFileAt(windir & "\Debug\netsetuplog.txt"), MakeFileAt(windir & "\security\logs\x.log"),
            MakeFile("System Volume Information\_restore{G}\RP9\A1.exe"), PathOf("System Volume Information\_restore{G}\RP9")}
        ' The newest restore point stays.
        MakeFile("System Volume Information\_restore{G}\RP10\A2.exe")
        ' Dated five days back so that OLD.pf is the listed prefetch entry, while the fresh NEW.pf
        ' and Layout.ini are expected to stay off the list.
        IO.File.SetLastWriteTime(windir & "\Prefetch\OLD.pf", Now.AddDays(-5))
        MakeFileAt(windir & "\Prefetch\NEW.pf")
        MakeFileAt(windir & "\Prefetch\Layout.ini")
        ' Installer data that a product still names stays; the paths are written as Mono lists them.
        MakeFileAt(windir & "\Installer\{aaa}\icon.ico")
        ' ProductIcon names {aaa}\icon.ico and LocalPackage names kept.msi, so neither is expected
        ' among the listed installer junk, unlike {bbb} and old.msi.
        Registry.ClassesRoot.CreateSubKey("Installer\Products\px").SetValue("ProductIcon", Path.Combine(windir & "\Installer", "{aaa}") & "\icon.ico")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Installer\UserData\S-1-5-18\Products\px\InstallProperties").SetValue("LocalPackage", Path.Combine(windir & "\Installer", "kept.msi"))
        MakeFileAt(windir & "\Installer\kept.msi")
        ' The 5 GiB in the recycle bin and the 3 GiB hibernation file count in the analysis total
        ' but are not listed as items.
        MakeFile("RECYCLER\S-1-5-21\Dc1.txt", 5 * GiB)
        MakeFile("hiberfil.sys", 3 * GiB)
        Return junk
    End Function

    Private Shared Sub CheckCategories(ByVal f As Form1)
        ' Clearing first makes the eight boxes below the only checked categories, whatever the
        ' saved settings had turned on.
        f.NoneSelectedToolStripMenuItem.PerformClick()
        For Each box In {f.UserTempchk, f.WinTempchk, f.PrefetchCheck, f.logCheckBox, f.reginstallerCheckBox, f.recycleCheckBox, f.HibCheckBox, f.RPCheckBox}
            box.Checked = True
        Next
    End Sub

    ''' <summary>
    ''' Takes the non-generic IEnumerable so that ListBox item collections fit; slashes and sorting
    ''' make the comparison blind to separator style and order.
    ''' </summary>
    Private Shared Function Normal(ByVal paths As IEnumerable) As List(Of String)
        Return paths.Cast(Of String)().Select(Function(p) p.Replace("\", "/")).OrderBy(Function(p) p).ToList()
    End Function

    <Fact>
    Public Sub PresetsSetCheckBoxesAndLastToTheNextStart()
        RunProgram(Sub(f)
                       f.BasicToolStripMenuItem.PerformClick()
                       Assert.True(f.UserTempchk.Checked)
                       Assert.False(f.PrefetchCheck.Checked)
                       f.AdvancedToolStripMenuItem.PerformClick()
                       Assert.True(f.PrefetchCheck.Checked)
                       Assert.False(f.HibCheckBox.Checked)
                       f.AllSAFEToolStripMenuItem.PerformClick()
                       Assert.True(f.RPCheckBox.Checked)
                       Assert.False(f.HibCheckBox.Checked)
                       f.NoneSelectedToolStripMenuItem.PerformClick()
                       Assert.False(f.UserTempchk.Checked)
                       f.AggressiveToolStripMenuItem.PerformClick()
                       Assert.True(f.HibCheckBox.Checked)
                       Assert.True(f.drivercacheCheckBox.Checked)
                   End Sub)
        Assert.Equal("Aggressive mode can be dangerous, use at your own risk!", Messages.Last())
        ' What is in memory is dropped; the saved choice comes back at the next start. (My.Settings is
        ' touched only now: it saves on the exit of the My.Application of the thread that first reads it.)
        Dim settings = Global.talsavik.My.MySettings.Default
        ' Setting hib to False and then reloading throws the in-memory value away, so the check at
        ' the next start passes only if the Aggressive choice of the first run was saved.
        settings.hib = False
        settings.Reload()
        RunProgram(Sub(f) Assert.True(f.HibCheckBox.Checked))
    End Sub

    <Fact>
    Public Sub AnalyzeListsTheJunkOfCheckedCategoriesAndItsSize()
        Dim junk = LayJunk()
        RunProgram(Sub(f)
                       CheckCategories(f)
                       f.analyzeButton.PerformClick()
                       Assert.Equal(Normal(junk), Normal(f.ListBox1.Items))
                       ' Every listed item is expected to start checked.
                       Assert.Equal(junk.Count, f.ListBox1.CheckedItems.Count)
                       ' Nine files of 1 KB, w1.tmp's 3 GiB, the recycle bin's 5 GiB and hiberfil.sys's 3 GiB.
                       Assert.Equal("Total size to clean: 11,534,345 KB", f.Label2.Text)
                       Assert.Equal("Finished!", f.Label16.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub CancelledAnalysisListsNothingAndCleanRefuses()
        LayJunk()
        RunProgram(Sub(f)
                       CheckCategories(f)
                       ' The prompt with this text gets Cancel as its answer, so the analysis
                       ' stops before listing anything.
                       Answers("Please close all running applications") = "Cancel"
                       f.analyzeButton.PerformClick()
                       Assert.Equal(0, f.ListBox1.Items.Count)
                       Assert.Equal("Cancelled!", f.Label16.Text)
                       ' Clean after a cancelled analysis is expected to refuse and leave u1.tmp
                       ' on disk.
                       f.CleanButton.PerformClick()
                   End Sub)
        Assert.Equal("Please analyze first!", Messages.Last())
        Assert.True(IO.File.Exists(temp & "\u1.tmp"))
    End Sub

    <Fact>
    Public Sub CleanDeletesCheckedItemsAndQueuesWhatItCannotDelete()
        Dim junk = LayJunk()
        ' kept is u1.tmp, which is unchecked before cleaning; locked is the 3 GiB w1.tmp, which
        ' chattr makes undeletable.
        Dim kept As String = junk(0), locked As String = windir & "\Temp\w1.tmp"
        Dim layout As String = windir & "\Prefetch\Layout.ini"
        Dim keptLine As String = MakeFileAt(windir & "\system32\keep.dll"), goneLine As String = windir & "\system32\gone.dll"
        ' Layout.ini is written in UTF-16 with one line for an existing file, one for a folder and
        ' one for a missing file; only the missing file's line is expected to be removed and
        ' logged to LayoutIniClean.log.
        IO.File.WriteAllLines(layout, {"[OptimalLayoutFile]", "Version=1", keptLine, windir & "\", goneLine}, Text.Encoding.Unicode)
        Dim pending = Registry.LocalMachine.OpenSubKey(SessionManager, True)
        ' An earlier pending pair is saved first, so the check at the end proves that the program
        ' appends instead of overwriting.
        pending.SetValue("PendingFileRenameOperations", {"\??\C:\earlier.txt", ""}, RegistryValueKind.MultiString)
        ' The immutable flag makes deleting w1.tmp fail, which sends it to the next-boot queue.
        Process.Start("chattr", "+i """ & locked.Replace("\", "/") & """").WaitForExit()
        Try
            RunProgram(Sub(f)
                           CheckCategories(f)
                           f.clipCheckBox.Checked = True
                           f.layoutiniCheckBox.Checked = True
                           f.analyzeButton.PerformClick()
                           f.ListBox1.SetItemChecked(Normal(f.ListBox1.Items).IndexOf(kept.Replace("\", "/")), False)
                           f.CleanButton.PerformClick()
                           ' 3145736 KB is eight one-KB files plus hiberfil.sys's 3,145,728 KB;
                           ' the locked w1.tmp's 3,145,728 KB is shown as next-boot work, and the
                           ' recycle bin's 5 GiB is in neither figure.
                           Assert.Equal({locked.Replace("\", "/"), "", "<<< 3145736 KB cleaned >>>", "<<< 3145728 KB will be cleaned on next boot >>>"},
                                        f.ListBox1.Items.Cast(Of String)().Select(Function(i) i.Replace("\", "/")))
                       End Sub)
        Finally
            ' Removed in Finally even when an assertion fails, or the next LayJunk could not
            ' delete windir\Temp.
            Process.Start("chattr", "-i """ & locked.Replace("\", "/") & """").WaitForExit()
        End Try
        Assert.Contains("Some files can not be deleted! Would you like to delete them on next boot?", Messages)
        Assert.True(IO.File.Exists(kept))
        Assert.All(junk.Skip(1).Where(Function(j) j <> locked), Sub(j) Assert.False(IO.File.Exists(j) OrElse Directory.Exists(j), j))
        Assert.Empty(Directory.GetFileSystemEntries(PathOf("RECYCLER")))
        Assert.False(IO.File.Exists(PathOf("hiberfil.sys")))
        Assert.Equal({"[OptimalLayoutFile]", "Version=1", keptLine, windir & "\"}, IO.File.ReadAllLines(layout, Text.Encoding.Unicode))
        Assert.Equal(goneLine, IO.File.ReadAllLines(Environment.GetEnvironmentVariable("APPDATA") & "\LayoutIniClean.log").Last())
        ' The locked file is appended as a "\??\" source with an empty target, which asks for
        ' deletion at the next boot.
        Assert.Equal({"\??\C:\earlier.txt", "", "\??\" & locked.Replace("\", "/"), ""}, PendingOperations())
    End Sub
End Class
