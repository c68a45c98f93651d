Imports W7MPCL

Public Class SystemRepairTests
    Inherits MainWindowTest

    ''' <summary>
    ''' The trailing backslash lets a service name be appended directly.
    ''' </summary>
    Private Const Services As String = "SYSTEM\CurrentControlSet\Services\"
    ''' <summary>
    ''' Field initializers run after MainWindowTest's constructor, so this reads main once the base
    ''' has been built, for each test instance.
    ''' </summary>
    Private ReadOnly screen As frmSystemRepair = Child(Of frmSystemRepair)(main)

    ''' <summary>
    ''' Returns the raw Start value as Object; a missing service key makes OpenSubKey return Nothing
    ''' and the call throw.
    ''' </summary>
    Private Shared Function StartType(ByVal service As String) As Object
        Return Registry.LocalMachine.OpenSubKey(Services & service).GetValue("Start")
    End Function

    ''' <summary>
    ''' Sets Start to 4, the disabled setting, for each named service; the keys must already exist,
    ''' since OpenSubKey returns Nothing for a missing one.
    ''' </summary>
    Private Shared Sub Disable(ParamArray names As String())
        For Each service In names
            Registry.LocalMachine.OpenSubKey(Services & service, True).SetValue("Start", 4)
        Next
    End Sub

    <Fact>
    Public Sub ScanSystemFilesRunsSfc()
        ' Called without Answer, so the button is expected to finish without showing a message.
        Click(screen.btnScanSysFiles)
        Assert.Contains("sfc.exe /scannow", StandinLog("sfc.exe"))
    End Sub

    <Fact>
    Public Sub RepairSystemComponentsEndsWithItsStatusAndTheButtonBack()
        Click(screen.btnRepairSysCom)
        ' After the repair, the status label shows success, the button is enabled again and the
        ' progress bar is hidden.
        Assert.Equal("Repair System Components Successfully.", main.LabelItem1.Text)
        Assert.True(screen.btnRepairSysCom.Enabled)
        Assert.False(main.ProgressBarItem1.Visible)
    End Sub

    <Fact>
    Public Sub ComponentRepairSkipsHiddenFilesAndTrustsOnlyMicrosoftSignedOnes()
        ' A random folder under the temp path keeps the two files apart from any other run.
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName
        ' The two empty files differ only in the leading dot of the name, so that is what the
        ' hidden check is expected to rely on.
        Dim hidden = IO.Path.Combine(folder, ".hidden.exe")
        Dim plain = IO.Path.Combine(folder, "plain.exe")
        IO.File.WriteAllText(hidden, "")
        IO.File.WriteAllText(plain, "")
        Assert.True(CallHidden(screen, "IsHiddenFile", hidden))
        Assert.False(CallHidden(screen, "IsHiddenFile", plain))
        ' The program's own assembly must not pass the signature check.
        Assert.False(CallHidden(screen, "IsMicrosoftSigned", GetType(frmMain).Assembly.Location))
    End Sub

    <Fact>
    Public Sub RebuildWmiResetsTheRepository()
        Click(screen.btnFixWMI)
        Assert.Contains("winmgmt.exe /resetrepository", StandinLog("winmgmt.exe"))
        Assert.Equal("Fix Windows Management Instrumentation Successfully", main.LabelItem1.Text)
    End Sub

    <Fact>
    Public Sub FixBagMRUSizeDeletesTheBagsSetsTheSizeAndEndsExplorer()
        ' Seeds one subkey under BagMRU and one under Bags so the deletion of both trees can be
        ' observed.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\Shell\BagMRU\0")
        Registry.CurrentUser.CreateSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags\1\Shell")
        Using explorer = StartProcessNamed("explorer")
            Dim messages = Answer(Sub() Click(screen.FixBagMRUSize))
            Assert.Equal({("Repair Center", VarMsgBoxRebootComputer)}, messages)
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\Shell\BagMRU"))
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags"))
            ' 20000 must be stored as a number under the Wow6432Node path.
            Assert.Equal(20000, Registry.CurrentUser.OpenSubKey("Software\Classes\Wow6432Node\Local Settings\Software\Microsoft\Windows\Shell").GetValue("BagMRU Size"))
            Assert.True(explorer.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub SystemRestoreRepairEnablesItStartsItsServicesAndRebuildsWmi()
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", True).SetValue("DisableSR", 1)
        Disable("VSS", "SENS", "EventLog")
        Click(screen.btnFixSystemRestore)
        ' DisableSR must be deleted, not just set to 0.
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore").GetValue("DisableSR"))
        ' 2 is the automatic start setting, replacing the 4 that Disable wrote.
        Assert.Equal({2, 2, 2}, {StartType("VSS"), StartType("SENS"), StartType("EventLog")})
        Assert.Contains("winmgmt.exe /resetrepository", StandinLog("winmgmt.exe"))
    End Sub

    <Fact>
    Public Sub WindowsUpdateRepairResetsPermissionsAndStartsItsServices()
        Disable("CryptSvc", "wuauserv", "BITS")
        Click(screen.btnFixWindowsUpdate)
        Assert.Equal({2, 2, 2}, {StartType("CryptSvc"), StartType("wuauserv"), StartType("BITS")})
        Dim log = StandinLog("control wuaucpl.cpl")
        Assert.Contains("sc sdset bits D:(A;CI;CCLCSWLOCRRC;;;AU)", log)
        ' The trailing line feed makes the match end at the descriptor, so a longer descriptor on
        ' that line would fail.
        Assert.Contains("sc sdset wuauserv D:(A;;CCLCSWRPWPDTLOCRRC;;;SY)(A;;CCDCLCSWRPWPDTLOCRSDRCWDWO;;;BA)(A;;CCLCSWLOCRRC;;;AU)" & vbLf, log)
        Assert.Contains("control update.exe", log)
        Assert.Contains("control wuaucpl.cpl", log)
        ' The button is enabled again when the repair returns.
        Assert.True(screen.btnFixWindowsUpdate.Enabled)
    End Sub

    <Fact>
    Public Sub WindowsInstallerRepairRegistersItAgainAndSetsItsServiceToManual()
        Disable("msiserver")
        Click(screen.btnFixMSIInstall)
        ' 3 is the manual start setting.
        Assert.Equal(3, StartType("msiserver"))
        ' Exact equality: unregister, then register, each line ended by a line feed, and nothing
        ' else.
        Assert.Equal("msiexec /unregister" & vbLf & "msiexec /regserver" & vbLf, StandinLog("msiexec /regserver"))
    End Sub

    <Fact>
    Public Sub PrintSpoolerRepairSetsTheSpoolerToAutomatic()
        Disable("Spooler")
        Click(screen.btnFixPrintSpooler)
        Assert.Equal(2, StartType("Spooler"))
        Assert.Equal("Fix Print Spooler Successfully.", main.LabelItem1.Text)
    End Sub

    <Fact>
    Public Sub SpecialFolderIconRepairRestoresTheIconsOfComputerAndRecycleBin()
        ' One CLSID keeps its icon in the default value and the other in Full; each is overwritten
        ' with a foreign icon.
        Registry.ClassesRoot.CreateSubKey("CLSID\{20d04fe0-3aea-1069-a2d8-08002b30309d}\DefaultIcon").SetValue("", "virus.exe,0")
        Registry.ClassesRoot.CreateSubKey("CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\DefaultIcon").SetValue("Full", "virus.exe,0")
        Click(screen.btnFixSpecialFolderIcon)
        ' Read without expansion so %SystemRoot% stays literal in the comparison.
        Assert.Equal("%SystemRoot%\System32\imageres.dll,-109", Registry.ClassesRoot.OpenSubKey("CLSID\{20d04fe0-3aea-1069-a2d8-08002b30309d}\DefaultIcon").GetValue("", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
        Assert.Equal("%SystemRoot%\System32\imageres.dll,-54", Registry.ClassesRoot.OpenSubKey("CLSID\{645FF040-5081-101B-9F08-00AA002F954E}\DefaultIcon").GetValue("Full", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
    End Sub

    <Fact>
    Public Sub DvdRepairRemovesTheBurningPolicyAndTheDriveFilters()
        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True).SetValue("NoCDBurning", 1)
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Explorer", True).SetValue("NoCDBurning", 1)
        Dim cdrom = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E965-E325-11CE-BFC1-08002BE10318}", True)
        ' Passing a String array stores a multi-string value.
        cdrom.SetValue("UpperFilters", {"GEARAspiWDM"})
        cdrom.SetValue("LowerFilters", {"PxHlpa64"})
        Assert.Equal({("Repair Center", VarMsgBoxRebootComputer)}, Answer(Sub() Click(screen.btnFixDVD)))
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer").GetValue("NoCDBurning"))
        Assert.Null(Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Explorer").GetValue("NoCDBurning"))
        ' Only the Class value may remain, so both filter values are removed and nothing is added.
        Assert.Equal({"Class"}, Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E965-E325-11CE-BFC1-08002BE10318}").GetValueNames())
    End Sub

    <Fact>
    Public Sub MountedDrivesRepairForgetsTheMountPointsAndMountsTheDrivesAgain()
        ' Seeds one mount point entry so removal of the whole MountPoints2 key can be checked.
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\MountPoints2\{5d5a2dd2-0000-0000-0000-100000000000}").SetValue("BaseClass", "Drive")
        Using explorer = StartProcessNamed("explorer")
            Click(screen.btnFixRenameLabel)
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\MountPoints2"))
            Assert.Contains("mountvol /E", StandinLog("mountvol"))
            ' Explorer must exit within five seconds of the repair.
            Assert.True(explorer.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub FavoriteLinksRepairRestoresTheFolderAttributes()
        Using explorer = StartProcessNamed("explorer")
            Click(screen.btnFixFavoriteLink)
            ' The Attributes value must equal this constant exactly, and Explorer must exit
            ' afterwards.
            Assert.Equal(&HA0900100, Registry.ClassesRoot.OpenSubKey("CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder").GetValue("Attributes"))
            Assert.True(explorer.WaitForExit(5000))
        End Using
    End Sub

    <Fact>
    Public Sub IETabsRepairEnablesTabsAndRegistersTheProxiesAgain()
        Click(screen.btnFixTabs)
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey("Software\Microsoft\Internet Explorer\TabbedBrowsing").GetValue("Enabled"))
        Dim log = StandinLog("ieproxy.dll")
        Assert.Contains("actxprxy.dll /c /i", log)
        ' Backslashes become slashes so the path matches whichever separator it was written with.
        Assert.Contains("Internet Explorer/ieproxy.dll /c /i", log.Replace("\", "/"))
    End Sub

    <Fact>
    Public Sub ProgramAssociationsRepairRestoresEveryCoreFileType()
        ' Points every extension from FileAssociations at a foreign class and adds a per-user
        ' choice, so every pair is broken before the repair.
        For Each association In FileAssociations
            Registry.ClassesRoot.CreateSubKey(association.Extension).SetValue("", "virusfile")
            Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & association.Extension & "\UserChoice").SetValue("Progid", "virusfile")
        Next
        Click(screen.btiFixProgramAssociated)
        For Each association In FileAssociations
            Assert.Equal(association.FileType, Registry.ClassesRoot.OpenSubKey(association.Extension).GetValue(""))
            ' Each extension's UserChoice key must be removed entirely.
            Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & association.Extension & "\UserChoice"))
        Next
    End Sub
End Class
