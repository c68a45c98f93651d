' These are Windows repair actions that each run when a button on this form is clicked, all on the
' UI thread. Progress and status go through the shared main form's status label and progress bar,
' and Application.DoEvents is called so they repaint while the work runs. Several repairs share
' RegisterFile, which runs regsvr32 on one file. Service repairs stop the service, clean its files
' and start it again. Registry repairs delete or rewrite keys and then often restart Explorer.
' Most steps sit in their own empty Try so that a failure is skipped and the later steps still
' run.
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports W7MPCL
Imports EmbeddedAssemblies

Namespace RepairCenter
Partial Public Class frmSystemRepair
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared reference to the main form that owns the status label and progress bar. It must be
    ''' assigned before any handler here runs. Several handlers touch it outside a Try, so an unset
    ''' reference throws from the click handler.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents TISysRepair4 As DevComponents.DotNetBar.TabItem
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents btnFixTabs As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btiFixProgramAssociated As System.Windows.Forms.Button

    ''' <summary>
    ''' Process.Start returns as soon as sfc is launched, so the scan runs on its own and this
    ''' handler neither waits for it nor reports a result.
    ''' </summary>
    Private Sub ScanSystemFiles(ByVal sender As Object, ByVal e As EventArgs) Handles btnScanSysFiles.Click
        Try
            Process.Start("sfc.exe", "/scannow")
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Walks every .exe directly in the system directory and passes each to RegisterFile, unless it
    ''' is filtered out by the two check boxes. The progress bar counts one step per file.
    ''' </summary>
    Private Sub RepairSystemComponents(ByVal Sender As Object, ByVal e As EventArgs) Handles btnRepairSysCom.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.ProgressBarItem1.Value = 0
        ObjfrmMain.ProgressBarItem1.Visible = True
        ' The button stays disabled while the loop runs, because DoEvents would otherwise let a
        ' second click start the same handler again inside the first.
        btnRepairSysCom.Enabled = False
        Try
            Dim Files As String() = System.IO.Directory.GetFiles(Environment.SystemDirectory, "*.exe")
            ' Maximum equals the file count and each pass adds exactly one, skipped files
            ' included, so the bar ends full. For example, 400 files take 400 steps.
            ObjfrmMain.ProgressBarItem1.Maximum = Files.Length
            For Each SysFile In Files
                ObjfrmMain.LabelItem1.Text = "Fixing " & IO.Path.GetFileNameWithoutExtension(SysFile) & " control..."
                Application.DoEvents()
                ' werfault.exe is always skipped, whatever the check boxes say.
                If IO.Path.GetFileName(SysFile).ToLower = "werfault.exe" Then GoTo nextFile
                Try
                    If chkSkipHiddenFile.Checked Then
                        If IsHiddenFile(SysFile) = True Then GoTo nextFile
                    End If
                    ' With the option on, only files that pass both Microsoft checks are
                    ' registered; with it off, every file that was not skipped is registered.
                    If chkFixMicrosoftSign.Checked Then
                        If IsMicrosoftSigned(SysFile) = True Then RegisterFile(SysFile)
                    Else
                        RegisterFile(SysFile)
                    End If
                Catch : End Try
nextFile:
                ' The GoTo target sits before the increment, so skipped files still advance the
                ' bar.
                ObjfrmMain.ProgressBarItem1.Value += 1
                Application.DoEvents()
            Next
        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
        btnRepairSysCom.Enabled = True
        ObjfrmMain.ProgressBarItem1.Visible = False
        ' This status is set whether or not the loop or the file listing raised an exception.
        ObjfrmMain.LabelItem1.Text = "Repair System Components Successfully."
    End Sub

    Private Function IsHiddenFile(ByVal FilePath As String) As Boolean
        ' FileAttributes.ToString gives comma-separated flag names. Hidden|System gives "Hidden,
        ' System", where InStr returns 1 and so True. A plain "Archive" gives 0 and so False.
        If InStr(IO.File.GetAttributes(FilePath).ToString, "Hidden") > 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Both tests must pass: the version resource's company name must equal the text exactly,
    ''' ignoring case, and the signer text must contain "microsoft". Any exception, such as a
    ''' missing company name on which ToLower fails, ends in False.
    ''' </summary>
    Private Function IsMicrosoftSigned(ByVal FilePath As String) As Boolean
        Try
            If FileVersionInfo.GetVersionInfo(FilePath).CompanyName.ToLower = "microsoft corporation" Then
                If GetDigitalSigner.GetSigner(FilePath).ToLower.Contains("microsoft") Then
                    Return True
                Else
                    Return False
                End If
            End If
        Catch : End Try
        Return False
    End Function

    ''' <summary>
    ''' The steps run in a fixed order: stop the service, empty its repository folder, start it
    ''' again, run winmgmt /resetrepository, then register the wbem executables. Each stage has its
    ''' own Try, so a failed stage does not stop the later ones.
    ''' </summary>
    Private Sub RebuildWmi(ByVal Sender As Object, ByVal e As EventArgs) Handles btnFixWMI.Click
        Me.Cursor = Cursors.WaitCursor
        btnFixWMI.Enabled = False
        ' This five-second limit is shared by both service waits below.
        Dim TS As TimeSpan = TimeSpan.FromMilliseconds(5000)
        Dim WMService As New ServiceControllerExtended.ServiceControllerEx("winmgmt")
        Try
            ObjfrmMain.LabelItem1.Text = "Stopping ""Windows Management Instrumentation"" Service..."
            Application.DoEvents()
            ' Stopping comes first because a running service keeps its repository files open, and
            ' open files would make the deletes below fail. Those failures are swallowed one item
            ' at a time.
            WMService.Stop()
            WMService.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TS)
        Catch ex As Exception
        End Try
        Try
            Dim WbemPath As String = Environment.SystemDirectory & "\wbem\repository"
            Dim objFilesRoot = New IO.DirectoryInfo(WbemPath)
            Dim FilesAndDirs As IO.FileSystemInfo() = objFilesRoot.GetFileSystemInfos
            ' Only the contents of the repository folder are removed, not the folder itself;
            ' subfolders are removed with everything in them.
            For Each FilesInfo As IO.FileSystemInfo In FilesAndDirs
                Try
                    ObjfrmMain.LabelItem1.Text = "Deleting " + FilesInfo.FullName
                    Application.DoEvents()
                    If TypeOf FilesInfo Is IO.DirectoryInfo Then
                        IO.Directory.Delete(FilesInfo.FullName, True)
                    ElseIf TypeOf FilesInfo Is IO.FileInfo Then
                        IO.File.Delete(FilesInfo.FullName)
                    End If
                    Application.DoEvents()
                Catch ex As Exception
                End Try
            Next
        Catch ex As Exception
        End Try
        ' The fixed pauses here and after the reset give the service and the reset command time to
        ' settle. Nothing is polled.
        System.Threading.Thread.Sleep(5000)
        Try
            ObjfrmMain.LabelItem1.Text = "Starting ""Windows Management Instrumentation"" Service..."
            Application.DoEvents()
            WMService.Start()
            WMService.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TS)
        Catch ex As Exception
        End Try
        WMService.Dispose()
        Try
            ObjfrmMain.LabelItem1.Text = "Repairing WMI repository..."
            Application.DoEvents()
            ' Shell with Wait set to True waits up to 5000 ms for winmgmt and then moves on even
            ' if the command is still running.
            Shell("winmgmt.exe /resetrepository", AppWinStyle.Hide, True, 5000)
        Catch ex As Exception
        End Try
        System.Threading.Thread.Sleep(3000)
        Try
            RegisterFilesInDirectory(Environment.SystemDirectory & "\wbem")
            ' GetParent of the system directory gives the Windows folder, so C:\Windows\System32
            ' leads to C:\Windows\SysWOW64\wbem.
            If Detect_x86orx64.Detect_x86x64() = "64bit" Then
                RegisterFilesInDirectory(IO.Directory.GetParent(Environment.SystemDirectory).ToString & "\SysWOW64\wbem")   '如果系统是64位,则将windows\sysWOW64文件夹中wbem文件夹的文件也进行注册
            End If
        Catch ex As Exception
        End Try
        Me.Cursor = Cursors.Default
        btnFixWMI.Enabled = True
        ObjfrmMain.LabelItem1.Text = "Fix Windows Management Instrumentation Successfully"
    End Sub

    ''' <summary>
    ''' Passes each top-level .exe in Path to RegisterFile. Subfolders are not searched.
    ''' </summary>
    Private Sub RegisterFilesInDirectory(ByVal Path As String)
        Dim sysfiles As String()
        sysfiles = System.IO.Directory.GetFiles(Path, "*.exe", IO.SearchOption.TopDirectoryOnly)
        For Each sysfile In sysfiles
            ObjfrmMain.LabelItem1.Text = "Fixing " & IO.Path.GetFileNameWithoutExtension(sysfile) & " control..."
            Application.DoEvents()
            ' RegisterFile swallows its own failures, so one bad file does not stop the loop. An
            ' exception from GetFiles, such as a missing folder, still reaches the caller.
            RegisterFile(sysfile)
        Next
    End Sub

    ''' <summary>
    ''' Deletes the stored folder-view trees under eight HKCU paths, sets a fresh BagMRU Size of
    ''' 20000, tells the user, then ends Explorer.
    ''' </summary>
    Private Sub ResetFolderViews(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FixBagMRUSize.Click
        Me.Cursor = Cursors.WaitCursor
        ' Each delete has its own Try because DeleteSubKeyTree throws when the key does not exist,
        ' and most of these paths are absent on a given system.
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\Shell\BagMRU")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\Shell\Bags")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\ShellNoRoam\BagMRU")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\ShellNoRoam\Bags")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\BagMRU")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell\Bags")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\ShellNoRoam\BagMRU")
        Catch : End Try
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Classes\Local Settings\Software\Microsoft\Windows\ShellNoRoam\Bags")
        Catch : End Try
        Try
            ' On 64-bit the value is written under the Wow6432Node branch; otherwise it goes to
            ' the plain Local Settings path. SetValue with an Integer stores a DWORD.
            If Detect_x86orx64.Detect_x86x64() = "64bit" Then
                Using shellKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Classes\Wow6432Node\Local Settings\Software\Microsoft\Windows\Shell")
                    shellKey.SetValue("BagMRU Size", 20000)
                End Using
            Else
                Using shellKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\Classes\Local Settings\Software\Microsoft\Windows\Shell")
                    shellKey.SetValue("BagMRU Size", 20000)
                End Using
            End If
        Catch : End Try
        Me.Cursor = Cursors.Default
        ' The message box is modal, so Explorer is ended only after the user clicks OK.
        MessageBox.Show(VarMsgBoxRebootComputer, AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
        ExplorerProcessKiller.KillExplorerProcesses()
    End Sub

    ''' <summary>
    ''' Shell waits at most 1000 ms for regsvr32 and then returns while it may still be running. /s
    ''' suppresses its message boxes. A launch failure is swallowed.
    ''' </summary>
    Private Sub RegisterFile(ByVal FilePath As String)
        Try
            Shell("regsvr32.exe /s """ & FilePath & """ /c /i", AppWinStyle.Hide, True, 1000)
        Catch : End Try
    End Sub

    ''' <summary>
    ''' Unregisters and re-registers the Windows Installer, then sets its service to manual start
    ''' and starts it. Each step is isolated in its own Try.
    ''' </summary>
    Private Sub RepairWindowsInstaller(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixMSIInstall.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.LabelItem1.Text = "Registering ""Windows Installer"" again..."
        Application.DoEvents()
        Try
            ' Shell has no timeout here, so the form stays blocked until msiexec exits.
            Shell("msiexec /unregister", AppWinStyle.Hide, True)
        Catch : End Try
        Try
            Shell("msiexec /regserver", AppWinStyle.Hide, True)
        Catch : End Try
        Try
            ObjfrmMain.LabelItem1.Text = "Starting ""Windows Installer"" Service..."
            Application.DoEvents()
            ' The startup type is set when the controller is built, before Start is called, and
            ' the wait for Running allows ten seconds.
            Dim svcMsi As New ServiceControllerExtended.ServiceControllerEx("msiserver") With {.StartupType = "manual"}
            svcMsi.Start()
            svcMsi.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch : End Try
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Windows Installer Successfully."
    End Sub

    ''' <summary>
    ''' The queue folder can only be emptied while the spooler is stopped, so the order is stop,
    ''' delete, start. Both waits share the ten-second limit.
    ''' </summary>
    Private Sub RepairPrintSpooler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixPrintSpooler.Click
        Me.Cursor = Cursors.WaitCursor
        Dim TS As TimeSpan = TimeSpan.FromSeconds(10)
        Dim svcSpooler As New ServiceControllerExtended.ServiceControllerEx("Spooler")
        Try
            ObjfrmMain.LabelItem1.Text = "Stopping ""Print Spooler"" Service..."
            Application.DoEvents()
            svcSpooler.Stop()
            svcSpooler.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TS)
        Catch : End Try
        ' The spooler keeps waiting print jobs as files here; a job that is stuck blocks the rest.
        Try
            ' Each delete has its own Try, so a locked file is skipped and the rest are still
            ' removed.
            For Each printJob In IO.Directory.GetFiles(Environment.SystemDirectory & "\spool\PRINTERS")
                ObjfrmMain.LabelItem1.Text = "Deleting " & printJob
                Application.DoEvents()
                Try
                    IO.File.Delete(printJob)
                Catch : End Try
            Next
        Catch : End Try
        Try
            ObjfrmMain.LabelItem1.Text = "Starting ""Print Spooler"" Service..."
            Application.DoEvents()
            ' The startup type is set to automatic before starting, so the service also comes back
            ' after a restart.
            svcSpooler.StartupType = "automatic"
            svcSpooler.Start()
            svcSpooler.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TS)
        Catch : End Try
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Print Spooler Successfully."
    End Sub

    ''' <summary>
    ''' Unlike the other handlers, these two calls are not in a Try, so an exception from them
    ''' leaves the wait cursor set and escapes the click handler.
    ''' </summary>
    Private Sub RepairSpecialFolderIcons(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixSpecialFolderIcon.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.LabelItem1.Text = "Restoring the icons of Computer and Recycle Bin..."
        Application.DoEvents()
        ExplorerShellConfigurator.SetComputerClsidDefaults()
        ExplorerShellConfigurator.SetRecycleBinClsidDefaults()
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Special Folder Icons Successfully."
    End Sub

    ''' <summary>
    ''' Removes the NoCDBurning policy for the user and the machine, then removes the CD-ROM class
    ''' filter values, each group in its own Try.
    ''' </summary>
    Private Sub EnableDiscWriting(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixDVD.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.LabelItem1.Text = "Enabling CD/DVD writing..."
        Application.DoEvents()
        Try
            ' DeleteValue with False does not throw when the value is absent. When the key is
            ' missing, OpenSubKey returns Nothing and the resulting exception is swallowed.
            Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer", True).DeleteValue("NoCDBurning", False)
        Catch : End Try
        Try
            ' Opening HKLM for writing fails without administrator rights; that failure is
            ' swallowed and the next step still runs.
            Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\Explorer", True).DeleteValue("NoCDBurning", False)
        Catch : End Try
        Try
            ' Filter drivers of the CD-ROM device class, left behind by burning software, hide the drive.
            Dim cdromClass As RegistryKey = Registry.LocalMachine.OpenSubKey("SYSTEM\CurrentControlSet\Control\Class\{4D36E965-E325-11CE-BFC1-08002BE10318}", True)
            ' Both filter deletes share one Try, so if opening the class key fails, neither value
            ' is removed.
            cdromClass.DeleteValue("UpperFilters", False)
            cdromClass.DeleteValue("LowerFilters", False)
        Catch : End Try
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix CD/DVD Writing Successfully."
        MessageBox.Show(VarMsgBoxRebootComputer, AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Clears the per-user mount point cache, re-enables automatic mounting of new volumes with
    ''' mountvol /E, and ends Explorer.
    ''' </summary>
    Private Sub RemountDrives(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixRenameLabel.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.LabelItem1.Text = "Mounting the installed drives again..."
        Application.DoEvents()
        Try
            Registry.CurrentUser.DeleteSubKeyTree("Software\Microsoft\Windows\CurrentVersion\Explorer\MountPoints2")
        Catch : End Try
        Try
            ' The wait on mountvol is capped at 5000 ms.
            Shell("mountvol /E", AppWinStyle.Hide, True, 5000)
        Catch : End Try
        ' Windows starts Explorer again by itself, and it reads the drives anew.
        ExplorerProcessKiller.KillExplorerProcesses()
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Mounted Drives Successfully."
    End Sub

    ''' <summary>
    ''' Rewrites the Favorites folder attributes under HKCR, creating the key if needed, then ends
    ''' Explorer so it rereads them.
    ''' </summary>
    Private Sub RepairFavoriteLinks(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixFavoriteLink.Click
        Me.Cursor = Cursors.WaitCursor
        ' The hex literal has its top bit set, so VB types it as a negative Integer. SetValue with
        ' DWord stores those same 32 bits unchanged.
        Try
            ' The Windows default attributes of the Favorites folder in the navigation pane.
            Registry.ClassesRoot.CreateSubKey("CLSID\{323CA680-C24D-4099-B94D-446DD2D7249E}\ShellFolder").SetValue("Attributes", &HA0900100, RegistryValueKind.DWord)
        Catch : End Try
        ExplorerProcessKiller.KillExplorerProcesses()
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Favorite Links Successfully."
    End Sub

    ''' <summary>
    ''' Turns tabbed browsing on for the current user, then re-registers two proxy libraries through
    ''' RegisterFile.
    ''' </summary>
    Private Sub RepairIETabs(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixTabs.Click
        Me.Cursor = Cursors.WaitCursor
        ObjfrmMain.LabelItem1.Text = "Enabling tabs in Internet Explorer..."
        Application.DoEvents()
        Try
            Registry.CurrentUser.CreateSubKey("Software\Microsoft\Internet Explorer\TabbedBrowsing").SetValue("Enabled", 1, RegistryValueKind.DWord)
        Catch : End Try
        RegisterFile(Environment.SystemDirectory & "\actxprxy.dll")
        ' GetFolderPath follows the process bitness, so a 32-bit process on 64-bit Windows gets
        ' the Program Files (x86) folder here.
        RegisterFile(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) & "\Internet Explorer\ieproxy.dll")
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix IE Tabs Successfully."
    End Sub

    ''' <summary>
    ''' Each association is restored inside its own Try, so one that fails does not stop the rest.
    ''' The label shows each extension as it is reached.
    ''' </summary>
    Private Sub RepairProgramAssociations(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btiFixProgramAssociated.Click
        Me.Cursor = Cursors.WaitCursor
        For Each association In FileAssociations
            ObjfrmMain.LabelItem1.Text = "Fixing " & association.Extension & " files..."
            Application.DoEvents()
            Try
                RestoreFileAssociation(association)
            Catch : End Try
        Next
        Me.Cursor = Cursors.Default
        ObjfrmMain.LabelItem1.Text = "Fix Program Associations Successfully."
    End Sub
End Class
End Namespace
