''' <summary>
''' Seeds a valid and a broken entry for each registry category, then checks the scan and fix
''' buttons. SeedAll writes the entries and returns, keyed by check box name, the exact path the
''' list should show for each broken one. CheckOnly ticks just the named boxes, and Listed and Lower
''' lowercase and sort both sides for comparison. Scanning (rcButton) must list entries but remove
''' nothing, and fixing (Button13) must follow a scan and remove only the listed entries; fixing
''' without a scan must refuse.
''' </summary>
Public Class RegistryTests
    Private Const Cv As String = "SOFTWARE\Microsoft\Windows\CurrentVersion"
    Private Const Lm As String = "HKEY_LOCAL_MACHINE\"
    Private Const Cr As String = "HKEY_CLASSES_ROOT\"
    ''' <summary>
    ''' xUnit builds a new instance for each test, so good.dll is created afresh each time; gone.dll
    ''' is never created, and folder is the existing WINDOWS folder.
    ''' </summary>
    Private ReadOnly good As String = MakeFile("WINDOWS\system32\good.dll")
    Private ReadOnly gone As String = PathOf("WINDOWS\system32\gone.dll")
    Private ReadOnly folder As String = PathOf("WINDOWS")

    ''' <summary>Seeds a valid and a broken entry of each category; returns the broken ones by category check box.</summary>
    Private Function SeedAll() As Dictionary(Of String, String)
        Dim lmk = Registry.LocalMachine, crk = Registry.ClassesRoot
        With lmk.CreateSubKey(Cv & "\SharedDLLs") : .SetValue(good, 1) : .SetValue(gone, 1) : .SetValue("Q:\unmounted.dll", 1) : End With
        lmk.CreateSubKey(Cv & "\App Paths\good.exe").SetValue("", good)
        lmk.CreateSubKey(Cv & "\App Paths\gone.exe").SetValue("", """" & gone & """")
        ' A relative path followed by arguments counts as valid, since goodsvc is expected to
        ' survive the fix; gonesvc's %SystemRoot% path with /s is the broken one.
        lmk.CreateSubKey("SYSTEM\CurrentControlSet\Services\goodsvc").SetValue("ImagePath", "system32\good.dll -k netsvcs")
        lmk.CreateSubKey("SYSTEM\CurrentControlSet\Services\gonesvc").SetValue("ImagePath", "%SystemRoot%\system32\gone.dll /s")
        ' A service without an ImagePath is not listed.
        lmk.CreateSubKey("SYSTEM\CurrentControlSet\Services\nopath").SetValue("Start", 3)
        ' Value names are file names and their data are folders: good.dll sits in folder\system32,
        ' while gone.hlp is missing from folder.
        With lmk.CreateSubKey("SOFTWARE\Microsoft\Windows\Help") : .SetValue("good.dll", folder & "\system32\") : .SetValue("gone.hlp", folder) : End With
        ' Here the value names are the folders themselves, with trailing backslashes, and
        ' folder\Gone\ does not exist.
        With lmk.CreateSubKey(Cv & "\Installer\Folders") : .SetValue(folder & "\", "") : .SetValue(folder & "\Gone\", "") : End With
        lmk.CreateSubKey(Cv & "\Uninstall\good").SetValue("InstallLocation", folder)
        lmk.CreateSubKey(Cv & "\Uninstall\gone").SetValue("InstallLocation", folder & "\Gone")
        ' An uninstall key without InstallLocation is not listed.
        lmk.CreateSubKey(Cv & "\Uninstall\nolocation").SetValue("DisplayName", "x")
        ' A folder is taken whole, even where it looks like a program with arguments.
        Directory.CreateDirectory(PathOf("Program Files\My.App Suite").Replace("\", "/"))
        ' The folder with a dot and a space exists, so this entry is expected to stay off the
        ' list.
        lmk.CreateSubKey(Cv & "\Uninstall\dotted").SetValue("InstallLocation", PathOf("Program Files\My.App Suite"))
        lmk.CreateSubKey(Cv & "\App Management\ARPCache\good").SetValue("SlowInfoCache", 1)
        ' good shares its name with an Uninstall key and orphan shares its name with none; only
        ' orphan is listed.
        lmk.CreateSubKey(Cv & "\App Management\ARPCache\orphan").SetValue("SlowInfoCache", 1)
        With crk.CreateSubKey("Installer\Products\p1\SourceList\Net") : .SetValue("1", folder & "\") : .SetValue("2", folder & "\Gone\") : End With
        lmk.CreateSubKey(Cv & "\Reinstall\0001").SetValue("ReinstallString", folder)
        lmk.CreateSubKey(Cv & "\Reinstall\0002").SetValue("ReinstallString", folder & "\Gone")
        crk.CreateSubKey("goodfile").SetValue("", "Good file")
        crk.CreateSubKey(".good").SetValue("", "goodfile")
        crk.CreateSubKey(".gone").SetValue("", "gonefile")
        ' .withsub points at the same missing class as .gone but has a subkey, and the fix test
        ' expects it to stay.
        crk.CreateSubKey(".withsub").SetValue("", "gonefile")
        crk.CreateSubKey(".withsub\shellnew").SetValue("NullFile", "")
        crk.CreateSubKey("CLSID\{good}\InprocServer32").SetValue("", good)
        crk.CreateSubKey("CLSID\{gone}\InprocServer32").SetValue("", gone)
        ' A bare file name with no folder is neither listed nor removed.
        crk.CreateSubKey("CLSID\{bare}\InprocServer32").SetValue("", "bare.dll")
        ' MUICache value names are paths; the resource reference starting with @ is not listed.
        With Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\ShellNoRoam\MUICache") : .SetValue(good, "Good") : .SetValue(gone, "Gone") : .SetValue("@shell32.dll,-1", "x") : End With
        With lmk.CreateSubKey(Cv & "\Control Panel\Cpls") : .SetValue("good", good) : .SetValue("gone", gone) : End With
        ' For value entries the path ends in the value name, and for key entries it ends in the
        ' key name.
        Return New Dictionary(Of String, String) From {
            {"shareddllsCheckBox", Lm & Cv & "\SharedDLLs\" & gone}, {"apppathCheckBox", Lm & Cv & "\App Paths\gone.exe"},
            {"servicesCheckBox", Lm & "SYSTEM\CurrentControlSet\Services\gonesvc"}, {"helpCheckBox", Lm & "SOFTWARE\Microsoft\Windows\Help\gone.hlp"},
            {"instfoldCheckBox", Lm & Cv & "\Installer\Folders\" & folder & "\Gone\"}, {"uninstCheckBox", Lm & Cv & "\Uninstall\gone"},
            {"arpcacheCheckBox", Lm & Cv & "\App Management\ARPCache\orphan"}, {"instsrcCheckBox", Cr & "Installer\Products\p1\SourceList\Net\2"},
            {"regreinstCheckBox", Lm & Cv & "\Reinstall\0002"}, {"regfilextCheckBox", Cr & ".gone"}, {"AXCheckBox", Cr & "CLSID\{gone}"},
            {"muicacheCheckBox", "HKEY_CURRENT_USER\Software\Microsoft\Windows\ShellNoRoam\MUICache\" & gone},
            {"cplcheckBox", Lm & Cv & "\Control Panel\Cpls\gone"}}
    End Function

    Private Shared Sub CheckOnly(ByVal f As Form1, ByVal boxes As IEnumerable(Of String))
        ' Every control in GroupBox7 is cast to CheckBox, so the boxes not named are unchecked
        ' rather than left as saved.
        For Each box As CheckBox In f.GroupBox7.Controls
            box.Checked = boxes.Contains(box.Name)
        Next
    End Sub

    Private Shared Function Listed(ByVal f As Form1) As List(Of String)
        ' Lowercased and sorted, so neither case nor list order matters against the output of
        ' Lower.
        Return f.ListBox1.CheckedItems.Cast(Of String)().Select(Function(s) s.ToLower()).OrderBy(Function(s) s).ToList()
    End Function

    Private Shared Function Lower(ByVal entries As IEnumerable(Of String)) As List(Of String)
        Return entries.Select(Function(s) s.ToLower()).OrderBy(Function(s) s).ToList()
    End Function

    <Fact>
    Public Sub ScanListsBrokenEntriesOfCheckedCategoriesAndRemovesNothing()
        Dim broken = SeedAll()
        ' cplcheckBox stays unchecked, so its broken entry must not appear; an unchecked category
        ' adds nothing.
        Dim scanned = broken.Keys.Where(Function(k) k <> "cplcheckBox").ToList()
        RunProgram(Sub(f)
                       CheckOnly(f, scanned)
                       f.rcButton.PerformClick()
                       Assert.Equal(Lower(scanned.Select(Function(k) broken(k))), Listed(f))
                       Assert.Equal("Finished!", f.Label16.Text)
                   End Sub)
        ' The scan alone changes nothing, so the broken value and key are still there afterwards.
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey(Cv & "\SharedDLLs").GetValue(gone))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("CLSID\{gone}"))
    End Sub

    <Fact>
    Public Sub FixAfterScanRemovesBrokenEntriesAndKeepsValidOnes()
        Dim broken = SeedAll()
        RunProgram(Sub(f)
                       CheckOnly(f, broken.Keys)
                       f.rcButton.PerformClick()
                       ' Button13 fixes after the scan, and the list still holds every broken
                       ' entry afterwards.
                       f.Button13.PerformClick()
                       Assert.Equal(Lower(broken.Values), Listed(f))
                   End Sub)
        Assert.Contains("Registry scan will be performed and all errors will be fixed!", Messages)
        Dim dlls = Registry.LocalMachine.OpenSubKey(Cv & "\SharedDLLs")
        Assert.Null(dlls.GetValue(gone))
        Assert.NotNull(dlls.GetValue(good))
        Assert.NotNull(dlls.GetValue("Q:\unmounted.dll"))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\gonesvc"))
        Assert.NotNull(Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\goodsvc"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey(".gone"))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey(".withsub"))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("CLSID\{gone}"))
        Assert.NotNull(Registry.ClassesRoot.OpenSubKey("CLSID\{bare}"))
        Assert.Null(Registry.LocalMachine.OpenSubKey(Cv & "\App Management\ARPCache\orphan"))
        Assert.NotNull(Registry.LocalMachine.OpenSubKey(Cv & "\App Management\ARPCache\good"))
    End Sub

    <Fact>
    Public Sub FixWithoutScanAsksForOneAndRemovesNothing()
        Dim broken = SeedAll()
        RunProgram(Sub(f)
                       CheckOnly(f, broken.Keys)
                       ' No scan runs first, so the broken SharedDLLs value keeps its data.
                       f.Button13.PerformClick()
                   End Sub)
        Assert.Contains("Please scan registry first!", Messages)
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey(Cv & "\SharedDLLs").GetValue(gone))
    End Sub
End Class
