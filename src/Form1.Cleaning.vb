' Scans the locations chosen by the check boxes, totals their size and lists them, then deletes
' the checked entries; a third button resets the TCP/IP stack. Both scan and clean run
' synchronously on the UI thread and share form state. The analyze handler adds bytes to the
' form-level filesize and paths to ListBox1, and sets analized only when it runs to the end. The
' clean handler refuses to run unless analized is set and clears it when done, so every clean
' needs a fresh analysis. Files that cannot be deleted are queued in the registry for removal at
' the next boot.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Security.AccessControl

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs the analysis sections in a fixed order, one per check box. Each section advances
    ''' ProgressBar1 by exactly one step whether or not its box is checked, so the bar always
    ''' reaches its maximum of 34. Sizes are summed into filesize and, where a path is listed, it is
    ''' added to ListBox1 as a checked item, which is what the clean handler later deletes.
    ''' </summary>
    Private Sub AnalyzeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles analyzeButton.Click
        Dim FIREFOXOPEN = False
        Dim IEOPEN = False

        ' Both handlers clear this flag before doing their own work.
        regana = False
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 34

        ListBox1.Items.Clear()
        ListBox1.SelectionMode = SelectionMode.One

        ' Starts each analysis at zero, so totals from an earlier run are never added twice.
        filesize = 0
        Label2.Text = "Total size to be freed: "

        Label16.Text = "Starting..."

        ' All work runs on the UI thread, so DoEvents is what lets the cursor, label and progress
        ' bar repaint between steps.
        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()

        ' Cancelling clears analized, so the clean handler refuses to run until a full analysis
        ' finishes.
        Dim result As DialogResult = MsgBox("Please close all running applications before proceeding with analysis!", MsgBoxStyle.OkCancel)
        If result = DialogResult.Cancel Then
            ListBox1.Items.Clear()
            analized = False
            Label16.Text = "Cancelled!"
            Exit Sub
        End If

        'ATI SUPPORT
        If CheckBox1.Checked Then
            Label16.Text = "ATI support files"
            Application.DoEvents()
            ' The short pause together with the DoEvents above keeps each step's label on screen
            ' long enough to be read; the same pattern repeats in every section.
            System.Threading.Thread.Sleep(300)
            analyze.atisupport()
        End If
        ProgressBar1.Increment(1)

        ' Firefox is checked once here and the result gates both the warning and the Firefox
        ' section below.
        Dim procs() As Process
        procs = Process.GetProcessesByName("firefox")
        If procs.Length > 0 Then
            FIREFOXOPEN = True
        End If

        ' Any running firefox process only skips the Firefox section; the other sections still
        ' run.
        If firefoxCheckBox.Checked And FIREFOXOPEN Then
            MsgBox("You have to close Firefox before running analysis, Firefox relative options will be skipped!", MsgBoxStyle.Exclamation)
        End If

        'FIREFOX
        If firefoxCheckBox.Checked And Not FIREFOXOPEN Then
            Label16.Text = "Firefox cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanfirefoxcache()
        End If
        ProgressBar1.Increment(1)

        'ADOBE FLASH
        If AdobeFlashCheckBox.Checked Then
            Label16.Text = "Adobe flash cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanadobecache()
        End If
        ProgressBar1.Increment(1)


        'APACHE
        If apacheCheckBox1.Checked Then
            Label16.Text = "Apache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanapache()
        End If
        ProgressBar1.Increment(1)

        'AVS
        If AVSCheckBox.Checked Then
            Label16.Text = "AVS"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanavs()
        End If
        ProgressBar1.Increment(1)

        'HOT FIX
        If hotfixCheckBox.Checked Then
            Label16.Text = "Hot fix"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanhotfix()
        End If
        ProgressBar1.Increment(1)

        'RECENT
        If recentCheckBox.Checked Then
            Label16.Text = "Recent"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanrecent()
        End If
        ProgressBar1.Increment(1)

        ' The procs array is reused for the Internet Explorer check, which gates the cookies,
        ' history and temporary files sections.
        procs = Process.GetProcessesByName("iexplore")
        If procs.Length > 0 Then
            IEOPEN = True
        End If

        ' The warning appears once, even when several IE options are checked, and all three IE
        ' sections are then skipped.
        If (cookiesCheckBox.Checked Or historyCheckBox.Checked Or tempintCheckBox.Checked) And IEOPEN Then
            MsgBox("You have to close Internet Explorer before running analysis, IE relative options will be skipped!", MsgBoxStyle.Exclamation)
        End If

        'COOKIES
        If cookiesCheckBox.Checked And Not IEOPEN Then
            Label16.Text = "IE Cookies"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleancookies()
        End If
        ProgressBar1.Increment(1)


        'HISTORY
        If historyCheckBox.Checked And Not IEOPEN Then
            Label16.Text = "IE History"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanhistory()
        End If
        ProgressBar1.Increment(1)

        'TEMP INTERNET
        If tempintCheckBox.Checked And Not IEOPEN Then
            Label16.Text = "IE Temporary Files"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanInternetTemp()
        End If
        ProgressBar1.Increment(1)

        'USER TEMP
        If UserTempchk.Checked Then
            Label16.Text = "User Temporary Files"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanCurrTemp()
        End If
        ProgressBar1.Increment(1)

        'WIN TEMP
        If WinTempchk.Checked Then
            Label16.Text = "Windows Temporary Files"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanWinTemp()
        End If
        ProgressBar1.Increment(1)

        'CLEAN PREFETCH
        If PrefetchCheck.Checked Then
            Label16.Text = "Old Prefetch Data"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanPrefetch()
        End If
        ProgressBar1.Increment(1)

        'CLEAN INSTALLATIONS
        If downinstCheckBox.Checked Then
            Label16.Text = "Downloaded Installations"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanDownInst()
        End If
        ProgressBar1.Increment(1)

        'CLEAN DRIVERS CACHE
        If drivercacheCheckBox.Checked Then
            Label16.Text = "Drivers Cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanDriverCache()
        End If
        ProgressBar1.Increment(1)

        'OFFLINE WEB FILES
        If offwebCheckBox.Checked Then
            Label16.Text = "Offline WEB Pages"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanOffWebPages()
        End If
        ProgressBar1.Increment(1)

        'JAVA
        If javaCheckBox.Checked Then
            Label16.Text = "JAVA Cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanJavaCache()
        End If
        ProgressBar1.Increment(1)

        'USER JAVA
        If userjavaCheckBox.Checked Then
            Label16.Text = "User JAVA Cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanUserJavaCache()
        End If
        ProgressBar1.Increment(1)

        If SP2CheckBox.Checked Then
            Label16.Text = "XP SP2 Backup"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanSP2()
        End If
        ProgressBar1.Increment(1)

        If xpupdatesCheckBox.Checked Then
            Label16.Text = "XP Updates Bakcup"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanXPUpdates()
        End If
        ProgressBar1.Increment(1)

        'DR WATSON LOG
        If drwatsonCheckBox.Checked Then
            Label16.Text = "Dr Watson Logs"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.DeleteDrWatsonLog()
        End If
        ProgressBar1.Increment(1)

        'HIBERNATION
        If HibCheckBox.Checked Then
            Label16.Text = "Hibernation"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            ' Only the size of hiberfil.sys is counted and nothing is added to the list; the clean
            ' handler removes the file by turning hibernation off, not by deleting it.
            If My.Computer.FileSystem.FileExists(homedrive & "\hiberfil.sys") Then
                Dim fi As FileInfo
                fi = My.Computer.FileSystem.GetFileInfo(homedrive & "\hiberfil.sys")
                filesize += fi.Length
            End If
        End If
        ProgressBar1.Increment(1)

        'RESTORE POINTS
        If RPCheckBox.Checked Then
            Label16.Text = "Restore Points"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanRestorePoints()
        End If
        ProgressBar1.Increment(1)

        'REGISTER PACKAGE
        If RegPackCheckBox.Checked Then
            Label16.Text = "Registered Packages"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanRegPack()
        End If
        ProgressBar1.Increment(1)

        'SOFTWARE DISTRIBUTION
        If SoftDistCheckBox.Checked Then
            Label16.Text = "Software Distributions"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.CleanSoftDist()

        End If
        ProgressBar1.Increment(1)

        'LAST GOOD CONFIG
        If lastgoodCheckBox.Checked Then
            Label16.Text = "Last Known Good Config"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanLASTGOOD()
        End If
        ProgressBar1.Increment(1)

        'INSTALSHLD LOGS
        If instshieldCheckBox.Checked Then
            Label16.Text = "Install Shield"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanInstallShield()
        End If
        ProgressBar1.Increment(1)

        'MSO CACHE
        If MSOCheck.Checked Then
            Label16.Text = "MSO Cache"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.cleanMSOCache()
        End If
        ProgressBar1.Increment(1)

        If reinstbackCheckBox.Checked Then
            Label16.Text = "Reinstall Backups"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            ' The folder itself is not added to the list here, unlike the installer and IE update
            ' folders below.
            analyze.recursiveGetFiles(windir & "\system32\ReinstallBackups")
        End If
        ProgressBar1.Increment(1)

        'REGISTERD INSTALLER
        If reginstallerCheckBox.Checked Then
            Label16.Text = "Installer Data"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            '''''INSTALLER DATA
            Dim found As Boolean = False
            Dim files() As String
            Dim dirs() As String

            ' Only directories whose names are wrapped in braces are candidates.
            dirs = Directory.GetDirectories(windir & "\Installer", "{*}")
            For Each d In dirs
                Dim regKey As RegistryKey
                Dim reg As RegistryKey
                Dim subkeys() As String

                ' The Products key is reopened for every candidate directory and closed after its
                ' scan.
                regKey = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey("Installer\Products", True)
                subkeys = regKey.GetSubKeyNames()
                Dim s As String
                Dim ProductIcon As String
                Dim ProductTransform As String
                ' A directory is treated as in use if any product's ProductIcon or Transforms
                ' value starts with its full path, compared without regard to case. Exit For
                ' leaves only this subkey loop.
                For Each s In subkeys
                    reg = regKey.OpenSubKey(s, True)
                    ProductIcon = reg.GetValue("ProductIcon")
                    ProductTransform = reg.GetValue("Transforms")
                    reg.Close()
                    If ProductIcon IsNot Nothing Then
                        If ProductIcon.StartsWith(d, StringComparison.CurrentCultureIgnoreCase) Then
                            found = True
                            Exit For
                        End If
                    End If
                    If ProductTransform IsNot Nothing Then
                        If ProductTransform.StartsWith(d, StringComparison.CurrentCultureIgnoreCase) Then
                            found = True
                            Exit For
                        End If
                    End If
                Next
                regKey.Close()
                ' A directory no product points to is sized and listed whole, so the clean handler
                ' removes it with all its contents.
                If Not found Then
                    analyze.recursiveGetFiles(d)
                    ListBox1.Items.Add(d, True)
                End If
                ' The flag is reset here so that a match for one directory does not carry over to
                ' the next.
                found = False
            Next


            'Installer Files
            found = False
            files = Directory.GetFiles(windir & "\Installer")
            Dim regKey2 As RegistryKey
            ' UserData holds one subkey per user, each with Products and Patches subkeys whose
            ' entries record the cached package path in LocalPackage.
            regKey2 = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Installer\UserData")
            Dim subkeys2() As String
            subkeys2 = regKey2.GetSubKeyNames()
            ' Each file is compared against every user, first against products and then against
            ' patches; a case-insensitive match on the full path marks the file as in use.
            For Each f In files
                For Each s2 In subkeys2
                    Dim userkey As RegistryKey
                    Dim products As RegistryKey
                    Dim productnames() As String
                    userkey = regKey2.OpenSubKey(s2)
                    products = userkey.OpenSubKey("Products")
                    ' OpenSubKey returns Nothing when a user has no Products key, so calling
                    ' GetSubKeyNames raises NullReferenceException. The handler logs it and moves
                    ' on to the patch check.
                    Try
                        productnames = products.GetSubKeyNames()
                        For Each s3 In productnames
                            Dim properties As RegistryKey = products.OpenSubKey(s3 & "\InstallProperties")
                            If properties IsNot Nothing Then
                                If String.Compare(properties.GetValue("LocalPackage"), f, True) = 0 Then
                                    found = True
                                    ' A product match skips the remaining products of this user;
                                    ' because found is now set, the patch search for this user is
                                    ' skipped too.
                                    GoTo inner
                                End If
                            End If
                        Next
                    Catch ex As NullReferenceException
                        logfile.WriteLine("Products subkey not found in " & userkey.ToString)
                    End Try
inner:
                    ' Patches are only searched when no product of this user matched. A missing
                    ' Patches key is caught and logged in the same way as a missing Products key.
                    If Not found Then
                        Dim patches As RegistryKey
                        Dim patchnames() As String
                        patches = userkey.OpenSubKey("Patches")
                        Dim sd As String
                        Try
                            patchnames = patches.GetSubKeyNames()
                            For Each sd In patchnames
                                Dim patch As RegistryKey
                                patch = patches.OpenSubKey(sd)
                                If String.Compare(patch.GetValue("LocalPackage"), f, True) = 0 Then
                                    found = True
                                    GoTo outer
                                End If
                            Next
                        Catch ex As NullReferenceException
                            logfile.WriteLine("patches subkey not found in " & userkey.ToString)
                            logfile.WriteLine(" searching for " & f)
                        End Try

                    End If
outer:
                Next
                ' A file no user refers to is sized and listed. The flag is then reset before the
                ' next file.
                If Not found Then
                    Dim ff As FileInfo
                    ff = My.Computer.FileSystem.GetFileInfo(f)
                    filesize = filesize + ff.Length
                    ListBox1.Items.Add(f, True)
                End If
                found = False
            Next
        End If
        ProgressBar1.Increment(1)

        'EXPLORER 7 UPDATES
        If Explorer7CheckBox.Checked Then
            Label16.Text = "IE7/IE8 Updates"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            Dim ie7 As String = windir & "\ie7"
            Dim ie7up As String = windir & "\ie7updates"
            Dim ie8 As String = windir & "\ie8"
            Dim ie8up As String = windir & "\ie8updates"
            ' Each IE folder is passed to recursiveGetFiles, but it is listed only if it exists,
            ' so missing folders add no entry to delete.
            analyze.recursiveGetFiles(ie7)
            If My.Computer.FileSystem.DirectoryExists(ie7) Then
                ListBox1.Items.Add(ie7, True)
            End If
            analyze.recursiveGetFiles(ie7up)
            If My.Computer.FileSystem.DirectoryExists(ie7up) Then
                ListBox1.Items.Add(ie7up, True)
            End If
            analyze.recursiveGetFiles(ie8)
            If My.Computer.FileSystem.DirectoryExists(ie8) Then
                ListBox1.Items.Add(ie8, True)
            End If
            analyze.recursiveGetFiles(ie8up)
            If My.Computer.FileSystem.DirectoryExists(ie8up) Then
                ListBox1.Items.Add(ie8up, True)
            End If
        End If
        ProgressBar1.Increment(1)

        'LOGS
        If logCheckBox.Checked Then
            Label16.Text = "Logs"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            ' Each pattern has its own Try block. An access error aborts only that pattern's whole
            ' recursive search, is logged, and the remaining patterns still run.
            Try
                Dim foundfiles As ReadOnlyCollection(Of String)
                foundfiles = My.Computer.FileSystem.GetFiles(windir, FileIO.SearchOption.SearchAllSubDirectories, "*.log")
                For Each foundfile As String In foundfiles
                    ' The lowercase comparison skips any .log file under a \config\ folder. This
                    ' filter applies only to the *.log pattern, not to the two text-file patterns
                    ' that follow.
                    If Not foundfile.ToLower.Contains("\config\") Then
                        Dim filex As FileInfo = My.Computer.FileSystem.GetFileInfo(foundfile)
                        filesize = filesize + filex.Length
                        ListBox1.Items.Add(foundfile, True)
                    End If
                Next
            Catch ex As UnauthorizedAccessException
                logfile.WriteLine(ex.Message)
            End Try
            Try
                Dim foundfiles As ReadOnlyCollection(Of String)
                foundfiles = My.Computer.FileSystem.GetFiles(windir, FileIO.SearchOption.SearchAllSubDirectories, "*log.txt")
                For Each foundfile As String In foundfiles
                    Dim filex As FileInfo = My.Computer.FileSystem.GetFileInfo(foundfile)
                    filesize = filesize + filex.Length
                    ListBox1.Items.Add(foundfile, True)
                Next
            Catch ex As UnauthorizedAccessException
                logfile.WriteLine(ex.Message)
            End Try
            Try
                Dim foundfiles As ReadOnlyCollection(Of String)
                foundfiles = My.Computer.FileSystem.GetFiles(windir, FileIO.SearchOption.SearchAllSubDirectories, "*log_*.txt")
                For Each foundfile As String In foundfiles
                    Dim filex As FileInfo = My.Computer.FileSystem.GetFileInfo(foundfile)
                    filesize = filesize + filex.Length
                    ListBox1.Items.Add(foundfile, True)
                Next
            Catch ex As UnauthorizedAccessException
                logfile.WriteLine(ex.Message)
            End Try
            ' SIGVERIF.TXT is checked only in the Windows folder itself, not in subfolders.
            Try
                If My.Computer.FileSystem.FileExists(windir & "\SIGVERIF.TXT") Then
                    Dim filex As FileInfo = My.Computer.FileSystem.GetFileInfo(windir & "\SIGVERIF.TXT")
                    filesize = filesize + filex.Length
                    ListBox1.Items.Add(windir & "\SIGVERIF.TXT", True)
                End If
            Catch ex As UnauthorizedAccessException
                logfile.WriteLine(ex.Message)
            End Try
        End If
        ProgressBar1.Increment(1)

        'RECYCLED
        If recycleCheckBox.Checked Then
            Label16.Text = "Recycled"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            Dim info As SHQUERYRBINFO
            With info
                ' The API reads cbSize to learn the structure size, so it has to be filled in
                ' before the call.
                .cbSize = Len(info)
            End With
            SHQueryRecycleBinA(homedrive, info)
            ' Rebuilds the 64-bit size from its two 32-bit halves; the mask keeps only the low 32
            ' bits, so a low part held as a negative signed value counts as unsigned. For example,
            ' HighPart 1 and LowPart 0xFFFFFFFF give 4294967296 + 4294967295 = 8589934591 bytes.
            filesize = filesize + info.i64Size.HighPart * 4294967296L + (info.i64Size.LowPart And &HFFFFFFFFL)
        End If
        ProgressBar1.Increment(1)

        If appleCheckBox.Checked Then
            Label16.Text = "Apple Caches"
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            analyze.recursiveGetFiles(allusersappdata & "\Apple Computer\Installer Cache")
        End If
        ProgressBar1.Increment(1)

        System.Threading.Thread.Sleep(300)
        ' The total is shown in whole kilobytes with group separators, so 5242880 bytes displays
        ' as 5,120 KB.
        Label2.Text = "Total size to clean: " & (filesize / 1024).ToString("#,###") & " KB"
        Label16.Text = "Finished!"

        Cursor.Current = Cursors.Default
        Application.DoEvents()

        ' The clean handler only runs once this is set, and this point is reached only when the
        ' whole analysis finishes.
        analized = True
    End Sub

    ''' <summary>
    ''' Deletes every checked entry in ListBox1 and counts the freed bytes. Failed deletions are
    ''' collected in results and, if the user agrees, queued in PendingFileRenameOperations. The
    ''' summary lines are appended even when the analysis gate fails, in which case both totals read
    ''' 0 KB.
    ''' </summary>
    Private Sub CleanButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CleanButton.Click
        Dim bytesnextboot As Long
        Dim bytescleaned As Long
        regana = False
        If Not analized Then
            MsgBox("Please analyze first!", MsgBoxStyle.Exclamation)
        Else
            Dim filesnextboot As Integer = 0
            bytesnextboot = 0
            Dim results As String() = {}
            bytescleaned = 0
            ProgressBar1.Value = 0
            ' One step per listed item plus the fixed steps for clipboard, recycle bin,
            ' hibernation and layout; the final Increment with the full maximum fills whatever
            ' remains.
            ProgressBar1.Maximum = ListBox1.Items.Count + 5
            Cursor.Current = Cursors.WaitCursor
            If clipCheckBox.Checked Then
                Label16.Text = "Cleaning clipboard..."
                Application.DoEvents()
                System.Threading.Thread.Sleep(300)
                My.Computer.Clipboard.Clear()
            End If
            ProgressBar1.Increment(1)
            If recycleCheckBox.Checked Then
                Label16.Text = "Cleaning recycle..."
                Application.DoEvents()
                System.Threading.Thread.Sleep(300)
                ' SHERB_NOCONFIRMATION empties the bin without a shell prompt. The icon update
                ' makes the desktop show the empty bin.
                SHEmptyRecycleBinA(Me.Handle, homedrive, SHERB_NOCONFIRMATION)
                SHUpdateRecycleBinIcon()
            End If
            ProgressBar1.Increment(1)
            If HibCheckBox.Checked Then
                Label16.Text = "Disabling Hibernate..."
                Application.DoEvents()
                System.Threading.Thread.Sleep(300)
                If My.Computer.FileSystem.FileExists(homedrive & "\hiberfil.sys") Then
                    Dim fi As FileInfo
                    fi = My.Computer.FileSystem.GetFileInfo(homedrive & "\hiberfil.sys")
                    ' The file's size is counted before powercfg runs and whatever powercfg's
                    ' result; WaitForExit keeps the next steps from starting until the command has
                    ' finished.
                    bytescleaned += fi.Length
                    Dim pr As Process
                    pr = Process.Start(windir & "\System32\powercfg.exe", "/H OFF")
                    pr.WaitForExit()
                End If
            End If
            ProgressBar1.Increment(1)
            Label16.Text = "Cleaning selected files..."
            Application.DoEvents()
            System.Threading.Thread.Sleep(300)
            'go through the items
            For Each item As String In ListBox1.CheckedItems
                ' A directory path is deleted with everything in it; on any failure only its path
                ' is logged and it is not queued for the next boot.
                If My.Computer.FileSystem.DirectoryExists(item) Then
                    Try
                        My.Computer.FileSystem.DeleteDirectory(item, FileIO.DeleteDirectoryOption.DeleteAllContents)
                    Catch ex As Exception
                        logfile.WriteLine(item)
                    End Try
                Else
                    Try
                        Dim attrs As System.IO.FileAttributes
                        attrs = System.IO.File.GetAttributes(item)
                        ' Read-only files cannot be deleted, so their attributes are reset to
                        ' Normal first; this also drops any other attributes the file had.
                        If (attrs And System.IO.FileAttributes.ReadOnly) > 0 Then
                            System.IO.File.SetAttributes(item, IO.FileAttributes.Normal)
                        End If

                        Dim f As FileInfo
                        f = My.Computer.FileSystem.GetFileInfo(item)
                        ' The length is read before deleting, since the file no longer exists
                        ' afterwards, and it is counted only once DeleteFile succeeds.
                        Dim filelen As Long = f.Length
                        My.Computer.FileSystem.DeleteFile(item)
                        bytescleaned += filelen
                    Catch ex As System.IO.FileNotFoundException

                    Catch ex As System.IO.IOException
                        'directly delete on next boot
                        Array.Resize(results, filesnextboot + 1)
                        results(filesnextboot) = item
                        filesnextboot += 1
                    Catch ex As Security.SecurityException

                    Catch ex As UnauthorizedAccessException
                        'directly delete on next boot
                        Array.Resize(results, filesnextboot + 1)
                        results(filesnextboot) = item
                        filesnextboot += 1
                    End Try

                End If
                ProgressBar1.Increment(1)
            Next
            'layout.ini
            If layoutiniCheckBox.Checked Then
                Label16.Text = "Cleaning Layout.ini..."
                Application.DoEvents()
                System.Threading.Thread.Sleep(300)
                CleanLayout()
            End If
            ProgressBar1.Increment(1)

            ' Once cleared, the list shows only the files queued for the next boot, checked,
            ' followed by the summary lines.
            ListBox1.Items.Clear()
            If filesnextboot > 0 Then
                For Each value As String In results
                    ' Only files that still exist add to the pending byte count, but every queued
                    ' path is listed.
                    If My.Computer.FileSystem.FileExists(value) Then
                        Dim f As FileInfo
                        f = My.Computer.FileSystem.GetFileInfo(value)
                        bytesnextboot += f.Length
                    End If
                    ListBox1.Items.Add(value, True)
                Next
                ListBox1.Refresh()
                Dim result As DialogResult = MessageBox.Show("Some files can not be deleted! Would you like to delete them on next boot?", "Confirm delete on next boot", MessageBoxButtons.YesNo)

                ' Declining sets bytesnextboot back to 0, so the summary then reports 0 KB pending.
                If result = DialogResult.Yes Then
                    ' Without admin rights the key can't be opened for writing.
                    Try
                        ' PendingFileRenameOperations is a multi-string of source and destination
                        ' pairs; an empty destination means the source is deleted at boot, and the
                        ' \??\ prefix marks an NT path. For two files it becomes "\??\C:\a", "",
                        ' "\??\C:\b", "".
                        Dim reg As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager", True)
                        Dim saveFS As String() = reg.GetValue("PendingFileRenameOperations")
                        If saveFS Is Nothing Then
                            ' In VB the upper bound is filesnextboot * 2 - 1, so the array has
                            ' exactly two slots per file.
                            Dim lFS(((filesnextboot * 2) - 1)) As String
                            Dim i As Integer = 0
                            For Each value As String In results
                                lFS(i) = "\??\" + value
                                lFS(i + 1) = ""
                                i += 2
                            Next
                            reg.SetValue("PendingFileRenameOperations", lFS, Microsoft.Win32.RegistryValueKind.MultiString)
                        Else
                            ' Existing entries are kept and the new pairs are added after them, so
                            ' operations queued earlier by other programs are preserved.
                            Dim baseLength = saveFS.Length

                            Array.Resize(saveFS, baseLength + filesnextboot * 2)

                            Dim i As Integer = 0
                            For Each value As String In results
                                saveFS(baseLength + i) = "\??\" + value
                                saveFS(baseLength + i + 1) = ""
                                i += 2
                            Next

                            reg.SetValue("PendingFileRenameOperations", saveFS, Microsoft.Win32.RegistryValueKind.MultiString)
                        End If
                        reg.Close()


                        MsgBox("Please close application and reboot, files will be deleted on next boot!")
                    Catch ex As Exception
                        ' Any failure here, including a key that could not be opened, clears the
                        ' pending count so the summary does not promise a deletion that was never
                        ' queued.
                        MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
                        bytesnextboot = 0
                    End Try
                Else : bytesnextboot = 0
                End If
            End If

            Cursor.Current = Cursors.Default
        End If
        Label16.Text = "Finished!"
        ProgressBar1.Increment(ProgressBar1.Maximum)

        ListBox1.Items.Add("")
        ' Integer division truncates to whole kilobytes, so 1536 bytes shows as 1 KB.
        ListBox1.Items.Add("<<< " & bytescleaned \ 1024 & " KB cleaned >>>")
        ListBox1.Items.Add("<<< " & bytesnextboot \ 1024 & " KB will be cleaned on next boot >>>")

        ' Clearing the flag forces a new analysis before the next clean, since the list now holds
        ' only pending files and the summary.
        analized = False
    End Sub

    ''' <summary>
    ''' Runs netsh to reset the TCP/IP stack, writing its log to tcpreset.log, and waits for it to
    ''' exit. Any exception while starting or waiting shows a message instead of escaping the
    ''' handler.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Try
            Dim p As Process = Process.Start("netsh.exe", "int ip reset tcpreset.log")
            p.WaitForExit()
        Catch ex As Exception
            MsgBox("Enable to execute command!", MsgBoxStyle.Exclamation)
        End Try

    End Sub
End Class
