' Reads and writes Windows registry values under HKEY_LOCAL_MACHINE, pairing each check function
' with a setter that writes the value that check looks for. Checks open a key read-only, compare
' one value and return False on any exception, so False means either not set or unreadable.
' Setters open the same key writable, store an integer or string, and show a warning box if
' anything throws. The functions share no state; each call opens its own key handle, so they can
' be called in any order.
Imports Microsoft.Win32

Module optimize

    'Check System Restore Limiter

    Public Function checkLimitRestore() As Boolean
        Dim regLimitRestore As RegistryKey
        Dim enabled As Boolean = False
        Try
            ' OpenSubKey returns Nothing when the key is absent; the next line then throws and the
            ' empty Catch leaves enabled False.
            regLimitRestore = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", False)

            ' CInt of a missing value (Nothing) gives 0, so an absent DiskPercent reads as not
            ' limited.
            Dim diskpercent As Integer = CInt(regLimitRestore.GetValue("DiskPercent"))
            regLimitRestore.Close()
            ' Only exactly 6 counts as limited, matching what LimitRestore writes; 5 or 7 both
            ' return False.
            If diskpercent = 6 Then
                enabled = True
            End If
        Catch ex As Exception

        End Try

        Return enabled

    End Function

    Public Sub LimitRestore()

        Try
            ' The Integer 6 passed to SetValue without a kind is stored as a DWORD, which
            ' checkLimitRestore reads back through CInt.
            Dim regLimitRestore As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", True)

            ' Any failure here, such as a missing key or no write access, is reported like the
            ' other setters do.
            regLimitRestore.SetValue("DiskPercent", 6)
            regLimitRestore.Close()
        Catch ex As Exception
            MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
        End Try
    End Sub

    'Check Windows Layout Optimization
    Public Function checkAutoLayout() As Boolean

        Dim enabled As Boolean = False

        Try
            Dim regLayout As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\OptimalLayout", False)

            ' Assigning the Object to a Boolean converts it: a DWORD 1 becomes True, 0 becomes
            ' False, and a missing value (Nothing) becomes False.
            enabled = regLayout.GetValue("EnableAutoLayout")
            regLayout.Close()

        Catch ex As Exception

        End Try

        Return enabled

    End Function

    'Enable Windows Layout Optimization
    Public Sub EnableAutoLayout()
        ' With windir set to C:\Windows the path written below is C:\Windows\Prefetch\Layout.ini;
        ' if windir is unset, concatenation treats Nothing as empty and gives
        ' \Prefetch\Layout.ini.
        Dim winDir As String = Environment.GetEnvironmentVariable("windir")

        Dim regLayout As RegistryKey
        Try
            regLayout = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\OptimalLayout", True)
            regLayout.SetValue("EnableAutoLayout", 1, RegistryValueKind.DWord)
            regLayout.Close()
            ' The key is reopened for the second value; if this part throws, EnableAutoLayout
            ' stays at 1 because the first write is not undone.
            regLayout = My.Computer.Registry.LocalMachine.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\OptimalLayout", True)
            regLayout.SetValue("LayoutFilePath", winDir & "\Prefetch\Layout.ini", RegistryValueKind.String)
            regLayout.Close()

        Catch ex As Exception
            MsgBox("Failed to set registry values!", MsgBoxStyle.Exclamation)
        End Try

    End Sub

    'Check EnableCPUPriority
    Public Function checkcpupri() As Boolean
        Dim regCPU As RegistryKey
        Dim enabled As Boolean = False
        Try
            regCPU = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", False)

            ' A missing CPUPriority value compares as 0, not equal to 1, so enabled stays False.
            If regCPU.GetValue("CPUPriority") = 1 Then
                enabled = True
            End If
            regCPU.Close()
        Catch ex As Exception
        End Try
        Return enabled
    End Function

    'Set EnableCPUPriority
    Public Sub setCPUPri()
        Try
            Dim regCPU As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", True)

            ' Integer 1 is stored as a DWORD, the value checkcpupri tests for.
            regCPU.SetValue("CPUPriority", 1)
            regCPU.Close()
        Catch ex As Exception
            MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    'check Use bus masters for DRAM transfers
    Public Function checkfastdram() As Boolean
        Dim regFAST As RegistryKey
        Dim enabled As Boolean = False
        Try
            regFAST = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", False)

            ' Same BIOS key as checkcpupri, with the same rule: only a value equal to 1 counts as
            ' set.
            If regFAST.GetValue("FastDRAM") = 1 Then
                enabled = True
            End If
            regFAST.Close()
        Catch ex As Exception
        End Try
        Return enabled
    End Function

    'Set Use bus masters for DRAM transfers
    Public Sub setfastdram()
        Try
            Dim regFAST As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", True)

            ' Writes 1 as a DWORD, after which checkfastdram returns True.
            regFAST.SetValue("FastDRAM", 1)
            regFAST.Close()

        Catch ex As Exception
            MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    'check Enable concurrency for PCI Busses
    Public Function checkpciconcur() As Boolean
        Dim regCONCUR As RegistryKey
        Dim enabled As Boolean = False
        Try
            regCONCUR = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", False)

            ' PCIConcur follows the same rule as the other BIOS values: exactly 1 is set, anything
            ' else or a read failure is not.
            If regCONCUR.GetValue("PCIConcur") = 1 Then
                enabled = True
            End If
            regCONCUR.Close()
        Catch ex As Exception
        End Try
        Return enabled
    End Function

    'Set Enable concurrency for PCI Busses
    Public Sub setpciconcur()
        Try
            Dim regCONCUR As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", True)

            ' Writes the 1 that checkpciconcur looks for.
            regCONCUR.SetValue("PCIConcur", 1)
            regCONCUR.Close()
        Catch ex As Exception
            MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
        End Try
    End Sub
    'check Enable concurrency for AGP
    Public Function checkagpconcur() As Boolean
        Dim regCONCUR As RegistryKey
        Dim enabled As Boolean = False
        Try
            regCONCUR = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", False)

            ' AGPConcur is read from the same BIOS key as PCIConcur, with the same equal-to-1
            ' rule.
            If regCONCUR.GetValue("AGPConcur") = 1 Then
                enabled = True
            End If
            regCONCUR.Close()
        Catch ex As Exception
        End Try
        Return enabled
    End Function

    'Set Enable concurrency for AGP
    Public Sub setagpconcur()
        Try
            Dim regCONCUR As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Services\VxD\BIOS", True)

            ' Writes the 1 that checkagpconcur looks for.
            regCONCUR.SetValue("AGPConcur", 1)
            regCONCUR.Close()
        Catch ex As Exception
            MsgBox("Failed to set registry value!", MsgBoxStyle.Exclamation)
        End Try
    End Sub
End Module
