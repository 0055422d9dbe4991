''' <summary>Files and folders of the stand-in drive C: that tests/run.sh starts the tests in.</summary>
Friend Module StandIn
    Friend ReadOnly Drive As String = Environment.GetEnvironmentVariable("HOMEDRIVE")

    ''' <summary>The Windows-style path of a file or folder under the stand-in drive.</summary>
    Friend Function PathOf(ByVal relative As String) As String
        Return Drive & "\" & relative
    End Function

    ''' <summary>Creates a file of the given size (and its folders) under the stand-in drive and returns its path.</summary>
    Friend Function MakeFile(ByVal relative As String, Optional ByVal size As Long = 1024) As String
        Return MakeFileAt(PathOf(relative), size)
    End Function

    ''' <summary>Files are sparse, so a size of many GiB takes no room.</summary>
    Friend Function MakeFileAt(ByVal file As String, Optional ByVal size As Long = 1024) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file.Replace("\", "/")))
        Using stream = IO.File.Create(file)
            stream.SetLength(size)
        End Using
        Return file
    End Function

    ''' <summary>
    ''' The next-boot operations as the program saved them. Once the program closes the key, Mono's other
    ''' handles to it read nothing, so it is opened anew; Mono reads the saved empty strings back as Nothing.
    ''' </summary>
    Friend Function PendingOperations() As IEnumerable(Of String)
        Dim saved As String() = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Session Manager").GetValue("PendingFileRenameOperations")
        Return saved.Select(Function(v) If(v, ""))
    End Function
End Module

''' <summary>The lines the tool stand-ins of stubs/tool.sh (and ProcessIdleTasks) wrote; cleared by Clear.</summary>
Friend Module ToolsLog
    Private ReadOnly file As String = Environment.GetEnvironmentVariable("SSC_TOOLS_LOG")

    Friend Sub Clear()
        IO.File.WriteAllText(file, "")
    End Sub

    Friend Function Lines() As String()
        Return IO.File.ReadAllLines(file)
    End Function
End Module
