' Partial form class holding the handlers for the form's tool buttons and menus. Most buttons
' start a Windows utility and block until it exits. Others rebuild the WMI repository, reset
' Security Center values, queue a file for deletion at the next boot, toggle the dial-up
' phonebook's read-only flag, or apply the checked tweaks through optimize. Preset menu items
' write every cleaning flag into My.Settings and then call readsettings so the bound check boxes
' show them. Form1_Load fills the shared fields logfile, datadir, allusersappdata and devicenames,
' and FormClosed closes logfile again. The registry fix relies on regana being set by a prior scan
' in rcButton_Click.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mirrors the Win32 SHQUERYRBINFO layout that SHQueryRecycleBin fills. VB structures default
    ''' to sequential layout, so the field order must stay as is. cbSize has to hold the structure's
    ''' byte size before such a call.
    ''' </summary>
    Public Structure SHQUERYRBINFO
        Dim cbSize As Int32
        ''' <summary>
        ''' Total size in bytes of the items in the recycle bin, split into two 32-bit halves.
        ''' </summary>
        Dim i64Size As ULARGE_INTEGER
        Dim i64NumItems As ULARGE_INTEGER
    End Structure

    ''' <summary>
    ''' An unsigned 64-bit value stored as HighPart * 2^32 + LowPart. For example, 5368709120 bytes
    ''' gives HighPart 1 and LowPart 1073741824. Because the fields are Int32, a half at or above
    ''' 2^31 reads back as a negative number.
    ''' </summary>
    Public Structure ULARGE_INTEGER
        Dim LowPart As Int32
        Dim HighPart As Int32
    End Structure


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Try
            ' WaitForExit blocks the UI thread, so the form stops responding until netsh ends. If
            ' the executable can't be started, Process.Start throws and the catch shows the
            ' message.
            Dim eproc As Process = Process.Start("netsh.exe", "dump")
            eproc.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Try
            ' Same start-and-wait pattern as the other utility buttons, this time running sfc with
            ' /scannow.
            Dim eproc As Process = Process.Start("sfc.exe", "/scannow")
            eproc.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' sigverif is started with no arguments, and the handler only returns once its window
            ' has been closed.
            Dim eproc As Process = Process.Start("sigverif.exe")
            eproc.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' defrag is started through a full path built from the shared windir field. Its
            ' arguments are passed unchanged as "c: -b", so only drive C: is targeted.
            Dim eproc As Process = Process.Start(windir & "\System32\defrag.exe", "c: -b")
            eproc.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            ' Runs sfc with /purgecache and waits for it, using the same error handling as the
            ' other utility buttons.
            Dim eproc As Process = Process.Start("sfc.exe", "/purgecache")
            eproc.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' This Process.Start sits outside any Try. net exits with 0 only when the stop succeeded,
        ' and any other code skips both the repository delete and the restart.
        Dim eproc As Process = Process.Start("net", "stop winmgmt")
        eproc.WaitForExit()
        If eproc.ExitCode = 0 Then
            Try
                ' Removes the repository folder and everything below it. If this fails, the catch
                ' only warns, and the service is still restarted, so WMI is not left stopped.
                My.Computer.FileSystem.DeleteDirectory(windir & "\system32\wbem\Repository", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch ex As Exception
                MsgBox("Failed to delete the repository!", MsgBoxStyle.Exclamation)
            End Try
            ' The eproc variable is reused for the restart, and its exit code decides whether the
            ' start-failure warning appears.
            eproc = Process.Start("net", "start winmgmt")
            eproc.WaitForExit()
            If eproc.ExitCode <> 0 Then
                MsgBox("Failed to start Windows Management Instrumentation!", MsgBoxStyle.Exclamation)
            End If
        Else
            MsgBox("Operation not perfomed, failed to stop Windows Management Instrumentation!", MsgBoxStyle.Exclamation)
        End If
        ' This registry block runs whether or not the WMI steps succeeded.
        Try
            ' A missing key yields Nothing, so SetValue throws and the catch reports the failure.
            ' An Integer is stored as a DWORD.
            Dim security_center As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Security Center", True)
            ' Writing 0 into each of the five values puts them back to an unset state in one pass.
            security_center.SetValue("AntiVirusDisableNotify", 0)
            security_center.SetValue("FirewallDisableNotify", 0)
            security_center.SetValue("UpdatesDisableNotify", 0)
            security_center.SetValue("AntiVirusOverride", 0)
            security_center.SetValue("FirewallOverride", 0)
            security_center.Close()
        Catch ex As Exception
            MsgBox("Failed ro reset registry values!", MsgBoxStyle.Exclamation)
        End Try
        ' The reboot prompt appears on every path through this handler, including after failures
        ' above.
        MsgBox("Please reboot Windows!", MsgBoxStyle.Information)
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Nothing happens if the dialog is cancelled.
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim filetorem As String
            Dim setkey As RegistryKey
            Dim regkey As RegistryKey
            Dim regdata As String()
            filetorem = OpenFileDialog1.FileName
            setkey = My.Computer.Registry.LocalMachine
            ' Without admin rights the key can't be opened for writing.
            Try
                regkey = setkey.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager", True)
            Catch ex As Exception
                MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
                Exit Sub
            End Try
            ' GetValue returns Nothing when the value doesn't exist yet. An existing MultiString
            ' value comes back as a String array.
            regdata = regkey.GetValue("PendingFileRenameOperations")
            If regdata Is Nothing Then
                ' regchange(1) declares two elements, indexes 0 and 1, which form one
                ' source/destination pair.
                Dim regchange(1) As String
                ' PendingFileRenameOperations holds pairs of NT paths, hence the \??\ prefix. An
                ' empty destination tells Windows to delete the source at the next boot instead of
                ' renaming it.
                regchange(0) = "\??\" & filetorem
                regchange(1) = ""
                regkey.SetValue("PendingFileRenameOperations", regchange, Microsoft.Win32.RegistryValueKind.MultiString)
            Else
                Dim elcount As Integer
                elcount = regdata.Length
                ' Existing pairs are kept and a new pair is appended. For example, 4 entries are
                ' resized to 6, and slots 4 and 5 receive the new path and the empty destination.
                Array.Resize(Of String)(regdata, elcount + 2)
                regdata(elcount) = "\??\" & filetorem
                regdata(elcount + 1) = ""
                regkey.SetValue("PendingFileRenameOperations", regdata, Microsoft.Win32.RegistryValueKind.MultiString)
            End If
            ' The key is closed only on the success path, since an exception while opening it
            ' exits the sub earlier.
            regkey.Close()
        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' allusersappdata has to be set first, which Form1_Load does.
        Dim pbkfile As String = allusersappdata & "\Microsoft\Network\Connections\Pbk\rasphone.pbk"
        If My.Computer.FileSystem.FileExists(pbkfile) Then
            ' The equality test matches only when ReadOnly is the sole attribute. A file that is
            ' ReadOnly plus Archive counts as not read-only and is set to ReadOnly alone. Either
            ' branch replaces all other attributes.
            If IO.File.GetAttributes(pbkfile) = IO.FileAttributes.ReadOnly Then
                IO.File.SetAttributes(pbkfile, IO.FileAttributes.Normal)
            Else
                IO.File.SetAttributes(pbkfile, IO.FileAttributes.ReadOnly)
            End If
        End If
        ' Refreshes the status label so it matches the new attribute.
        checkrasphonestatus()
    End Sub

    Private Sub OptimizeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The maximum is 6 because there is one step per tweak. Each step increments the bar
        ' whether or not its box is checked, so the bar always ends full.
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 6

        If AutoLayoutCheck.Checked Then
            optimize.EnableAutoLayout()
        End If
        ProgressBar1.Increment(1)

        If RestoreCheck.Checked Then
            optimize.LimitRestore()
        End If
        ProgressBar1.Increment(1)

        If priCheckBox.Checked Then
            optimize.setCPUPri()
        End If
        ProgressBar1.Increment(1)

        If FDRAMCheckBox.Checked Then
            optimize.setfastdram()
        End If
        ProgressBar1.Increment(1)

        If PCICheckBox.Checked Then
            optimize.setpciconcur()
        End If
        ProgressBar1.Increment(1)

        If AGPCheckBox.Checked Then
            optimize.setagpconcur()
        End If
        ProgressBar1.Increment(1)

        MsgBox("Tweaks applied, please reboot!")
    End Sub

    Private Sub BasicToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BasicToolStripMenuItem.Click
        ' Every preset assigns all 30 flags, so nothing from an earlier preset carries over. This
        ' one leaves most system-level flags off.
        My.Settings.cutemp = True
        My.Settings.jcu = True
        My.Settings.itemp = True
        My.Settings.iecookies = True
        My.Settings.iehist = True
        My.Settings.recent = True
        My.Settings.ujc = False
        My.Settings.cb = True
        My.Settings.recycl = True
        My.Settings.downinst = False
        My.Settings.owp = True
        My.Settings.drivercache = False
        My.Settings.spib = False
        My.Settings.wub = False
        My.Settings.wt = True
        My.Settings.pf = False
        My.Settings.lay = True
        My.Settings.dwl = False
        My.Settings.hib = False
        My.Settings.rp = False
        My.Settings.regpack = False
        My.Settings.sdd = False
        My.Settings.hfb = False
        My.Settings.lastgood = False
        My.Settings.instshield = False
        My.Settings.msochk = False
        My.Settings.rb = False
        My.Settings.id = False
        My.Settings.ieu = False
        My.Settings.logf = False
        ' Without this call, the bound check boxes would keep showing the previous values.
        readsettings()
    End Sub

    Private Sub AdvancedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdvancedToolStripMenuItem.Click
        ' Compared with Basic, this preset also turns on downinst, spib, wub, pf, dwl, hfb, rb,
        ' id, ieu and logf.
        My.Settings.cutemp = True
        My.Settings.jcu = True
        My.Settings.itemp = True
        My.Settings.iecookies = True
        My.Settings.iehist = True
        My.Settings.recent = True
        My.Settings.ujc = False
        My.Settings.cb = True
        My.Settings.recycl = True
        My.Settings.downinst = True
        My.Settings.owp = True
        My.Settings.drivercache = False
        My.Settings.spib = True
        My.Settings.wub = True
        My.Settings.wt = True
        My.Settings.pf = True
        My.Settings.lay = True
        My.Settings.dwl = True
        My.Settings.hib = False
        My.Settings.rp = False
        My.Settings.regpack = False
        My.Settings.sdd = False
        My.Settings.hfb = True
        My.Settings.lastgood = False
        My.Settings.instshield = False
        My.Settings.msochk = False
        My.Settings.rb = True
        My.Settings.id = True
        My.Settings.ieu = True
        My.Settings.logf = True
        readsettings()
    End Sub

    Private Sub AggressiveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AggressiveToolStripMenuItem.Click
        ' The warning is informational only, and the flags are written right after it is closed.
        MsgBox("Aggressive mode can be dangerous, use at your own risk!", MsgBoxStyle.Exclamation)
        ' All flags except ujc become True. drivercache, hib, regpack, lastgood and instshield are
        ' set True only by this preset.
        My.Settings.cutemp = True
        My.Settings.jcu = True
        My.Settings.itemp = True
        My.Settings.iecookies = True
        My.Settings.iehist = True
        My.Settings.recent = True
        My.Settings.ujc = False
        My.Settings.cb = True
        My.Settings.recycl = True
        My.Settings.downinst = True
        My.Settings.owp = True
        My.Settings.drivercache = True
        My.Settings.spib = True
        My.Settings.wub = True
        My.Settings.wt = True
        My.Settings.pf = True
        My.Settings.lay = True
        My.Settings.dwl = True
        My.Settings.hib = True
        My.Settings.rp = True
        My.Settings.regpack = True
        My.Settings.sdd = True
        My.Settings.hfb = True
        My.Settings.lastgood = True
        My.Settings.instshield = True
        My.Settings.msochk = True
        My.Settings.rb = True
        My.Settings.id = True
        My.Settings.ieu = True
        My.Settings.logf = True
        readsettings()
    End Sub

    Private Sub AllSAFEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AllSAFEToolStripMenuItem.Click
        ' Compared with Advanced, this preset adds rp, sdd and msochk, while still leaving
        ' drivercache, hib, regpack, lastgood and instshield off.
        My.Settings.cutemp = True
        My.Settings.jcu = True
        My.Settings.itemp = True
        My.Settings.iecookies = True
        My.Settings.iehist = True
        My.Settings.recent = True
        My.Settings.ujc = False
        My.Settings.cb = True
        My.Settings.recycl = True
        My.Settings.downinst = True
        My.Settings.owp = True
        My.Settings.drivercache = False
        My.Settings.spib = True
        My.Settings.wub = True
        My.Settings.wt = True
        My.Settings.pf = True
        My.Settings.lay = True
        My.Settings.dwl = True
        My.Settings.hib = False
        My.Settings.rp = True
        My.Settings.regpack = False
        My.Settings.sdd = True
        My.Settings.hfb = True
        My.Settings.lastgood = False
        My.Settings.instshield = False
        My.Settings.msochk = True
        My.Settings.rb = True
        My.Settings.id = True
        My.Settings.ieu = True
        My.Settings.logf = True
        readsettings()
    End Sub

    Private Sub NoneSelectedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoneSelectedToolStripMenuItem.Click
        ' Clears every flag. ujc is False in every preset, so no menu item here ever turns it on.
        My.Settings.cutemp = False
        My.Settings.jcu = False
        My.Settings.itemp = False
        My.Settings.iecookies = False
        My.Settings.iehist = False
        My.Settings.recent = False
        My.Settings.ujc = False
        My.Settings.cb = False
        My.Settings.recycl = False
        My.Settings.downinst = False
        My.Settings.owp = False
        My.Settings.drivercache = False
        My.Settings.spib = False
        My.Settings.wub = False
        My.Settings.wt = False
        My.Settings.pf = False
        My.Settings.lay = False
        My.Settings.dwl = False
        My.Settings.hib = False
        My.Settings.rp = False
        My.Settings.regpack = False
        My.Settings.sdd = False
        My.Settings.hfb = False
        My.Settings.lastgood = False
        My.Settings.instshield = False
        My.Settings.msochk = False
        My.Settings.rb = False
        My.Settings.id = False
        My.Settings.ieu = False
        My.Settings.logf = False
        readsettings()
    End Sub

    ''' <summary>
    ''' Mono's data bindings do not follow My.Settings' PropertyChanged, so the check boxes read a
    ''' preset's values back from My.Settings.
    ''' </summary>
    Private Sub readsettings()
        ' BindingContext(My.Settings) collects the bindings of every control bound to the settings
        ' object. ReadValue pulls each current value into its control.
        For Each settingbinding As Binding In BindingContext(My.Settings).Bindings
            settingbinding.ReadValue()
        Next
    End Sub

    ''' <summary>
    ''' Uses the same exact-equality test as Button9. If the phonebook file is missing, the label is
    ''' left as it was.
    ''' </summary>
    Private Sub checkrasphonestatus()
        Dim pbkfile As String = allusersappdata & "\Microsoft\Network\Connections\Pbk\rasphone.pbk"
        If My.Computer.FileSystem.FileExists(pbkfile) Then
            If IO.File.GetAttributes(pbkfile) = IO.FileAttributes.ReadOnly Then
                Label13.Text = "Status: protected"
            Else
                Label13.Text = "Status: unprotected"
            End If
        End If
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The log is opened in append mode, so entries from earlier runs are kept. The writer
        ' stays open until Form1_FormClosed.
        logfile = New StreamWriter(logfilename, True)
        If Not IsUserAnAdmin() Then
            MsgBox("This application should run with administrator privileges! On Vista/7 disable UAC!", MsgBoxStyle.Exclamation)
        End If
        Me.Text = My.Application.Info.ProductName & " - " & My.Application.Info.Version.ToString & " " & My.Application.Info.Copyright
        ' Keeps the last path segment of appdata, including its leading backslash. For example, a
        ' path ending in \Data\Tool gives "\Tool", which the next line adds to the all-users
        ' profile path.
        datadir = appdata.Substring(appdata.LastIndexOf("\"), (appdata.Length - appdata.LastIndexOf("\")))
        allusersappdata = Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & datadir

        ' Not binds after the comparisons, so this reads as major is not 5 or minor is not 1. It
        ' is true for every version except 5.1. On those systems GroupBox4 is disabled.
        If Not Environment.OSVersion.Version.Major = 5 Or Not Environment.OSVersion.Version.Minor = 1 Then
            MsgBox("This application is designed for Windows XP! It works under 7/Vista/Windows 2000, it does not support Windows 98/ME!", MsgBoxStyle.Exclamation)
            GroupBox4.Enabled = False
        End If

        ' Starts devicenames as an empty String array, so the loop can grow it one slot per match.
        devicenames = Array.CreateInstance(System.Type.GetType("System.String"), 0)
        ' Opened read-only, because only the value names are needed.
        Dim mdregkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\MountedDevices")
        Dim mdval As String() = mdregkey.GetValueNames
        mdregkey.Close()
        Dim arrpos As Integer = 0
        For Each devtry As String In mdval
            ' Only the \DosDevices\ entries are kept, with the prefix removed, so "\DosDevices\C:"
            ' becomes "C:". Other value names are skipped.
            If devtry.StartsWith("\DosDevices\") Then
                arrpos = arrpos + 1
                Array.Resize(Of String)(devicenames, arrpos)
                devicenames(arrpos - 1) = devtry.Substring("\DosDevices\".Length)
            End If
        Next
        checkrasphonestatus()
        ' The first two boxes are only ticked when their check passes and otherwise stay enabled.
        ' The last four are disabled when their check fails, so those tweaks can't be chosen.
        If optimize.checkAutoLayout Then
            AutoLayoutCheck.Checked = True
        End If
        If optimize.checkLimitRestore Then
            RestoreCheck.Checked = True
        End If
        If optimize.checkcpupri Then
            priCheckBox.Checked = True
        Else
            priCheckBox.Enabled = False
        End If
        If optimize.checkfastdram Then
            FDRAMCheckBox.Checked = True
        Else
            FDRAMCheckBox.Enabled = False
        End If
        If optimize.checkpciconcur Then
            PCICheckBox.Checked = True
        Else
            PCICheckBox.Enabled = False
        End If
        If optimize.checkagpconcur Then
            AGPCheckBox.Checked = True
        Else
            AGPCheckBox.Enabled = False
        End If
    End Sub

    Private Sub rcButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rcButton.Click
        ' Clearing fixreg makes analReg run as a scan only. Setting regana afterwards is what
        ' unlocks Button13.
        fixreg = False
        analized = False
        regcleaner.analReg()
        regana = True
    End Sub

    Private Sub SimpleSystemCleanerPageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimpleSystemCleanerPageToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Process.Start("Explorer.exe", appdata & "\LayoutIniClean.log")
    End Sub

    Private Sub VersionHistoryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VersionHistoryToolStripMenuItem.Click
        Dialog1.Show()
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' The fix needs a prior scan. regana is cleared below on every path, so each fix, cancel
        ' or refusal requires a new scan.
        If regana Then
            Dim result As DialogResult
            result = MsgBox("Registry scan will be performed and all errors will be fixed!", MsgBoxStyle.OkCancel)
            If result = DialogResult.OK Then
                ' fixreg must be set before analReg runs, so that this second pass repairs the
                ' entries instead of only listing them.
                fixreg = True
                regcleaner.analReg()
            Else
                ListBox1.Items.Clear()
            End If
        Else
            MsgBox("Please scan registry first!", MsgBoxStyle.Exclamation)
        End If
        regana = False
    End Sub


    Private Sub CleanLayout()
        ' The cleaned copy is written to a temporary file and only replaces Layout.ini once every
        ' line has been processed.
        Dim tmplayoutfile As String = windir & "\PREFETCH\Layout_new.ini"
        Dim layoutfile As String = windir & "\PREFETCH\Layout.ini"

        Dim strm As StreamReader = Nothing
        Dim nwstrm As StreamWriter = Nothing
        Dim erlogfl As StreamWriter = Nothing
        Dim cline As String

        If My.Computer.FileSystem.FileExists(layoutfile) Then
            Try
                ' The file is read and written as UTF-16 (Encoding.Unicode), so the rewritten file
                ' keeps the same encoding.
                strm = New System.IO.StreamReader(layoutfile, System.Text.Encoding.Unicode)
                nwstrm = New StreamWriter(tmplayoutfile, False, System.Text.Encoding.Unicode)
                erlogfl = New StreamWriter(appdata & "\LayoutIniClean.log", True)
                ' A timestamp starts each run's block of removed entries in the appending log.
                erlogfl.WriteLine(DateTime.Now)
                While Not strm.EndOfStream
                    cline = strm.ReadLine
                    ' Lines containing [OptimalLayoutFile], Version=, $EXTEND or $MFT are copied
                    ' unchanged. Every other line is kept only if the path it names exists.
                    If Not cline.Contains("[OptimalLayoutFile]") Then
                        If Not cline.Contains("Version=") Then
                            If Not cline.Contains("$EXTEND") Then
                                If Not cline.Contains("$MFT") Then
                                    If cline.EndsWith("\") Then
                                        'check for extern directory
                                        If My.Computer.FileSystem.DirectoryExists(cline) Then
                                            nwstrm.WriteLine(cline)
                                        Else
                                            erlogfl.WriteLine(cline)
                                        End If
                                    Else
                                        'check for extern file
                                        If My.Computer.FileSystem.FileExists(cline) Then
                                            nwstrm.WriteLine(cline)
                                        Else
                                            erlogfl.WriteLine(cline)
                                        End If
                                    End If
                                Else
                                    nwstrm.WriteLine(cline)
                                End If
                            Else
                                nwstrm.WriteLine(cline)
                            End If

                        Else
                            nwstrm.WriteLine(cline)
                        End If
                    Else
                        nwstrm.WriteLine(cline)
                    End If

                End While
                ' The streams must be closed before the delete and rename, or the files are still
                ' in use.
                strm.Close()
                nwstrm.Close()
                erlogfl.Close()
                My.Computer.FileSystem.DeleteFile(layoutfile)
                ' RenameFile takes only the new name, so the temporary file keeps its PREFETCH
                ' folder.
                My.Computer.FileSystem.RenameFile(tmplayoutfile, "Layout.ini")
            Catch ex As Exception
                ' On failure each opened stream is closed and the original Layout.ini is left in
                ' place. The temporary file may remain.
                If strm IsNot Nothing Then strm.Close()
                If nwstrm IsNot Nothing Then nwstrm.Close()
                If erlogfl IsNot Nothing Then erlogfl.Close()
                MsgBox("Error Layout.ini cleaner!")
            End Try
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The wait cursor shows while ProcessIdleTasks blocks the UI thread.
        Cursor.Current = Cursors.WaitCursor
        ProcessIdleTasks()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Flushes and closes the writer that Form1_Load opened, so buffered log lines reach the
        ' file.
        logfile.Flush()
        logfile.Close()
    End Sub

    Private Sub LogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogToolStripMenuItem.Click
        If My.Computer.FileSystem.FileExists(logfilename) Then
            ' Explorer is passed the log path to open. The menu item does nothing if no log exists
            ' yet.
            Process.Start("Explorer.exe", logfilename)
        End If
    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        ' Runs msdtc with -resetlog and blocks until it exits. An exit code of 0 is reported as
        ' success and any other code as failure.
        Dim eproc As Process = Process.Start("msdtc.exe", "-resetlog")
        eproc.WaitForExit()
        If eproc.ExitCode = 0 Then
            MsgBox("Fix Done!", MsgBoxStyle.Information)
        Else
            MsgBox("Unable to fix", MsgBoxStyle.Exclamation)
        End If
    End Sub

End Class
