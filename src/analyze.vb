' Collects cleanup candidates without deleting anything. Each clean method builds one or more
' folder paths from registry Shell Folders values, environment variables or Form1 fields and
' passes them to a recursiveGetFiles overload. That overload adds the subfolders and files it
' finds to Form1.ListBox1 with a True flag and adds file lengths to Form1.filesize.
' Form1.ListBox1, Form1.filesize and Form1.logfile are shared by every method here, and errors are
' written to the log instead of being raised. Restore points differ: the method grants the user
' access with cacls, keeps the newest point, lists the rest, then revokes the access.
Imports Microsoft.Win32
Imports System.IO
Imports System.Collections.ObjectModel

Public Module analyze

	''' <summary>
	''' Read once when the module is first used; if the registry value is missing, the Firefox
	''' profile path built from it no longer points under the user's profile.
	''' </summary>
	Friend ReadOnly localappdata As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Local AppData", Nothing)

	''' <summary>
	''' Cerca ed elimina file ATI
	''' </summary>
	Public Sub atisupport()

		Dim atidir As String = "C:\ATI"
		' recursiveGetFiles lists only what is inside the folder, so the root itself is added
		' separately below.
		recursiveGetFiles(atidir)

		If My.Computer.FileSystem.DirectoryExists(atidir) Then
				Form1.ListBox1.Items.Add(atidir, True)
		End If

	End Sub

	Public Sub cleanfirefoxcache()

		Dim profilesdir As String = localappdata & "\Mozilla\Firefox\Profiles\"
		Dim directoryList As ReadOnlyCollection(Of String)
		Dim foundDirectory As String

		If My.Computer.FileSystem.DirectoryExists(profilesdir) Then
			directoryList = My.Computer.FileSystem.GetDirectories(profilesdir)
			' Each profile folder is checked for its own Cache subfolder; a profile without one is
			' skipped by the existence check in recursiveGetFiles.
			For Each foundDirectory In directoryList
			   recursiveGetFiles(foundDirectory & "\Cache")
			Next
		End If

	End Sub

	Public Sub cleanadobecache()

		Dim adobecache As String = Form1.appdata & "\Adobe\Flash Player\AssetCache\"
		recursiveGetFiles(adobecache)

	End Sub

	Public Sub cleanavs()

		Dim avscache As String = Form1.allusersappdata & "\AOL\AVP6\Report"
		recursiveGetFiles(avscache)

	End Sub

	Public Sub cleanapache()

		Dim apachelogdir As String = Form1.programfiles & "\Apache Group\Apache2\logs"
		recursiveGetFiles(apachelogdir)

	End Sub

	Public Sub cleanMSOCache()

		Dim msodir As String = Form1.homedrive & "\MSOCache"
		recursiveGetFiles(msodir)

	End Sub

	Public Sub cleanInstallShield()

		Dim ISdir1 As String = Environment.GetEnvironmentVariable("ProgramFiles") & "\InstallShield Installation Information"
		recursiveGetFiles(ISdir1)

		ISdir1 = Environment.GetEnvironmentVariable("ProgramFiles") & "\Uninstall Information"
		recursiveGetFiles(ISdir1)

	End Sub

	Public Sub cleanLASTGOOD()

		Dim LASTGOODdir As String = Environment.GetEnvironmentVariable("windir") & "\LastGood"
		recursiveGetFiles(LASTGOODdir)

	End Sub

	Public Sub cleanhotfix()

		' The patterns are matched case-insensitively as substrings of each subfolder's full path.
		' For example, windir\$NtUninstallKB123$ matches "$NtUninstall".
		Const Pattern As String = "$NtUninstall"
		Const PatternHt As String = "$hf_mig$"
		Const PatternSql As String = "$SQLUninstall"
		Dim windir As String = Environment.GetEnvironmentVariable("windir")

		recursiveGetFiles(windir, Pattern)
		' This pattern is used as an exact folder name under windir, so that whole folder's
		' contents are listed rather than matched by substring.
		recursiveGetFiles(windir & "\" & PatternHt)
		recursiveGetFiles(windir, PatternSql)

	End Sub

	Public Sub cleanrecent()

		Dim recentdir As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Recent", Nothing)
		recursiveGetFiles(recentdir)

	End Sub

	Public Sub cleancookies()

		Dim cookiedir As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Cookies", Nothing)
		recursiveGetFiles(cookiedir)

	End Sub

	Public Sub cleanhistory()

		Dim histdir As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "History", Nothing)
		recursiveGetFiles(histdir)

	End Sub

	Public Sub CleanInternetTemp()

		Dim tempdir As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders", "Cache", Nothing)
		recursiveGetFiles(tempdir)

	End Sub

	Public Sub CleanSoftDist()

		Dim windir As String = Environment.GetEnvironmentVariable("windir")
		Dim SoftDistDir As String = windir & "\SoftwareDistribution\Download"

		recursiveGetFiles(SoftDistDir)

	End Sub

	Public Sub CleanRegPack()

		Dim windir As String = Environment.GetEnvironmentVariable("windir")
		Dim RegPackDir As String = windir & "\RegisteredPackages"
		recursiveGetFiles(RegPackDir)

	End Sub

    Public Sub CleanRestorePoints()

        Dim keywordpos As Integer
        Dim datetimeScan As String = ""
        Dim PathSysRestore As String = Environment.GetEnvironmentVariable("SystemDrive") & "\System Volume Information"
        If My.Computer.FileSystem.DirectoryExists(PathSysRestore) Then
            ' Access is granted before enumeration because the folder is normally unreadable;
            ' every exit path below calls remuserfromowners to revoke it again.
            addusertoowners(PathSysRestore)
            'STEP 1: Recupera la data piu recente
            Try
                For Each foundDir In My.Computer.FileSystem.GetDirectories(PathSysRestore)
                    If foundDir.Contains("_restore") Then
                        For Each foundSubDir In My.Computer.FileSystem.GetDirectories(foundDir)
                            ' foundSubDir is a full path, so IndexOf only tests that "RP" occurs
                            ' somewhere. Mid is 1-based while LastIndexOf is 0-based, so +3 skips
                            ' the two letters: in "X\RP10", LastIndexOf is 2 and Mid(…, 5) gives
                            ' "10".
                            keywordpos = foundSubDir.IndexOf("RP")
                            ' Points are compared by the number after the last "RP", so the kept
                            ' point is the newest across all _restore folders; "RP10" ranks above "RP9".
                            If keywordpos > 0 AndAlso Val(Mid(foundSubDir, foundSubDir.LastIndexOf("RP") + 3)) > Val(Mid(datetimeScan, datetimeScan.LastIndexOf("RP") + 3)) Then
                                ' datetimeScan starts empty, so Val of its tail is 0, and the
                                ' first point with a positive number always becomes the candidate.
                                datetimeScan = foundSubDir
                            End If
                        Next
                    End If
                Next
            Catch errdata As Exception
                Form1.logfile.WriteLine(errdata.Message)
                remuserfromowners(PathSysRestore)
                ' Leaving early after revoking prevents step 2 from running with an unknown newest
                ' point, which would otherwise exclude nothing.
                Exit Sub
            End Try

            'STEP 2: Cancella tutti i punti di ripristino precedenti a quello piu recente
            Try
                For Each foundDir In My.Computer.FileSystem.GetDirectories(PathSysRestore)
                    If foundDir.Contains("_restore") Then
                        ' The newest point is excluded by an exact case-insensitive full-path
                        ' comparison. If step 1 found none, datetimeScan is "" and every RP folder
                        ' is listed.
                        recursiveGetFiles(foundDir, "RP", datetimeScan)
                    End If
                Next
            Catch errdata As Exception
                Form1.logfile.WriteLine(errdata.Message)
            End Try
            remuserfromowners(PathSysRestore)
        End If

    End Sub

	Private Sub remuserfromowners(ByVal completepath As String)

		Dim p As System.Diagnostics.Process
		Dim user As String = System.Environment.GetEnvironmentVariable("USERNAME")

		Try
			' /E edits the existing ACL rather than replacing it, and /R removes the user's
			' entries. WaitForExit makes the revocation finish before the caller continues.
			p = System.Diagnostics.Process.Start("cacls", Chr(34) & completepath & Chr(34) & " /E /R " & Chr(34) & user & Chr(34))
			p.WaitForExit()
		Catch excep As Exception
			Form1.logfile.WriteLine(excep.Message)
		End Try

	End Sub

	Private Sub addusertoowners(ByVal completepath As String)

		Dim p As System.Diagnostics.Process
		Dim user As String = System.Environment.GetEnvironmentVariable("USERNAME")

		Try
			' Grants the current user Full control. The method waits so that the ACL change is in
			' place before CleanRestorePoints enumerates the folder.
			p = System.Diagnostics.Process.Start("cacls", Chr(34) & completepath & Chr(34) & " /E /G " & Chr(34) & user & Chr(34) & ":F")
			p.WaitForExit()
		Catch excep As Exception
			Form1.logfile.WriteLine(excep.Message)
		End Try

	End Sub

	Public Sub DeleteDrWatsonLog()

		Dim dwlogfile As String
		Dim dwinfo As FileInfo

		' A single fixed file rather than a folder, so its path and size are added directly
		' instead of through recursiveGetFiles.
		dwlogfile = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & Form1.datadir & "\Microsoft\Dr Watson\drwtsn32.log"

		If My.Computer.FileSystem.FileExists(dwlogfile) Then
			Form1.ListBox1.Items.Add(dwlogfile, True)
			dwinfo = My.Computer.FileSystem.GetFileInfo(dwlogfile)
			Form1.filesize += dwinfo.Length
		End If

	End Sub

	Public Sub CleanXPUpdates()

		Dim windir As String = Environment.GetEnvironmentVariable("windir")
		Dim SP1XPUstandardDir As String = windir & "\$xpsp1hfm$"
		Dim XPHTfrozenfiles As String = "$NtUninstallKB"
		Dim QCleanPattern As String = "$NtUninstallQ"

		recursiveGetFiles(SP1XPUstandardDir, XPHTfrozenfiles)
		recursiveGetFiles(SP1XPUstandardDir, QCleanPattern)

	End Sub

	Public Sub CleanSP2()

		Dim XPHTSP2frozenfiles As String = "$NtServicePackUninstall"
		recursiveGetFiles(Form1.windir, XPHTSP2frozenfiles)

	End Sub

	Public Sub CleanJavaCache()

		Dim javacachedir As String = System.Environment.GetEnvironmentVariable("APPDATA") & "\Sun\Java\Deployment\cache"
		recursiveGetFiles(javacachedir)

	End Sub

	Public Sub CleanUserJavaCache()

		' The profile folder comes from whatever is typed in Form1.userTextBox, so an empty box
		' yields a path directly under "Documents and settings".
		Dim javacachedir As String = System.Environment.GetEnvironmentVariable("HOMEDRIVE") & _
						"\Documents and settings\" & Form1.userTextBox.Text & _
						Form1.datadir & "\Sun\Java\Deployment\cache"
		recursiveGetFiles(javacachedir)

	End Sub

	Public Sub CleanOffWebPages()

		Dim Offwebdir As String = Form1.windir & "\Offline Web Pages"
		recursiveGetFiles(Offwebdir)

	End Sub

	Public Sub CleanDriverCache()

		Dim DriverCachedir As String = Form1.windir & "\DRIVER CACHE\I386"
		recursiveGetFiles(DriverCachedir)

	End Sub

	Public Sub CleanDownInst()

		Dim DownInstdir As String = Form1.windir & "\DOWNLOADED INSTALLATIONS"
		recursiveGetFiles(DownInstdir)

	End Sub

	Public Sub CleanCurrTemp()

		Dim TempDir As String = Environment.GetEnvironmentVariable("TEMP")
		recursiveGetFiles(TempDir)

	End Sub

	Public Sub CleanPrefetch()

		Dim dirname As String = Form1.windir & "\Prefetch"
		Dim pfinfo As FileInfo
		Dim foundfile As String
		Dim oggi As Date
		Dim differenza As TimeSpan

		Try
			If My.Computer.FileSystem.DirectoryExists(dirname) Then
				Form1.ListBox1.BeginUpdate()
				' Only files directly in Prefetch are checked; subfolders are neither descended
				' into nor listed.
				For Each foundfile In My.Computer.FileSystem.GetFiles(dirname)
					oggi = Now()
					If foundfile.EndsWith(".pf") Then
						pfinfo = My.Computer.FileSystem.GetFileInfo(foundfile)
						differenza = oggi.Subtract(pfinfo.LastWriteTime)
						' Days counts whole days only, so a file written 2 days and 23 hours ago
						' gives 2 and is kept; at least three full days must pass.
						If differenza.Days > 2 Then
							Form1.ListBox1.Items.Add(foundfile, True)
							Form1.filesize += pfinfo.Length
						End If
					End If
				Next
				Form1.ListBox1.EndUpdate()
			End If
		Catch utaerr As UnauthorizedAccessException
			Form1.logfile.WriteLine(utaerr.Message())
			' EndUpdate is repeated here so the BeginUpdate above stays balanced when enumeration
			' fails.
			Form1.ListBox1.EndUpdate()
		End Try

	End Sub

	Public Sub CleanWinTemp()

		Dim TempDir As String = Environment.GetEnvironmentVariable("windir") & "\Temp"
		recursiveGetFiles(TempDir)

	End Sub

	''' <summary>
	''' Depth-first: each subfolder's contents are added before the subfolder itself, and the folder
	''' passed in is never added. Only file lengths count towards Form1.filesize.
	''' </summary>
	Public Sub recursiveGetFiles(ByVal dir As String)

		Dim foundDirectory As String
		Dim foundFile As String
		Dim fileInfo As FileInfo

		Try
			If My.Computer.FileSystem.DirectoryExists(dir) Then
				' Each recursion level calls BeginUpdate once and EndUpdate once, on success or in
				' either catch, keeping nested calls paired.
				Form1.ListBox1.BeginUpdate()
				For Each foundDirectory In My.Computer.FileSystem.GetDirectories(dir)
					recursiveGetFiles(foundDirectory)
					Form1.ListBox1.Items.Add(foundDirectory, True)
				Next
				For Each foundFile In My.Computer.FileSystem.GetFiles(dir)
					fileInfo = My.Computer.FileSystem.GetFileInfo(foundFile)
					Form1.ListBox1.Items.Add(foundFile, True)
					Form1.filesize += fileInfo.Length
				Next
				Form1.ListBox1.EndUpdate()
			End If
		Catch excep1 As PathTooLongException
			Form1.logfile.WriteLine(excep1.Message)
			Form1.ListBox1.EndUpdate()
		Catch excep2 As UnauthorizedAccessException
			Form1.logfile.WriteLine(excep2.Message)
			Form1.ListBox1.EndUpdate()
		End Try

	End Sub

	Public Sub recursiveGetFiles(ByVal dir As String, ByVal prefix As String)

		Dim foundDirectory As String

		Try
			If My.Computer.FileSystem.DirectoryExists(dir) Then
				Form1.ListBox1.BeginUpdate()
				For Each foundDirectory In My.Computer.FileSystem.GetDirectories(dir)
					' Only the top level is filtered; a matching folder is then listed in full
					' through the single-argument overload.
					If foundDirectory.ToLower.Contains(prefix.ToLower) Then
						recursiveGetFiles(foundDirectory)
						Form1.ListBox1.Items.Add(foundDirectory, True)
					End If
				Next
				Form1.ListBox1.EndUpdate()
			End If
		Catch excep1 As PathTooLongException
			Form1.logfile.WriteLine(excep1.Message)
			Form1.ListBox1.EndUpdate()
		Catch excep2 As UnauthorizedAccessException
			Form1.logfile.WriteLine(excep2.Message)
			Form1.ListBox1.EndUpdate()
		End Try

	End Sub

	Public Sub recursiveGetFiles(ByVal dir As String, ByVal prefix As String, ByVal ExcludeDir As String)

		Dim foundDirectory As String

		Try
			If My.Computer.FileSystem.DirectoryExists(dir) Then
				Form1.ListBox1.BeginUpdate()
				For Each foundDirectory In My.Computer.FileSystem.GetDirectories(dir)
					' Both comparisons use full paths, so ExcludeDir must be a full path as
					' returned by GetDirectories to exclude anything.
					If foundDirectory.ToLower.Contains(prefix.ToLower) And foundDirectory.ToLower <> ExcludeDir.ToLower Then
						recursiveGetFiles(foundDirectory)
						Form1.ListBox1.Items.Add(foundDirectory, True)
					End If
				Next
				Form1.ListBox1.EndUpdate()
			End If
		Catch excep1 As PathTooLongException
			Form1.logfile.WriteLine(excep1.Message)
			Form1.ListBox1.EndUpdate()
		Catch excep2 As UnauthorizedAccessException
			Form1.logfile.WriteLine(excep2.Message)
			Form1.ListBox1.EndUpdate()
		End Try

	End Sub

End Module
