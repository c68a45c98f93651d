Imports W7MPCL

Public Class ScreenTests
    Inherits MainWindowTest

    ''' <summary>
    ''' Shared by four of the seven policies that LockSystem sets, so their key path is written
    ''' once.
    ''' </summary>
    Private Const Explorer As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"
    ''' <summary>
    ''' Text the tests expect from a successful repair on the list screens, always paired with the
    ''' caption "Repair Center".
    ''' </summary>
    Private Const Done As String = "The checked items have been repaired."

    ''' <summary>
    ''' Writes 1 under each of seven CurrentUser policy values and returns the same pairs; the array
    ''' literal holds unnamed tuples, but the return type names them Key and Name, which is what the
    ''' callers use.
    ''' </summary>
    Private Function LockSystem() As (Key As String, Name As String)()
        Dim locks = {("Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools"),
                     ("Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr"),
                     ("Software\Policies\Microsoft\Windows\System", "DisableCMD"),
                     (Explorer, "NoRun"), (Explorer, "NoControlPanel"), (Explorer, "NoFolderOptions"), (Explorer, "NoViewContextMenu")}
        For Each policy In locks
            ' CreateSubKey opens a key that already exists, so a policy already present on the
            ' machine just gets its value overwritten with 1.
            Registry.CurrentUser.CreateSubKey(policy.Item1).SetValue(policy.Item2, 1)
        Next
        Return locks
    End Function

    <Fact>
    Public Sub UnlockRemovesEveryLockingPolicy()
        Dim locks = LockSystem()
        main.BIUnlockSystem.RaiseClick()
        ' Expects exactly one message, captioned "Repair Center", from pressing Repair with the
        ' items checked as the screen opens them.
        Assert.Equal({("Repair Center", Done)}, Answer(Sub() Click(Child(Of frmUnlock)(main).btnRepair)))
        ' Only the values must go: if the repair deleted a whole key, OpenSubKey would return
        ' Nothing and GetValue would throw, failing the test.
        Assert.All(locks, Sub(policy) Assert.Null(Registry.CurrentUser.OpenSubKey(policy.Key).GetValue(policy.Name)))
    End Sub

    <Fact>
    Public Sub AListScreenWithNothingCheckedAsksForAnItemAndChangesNothing()
        Dim locks = LockSystem()
        main.BIUnlockSystem.RaiseClick()
        Dim screen = Child(Of frmUnlock)(main)
        ' Unchecks every item, so the button has nothing to act on.
        For index = 0 To screen.clbRepairs.Items.Count - 1
            screen.clbRepairs.SetItemChecked(index, False)
        Next
        Assert.Equal({("Repair Center", "Please check the items to repair.")}, Answer(Sub() Click(screen.btnRepair)))
        ' Every policy still reads 1, so the refusal comes before any registry write.
        Assert.All(locks, Sub(policy) Assert.Equal(1, Registry.CurrentUser.OpenSubKey(policy.Key).GetValue(policy.Name)))
    End Sub

    <Fact>
    Public Sub FileAssociationRestoresTheCoreFileTypes()
        ' Plants wrong targets for .reg, the exe open command and a per-user .exe choice, so each
        ' assertion below can see the repair replaced them.
        Registry.ClassesRoot.CreateSubKey(".reg").SetValue("", "txtfile")
        Registry.ClassesRoot.CreateSubKey("exefile\shell\open\command").SetValue("", "virus.exe ""%1"" %*")
        Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.exe\UserChoice").SetValue("Progid", "virusfile")
        main.BIFileAssociation.RaiseClick()
        Assert.Equal({("Repair Center", Done)}, Answer(Sub() Click(Child(Of frmFileAssociation)(main).btnRepair)))
        Assert.Equal("regfile", Registry.ClassesRoot.OpenSubKey(".reg").GetValue(""))
        ' DoNotExpandEnvironmentNames returns the stored text as written, so the comparison sees
        ' the literal quotes and %1.
        Assert.Equal("regedit.exe ""%1""", Registry.ClassesRoot.OpenSubKey("regfile\shell\open\command").GetValue("", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
        Assert.Equal("""%1"" %*", Registry.ClassesRoot.OpenSubKey("exefile\shell\open\command").GetValue("", Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames))
        Assert.Equal("", Registry.ClassesRoot.OpenSubKey("lnkfile").GetValue("IsShortcut"))
        ' The whole UserChoice key must be gone, not just its Progid value.
        Assert.Null(Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\.exe\UserChoice"))
    End Sub

    <Fact>
    Public Sub ContextMenuRestoresTheMenusInTheirOrder()
        Registry.ClassesRoot.CreateSubKey("*").SetValue("InfoTip", "virus")
        Registry.ClassesRoot.CreateSubKey("Folder\ShellNew").SetValue("Command", "virus.exe")
        main.BIContextMenu.RaiseClick()
        Dim screen = Child(Of frmContextMenu)(main)
        ' All six menus must be checked when the screen opens, in this order; a reordered or
        ' missing entry fails the comparison.
        Assert.Equal({"All files", "File folders", "All folders", "Drives", "Send To", "New"}, screen.clbRepairs.CheckedItems.Cast(Of String)())
        Assert.Equal({("Repair Center", Done)}, Answer(Sub() Click(screen.btnRepair)))
        Assert.Equal("prop:System.ItemTypeText;System.Size;System.DateModified", Registry.ClassesRoot.OpenSubKey("*").GetValue("InfoTip"))
        Assert.Equal("File Folder", Registry.ClassesRoot.OpenSubKey("Directory").GetValue(""))
        Assert.Null(Registry.ClassesRoot.OpenSubKey("Folder\ShellNew").GetValue("Command"))
        Assert.Equal("{7BA4C740-9E81-11CF-99D3-00AA004AE837}", Registry.ClassesRoot.OpenSubKey("AllFilesystemObjects\shellex\ContextMenuHandlers\Send To").GetValue(""))
        ' The repair is expected to run this registration command, read back through StandinLog.
        Assert.Contains("regsvr32 /s /i shdoc401.dll", StandinLog("shdoc401.dll"))
    End Sub

    <Fact>
    Public Sub IconRepairRebuildsTheCacheSetsItsSizeAndRepairsIconFiles()
        ' Seeded as the string "4096"; the screen must still show it as the number 4096.
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer", True).SetValue("Max Cached Icons", "4096")
        Registry.ClassesRoot.OpenSubKey(".ico", True).SetValue("", "virusfile")
        ' CreateDirectory returns the folder whether or not it existed, so the empty cache file
        ' can always be written there.
        Dim cache = IO.Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)).FullName & "\IconCache.db"
        IO.File.WriteAllText(cache, "")
        main.BIIconRepair.RaiseClick()
        Dim screen = Child(Of frmIconRepair)(main)
        Assert.Equal(4096, screen.nudMaxCachedIcons.Value)

        Using explorer = StartProcessNamed("explorer")
            ' Only the count of messages is checked here, not their text.
            Assert.Single(Answer(Sub() Click(screen.btnRebuildIconCache)))
            Assert.True(explorer.WaitForExit(5000))
            ' Explorer has to exit within five seconds and the cache file has to be deleted.
            Assert.False(IO.File.Exists(cache))
        End Using

        ' Setting the control value is all the button needs; it writes what the control holds.
        screen.nudMaxCachedIcons.Value = 8192
        Assert.Equal({("Repair Center", VarMsgBoxRebootComputer)}, Answer(Sub() Click(screen.btnMaxCachedIcons)))
        ' Expecting the integer 8192, not a string like the seed, shows the button writes a
        ' number.
        Assert.Equal(8192, Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer").GetValue("Max Cached Icons"))

        ' Removes the icofile class entirely so the next button has to recreate it.
        Registry.ClassesRoot.DeleteSubKeyTree("icofile")
        Assert.Equal({("Repair Center", "Icon files have been repaired.")}, Answer(Sub() Click(screen.btnRepairIcoFile)))
        Assert.Equal("icofile", Registry.ClassesRoot.OpenSubKey(".ico").GetValue(""))
        Assert.Equal("open", Registry.ClassesRoot.OpenSubKey("icofile\Shell").GetValue(""))
    End Sub

    <Fact>
    Public Sub IERepairMarksIEInstalledAndWritesTheVersionBack()
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer", True).SetValue("Version", "0.0")
        Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}", True).SetValue("IsInstalled", 0)
        main.BIIERepair.RaiseClick()
        Dim screen = Child(Of frmIERepair)(main)
        ' The screen reads both values from the registry when it opens.
        Assert.Equal("0.0", screen.txtIEVersion.Text)
        Assert.False(screen.chkIEInstalled.Checked)

        ' Typed before Repair, so the button must write the box's text rather than the value read
        ' at opening.
        screen.txtIEVersion.Text = "8.0.7601.17514"
        Assert.Single(Answer(Sub() Click(screen.btnRepairIE)))
        Assert.True(screen.chkIEInstalled.Checked)
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}").GetValue("IsInstalled"))
        Dim internetExplorer = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Internet Explorer")
        ' The typed version must land in both Version and W2kVersion.
        Assert.Equal({"8.0.7601.17514", "8.0.7601.17514"}, {internetExplorer.GetValue("Version"), internetExplorer.GetValue("W2kVersion")})
    End Sub

    <Fact>
    Public Sub IERepairCountsAMissingComponentKeyAsNotInstalledAndWritesIt()
        Const Component As String = "SOFTWARE\Microsoft\Active Setup\Installed Components\{89820200-ECBD-11cf-8B85-00AA005B4383}"
        ' Deletes the whole component key instead of setting IsInstalled to 0.
        Registry.LocalMachine.DeleteSubKeyTree(Component)
        main.BIIERepair.RaiseClick()
        Dim screen = Child(Of frmIERepair)(main)
        Assert.False(screen.chkIEInstalled.Checked)
        ' The returned messages are ignored; only the checkbox and the registry are checked.
        Answer(Sub() Click(screen.btnRepairIE))
        Assert.True(screen.chkIEInstalled.Checked)
        ' OpenSubKey would return Nothing here unless the repair recreated the deleted key.
        Assert.Equal(1, Registry.LocalMachine.OpenSubKey(Component).GetValue("IsInstalled"))
    End Sub
End Class
