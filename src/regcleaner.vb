Imports Microsoft.Win32
Imports System.IO
Imports System.Text.RegularExpressions

Public Module regcleaner

	Private Const CurrentVersion As String = "SOFTWARE\Microsoft\Windows\CurrentVersion"

	''' <summary>
	''' Lists, checked, the entries of each checked registry category that point at something that
	''' no longer exists. With Form1.fixreg set each entry found is also removed and logged.
	''' </summary>
	Public Sub analReg()

		Form1.ListBox1.Items.Clear()
		Form1.ProgressBar1.Value = 0
		' One step for each of the 13 categories, checked or not.
		Form1.ProgressBar1.Maximum = 13
		Cursor.Current = Cursors.WaitCursor

		If Form1.shareddllsCheckBox.Checked Then
			showStep("Shared DLLs")
			checkPathNames(Registry.LocalMachine, CurrentVersion & "\SharedDLLs")
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.apppathCheckBox.Checked Then
			showStep("Application paths")
			checkSubKeys(Registry.LocalMachine, CurrentVersion & "\App Paths", "", True)
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.servicesCheckBox.Checked Then
			showStep("Services and drivers")
			checkSubKeys(Registry.LocalMachine, "SYSTEM\CurrentControlSet\Services", "ImagePath", True)
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.helpCheckBox.Checked Then
			showStep("Help files")
			Dim help As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\Help", Form1.fixreg)
			If help IsNot Nothing Then
				' The value's name is the help file and its data the folder that holds it.
				For Each name As String In help.GetValueNames()
					Dim folder As String = help.GetValue(name) & ""
					If folder <> "" AndAlso Not present(folder.TrimEnd("\"c) & "\" & name) Then
						found(help, name, False)
					End If
				Next
			End If
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.instfoldCheckBox.Checked Then
			showStep("Installer folders")
			checkPathNames(Registry.LocalMachine, CurrentVersion & "\Installer\Folders")
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.uninstCheckBox.Checked Then
			showStep("Uninstall entries")
			checkSubKeys(Registry.LocalMachine, CurrentVersion & "\Uninstall", "InstallLocation", False)
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.arpcacheCheckBox.Checked Then
			showStep("Add/Remove programs cache")
			Dim arpcache As RegistryKey = Registry.LocalMachine.OpenSubKey(CurrentVersion & "\App Management\ARPCache", Form1.fixreg)
			If arpcache IsNot Nothing Then
				For Each name As String In arpcache.GetSubKeyNames()
					If Registry.LocalMachine.OpenSubKey(CurrentVersion & "\Uninstall\" & name) Is Nothing Then
						found(arpcache, name, True)
					End If
				Next
			End If
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.instsrcCheckBox.Checked Then
			showStep("Installer sources")
			Dim products As RegistryKey = Registry.ClassesRoot.OpenSubKey("Installer\Products")
			If products IsNot Nothing Then
				For Each product As String In products.GetSubKeyNames()
					checkPathData(products.OpenSubKey(product & "\SourceList\Net", Form1.fixreg))
				Next
			End If
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.regreinstCheckBox.Checked Then
			showStep("Reinstall entries")
			checkSubKeys(Registry.LocalMachine, CurrentVersion & "\Reinstall", "ReinstallString", False)
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.regfilextCheckBox.Checked Then
			showStep("Unused file extensions")
			Dim classes As RegistryKey = Registry.ClassesRoot
			For Each name As String In classes.GetSubKeyNames()
				If name.StartsWith(".") Then
					' An extension is unused when the ProgID it names has no key and it holds
					' nothing else.
					Dim extension As RegistryKey = classes.OpenSubKey(name)
					Dim progid As String = extension.GetValue("") & ""
					If progid <> "" AndAlso extension.SubKeyCount = 0 AndAlso classes.OpenSubKey(progid) Is Nothing Then
						found(classes, name, True)
					End If
				End If
			Next
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.AXCheckBox.Checked Then
			showStep("ActiveX/COM objects")
			Dim clsids As RegistryKey = Registry.ClassesRoot.OpenSubKey("CLSID", Form1.fixreg)
			If clsids IsNot Nothing Then
				For Each name As String In clsids.GetSubKeyNames()
					Dim server As RegistryKey = clsids.OpenSubKey(name & "\InprocServer32")
					If server IsNot Nothing Then
						' A bare file name is found through the search path, so only a full path
						' is checked.
						Dim file As String = Environment.ExpandEnvironmentVariables((server.GetValue("") & "").Trim(""""c))
						If file.Contains("\") AndAlso Not present(file) Then
							found(clsids, name, True)
						End If
					End If
				Next
			End If
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.muicacheCheckBox.Checked Then
			showStep("MUI cache")
			checkPathNames(Registry.CurrentUser, "Software\Microsoft\Windows\ShellNoRoam\MUICache")
		End If
		Form1.ProgressBar1.Increment(1)

		If Form1.cplcheckBox.Checked Then
			showStep("Control panel applets")
			checkPathData(Registry.LocalMachine.OpenSubKey(CurrentVersion & "\Control Panel\Cpls", Form1.fixreg))
		End If
		Form1.ProgressBar1.Increment(1)

		Form1.Label16.Text = "Finished!"
		Cursor.Current = Cursors.Default
		Application.DoEvents()

	End Sub

	Private Sub showStep(ByVal name As String)
		Form1.Label16.Text = name
		' DoEvents repaints the status label before the scan blocks the UI thread.
		Application.DoEvents()
	End Sub

	''' <summary>
	''' Value names that are paths (they hold a backslash; "@" names are resource strings): those
	''' whose file or folder is missing are found.
	''' </summary>
	Private Sub checkPathNames(ByVal root As RegistryKey, ByVal keyname As String)

		Dim key As RegistryKey = root.OpenSubKey(keyname, Form1.fixreg)
		If key Is Nothing Then Exit Sub
		For Each name As String In key.GetValueNames()
			If name.Contains("\") AndAlso Not name.StartsWith("@") AndAlso Not present(name) Then
				found(key, name, False)
			End If
		Next

	End Sub

	''' <summary>
	''' Values whose data is a path (environment variables expanded): those whose file or folder is
	''' missing are found. A key that does not exist is skipped.
	''' </summary>
	Private Sub checkPathData(ByVal key As RegistryKey)

		If key Is Nothing Then Exit Sub
		For Each name As String In key.GetValueNames()
			Dim path As String = Environment.ExpandEnvironmentVariables(key.GetValue(name) & "")
			If path <> "" AndAlso Not present(path) Then
				found(key, name, False)
			End If
		Next

	End Sub

	''' <summary>
	''' Each subkey whose value valuename (a program, or else a folder) is set and missing is found,
	''' and goes as a whole.
	''' </summary>
	Private Sub checkSubKeys(ByVal root As RegistryKey, ByVal keyname As String, ByVal valuename As String, ByVal program As Boolean)

		Dim key As RegistryKey = root.OpenSubKey(keyname, Form1.fixreg)
		If key Is Nothing Then Exit Sub
		For Each name As String In key.GetSubKeyNames()
			Dim path As String = Environment.ExpandEnvironmentVariables(key.OpenSubKey(name).GetValue(valuename) & "").Trim()
			If program Then
				path = programFile(path)
			End If
			path = path.Trim(""""c)
			If path <> "" AndAlso Not present(path) Then
				found(key, name, True)
			End If
		Next

	End Sub

	''' <summary>
	''' The file a command line names, without quotes and arguments; \SystemRoot\ and a relative path
	''' are taken under windir. For example, "system32\svchost.exe -k netsvcs" gives
	''' windir &amp; "\system32\svchost.exe".
	''' </summary>
	Private Function programFile(ByVal command As String) As String

		Dim path As String = command
		Dim file As Match = Regex.Match(command, "^""?([^""]*?\.\w+)(""|\s|$)")
		If file.Success Then
			path = file.Groups(1).Value
		End If
		If path.StartsWith("\??\") Then
			path = path.Substring(4)
		ElseIf path.StartsWith("\SystemRoot\", StringComparison.OrdinalIgnoreCase) Then
			path = Form1.windir & path.Substring("\SystemRoot".Length)
		ElseIf path <> "" AndAlso Not (path.StartsWith("\") OrElse path.StartsWith("/") OrElse path.StartsWith("""") OrElse path.Contains(":")) Then
			path = Form1.windir & "\" & path
		End If
		Return path

	End Function

	''' <summary>
	''' True when the file or folder exists, and for a path on a drive letter that is not mounted,
	''' which is left alone.
	''' </summary>
	Private Function present(ByVal path As String) As Boolean

		If path.Length > 1 AndAlso path(1) = ":" AndAlso Array.IndexOf(Form1.devicenames, path.Substring(0, 2).ToUpper) < 0 Then
			Return True
		End If
		Return File.Exists(path) OrElse Directory.Exists(path)

	End Function

	''' <summary>
	''' Lists the value name of key (or its subkey name, with iskey) as a full registry path, and
	''' removes it when fixing.
	''' </summary>
	Private Sub found(ByVal key As RegistryKey, ByVal name As String, ByVal iskey As Boolean)

		Dim entry As String = key.Name & "\" & name
		Form1.ListBox1.Items.Add(entry, True)
		If Form1.fixreg Then
			Try
				If iskey Then
					key.DeleteSubKeyTree(name)
				Else
					key.DeleteValue(name)
				End If
				Form1.logfile.WriteLine("Removed " & entry)
			Catch ex As Exception
				Form1.logfile.WriteLine(ex.Message)
			End Try
		End If

	End Sub

End Module
