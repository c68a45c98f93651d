' Stand-in for the Windows host: writes into Mono's registry the keys and values of a Windows 7
' machine that the program reads before it writes. The README's start command and the tests run it.
Imports Microsoft.Win32

Public Module SeedRegistry
    Private ReadOnly ServiceStartTypes As (Name As String, Start As Integer)() = {
        ("BITS", 2), ("CryptSvc", 2), ("EventLog", 2), ("msiserver", 3), ("SENS", 2),
        ("Spooler", 2), ("VSS", 3), ("winmgmt", 2), ("wmpnetworksvc", 3), ("wuauserv", 2)}

    Public Sub Main()
        Dim windows = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion")
        windows.SetValue("ProductName", "Windows 7 Professional")
        windows.SetValue("CurrentVersion", "6.1")
        windows.SetValue("CurrentBuild", "7601")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore").SetValue("RPSessionInterval", 1, RegistryValueKind.DWord)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer").SetValue("GlobalAssocChangedCounter", 1, RegistryValueKind.DWord)
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Explorer").SetValue("NoDriveTypeAutoRun", &H91, RegistryValueKind.DWord)
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").SetValue("NoDriveTypeAutoRun", &H91, RegistryValueKind.DWord)

        Dim internetExplorer = Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Internet Explorer")
        internetExplorer.SetValue("Version", "8.0.7601.17514")
        internetExplorer.SetValue("W2kVersion", "8.0.7601.17514")
        Registry.LocalMachine.CreateSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}").SetValue("IsInstalled", 1, RegistryValueKind.DWord)

        Registry.ClassesRoot.CreateSubKey(".ico").SetValue("", "icofile")
        Registry.ClassesRoot.CreateSubKey("icofile").SetValue("", "Icon")
        Registry.ClassesRoot.CreateSubKey("icofile\DefaultIcon").SetValue("", "%1")
        Registry.ClassesRoot.CreateSubKey("icofile\Shell").SetValue("", "open")

        Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E965-E325-11CE-BFC1-08002BE10318}").SetValue("Class", "CDROM")
        ' Each service key gets only its Start value (2 automatic, 3 manual), while a real Windows
        ' service key also holds values such as ImagePath and Type, which are not written here.
        For Each service In ServiceStartTypes
            Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Services\" & service.Name).SetValue("Start", service.Start, RegistryValueKind.DWord)
        Next
    End Sub
End Module
