' Repairs System Restore and Windows Update, each from a button handler on this form. The restore
' handler clears the DisableSR registry value and stops early if the system drive is nearly full.
' Otherwise it sets three services to automatic start, starts them, then calls RebuildWmi. The
' update handler stops three services, deletes their cache folders and queue files, rewrites two
' service security descriptors and runs RegisterFile over a fixed list of system-directory files,
' then restarts services and launches control-panel commands. Both handlers report through
' ObjfrmMain's status label, pump messages with Application.DoEvents, and wrap most steps in their
' own Try so one failure does not stop the ones after it.
Imports System.IO
Imports Microsoft.Win32
Imports DevComponents.DotNetBar
Imports System.Runtime.InteropServices
Imports System.ServiceProcess
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography
Imports ServiceControllerExtended
Imports EmbeddedAssemblies

Namespace RepairCenter
Partial Public Class frmSystemRepair
    Inherits System.Windows.Forms.Form

#Region "FIX"

    ''' <summary>
    ''' Runs its steps in order: registry, free-space check, services, then WMI. Only the free-space
    ''' check can end it early.
    ''' </summary>
    Private Sub RepairSystemRestore(sender As System.Object, e As System.EventArgs) Handles btnFixSystemRestore.Click
        Try
            ObjfrmMain.LabelItem1.Text = "Enabling system restore settings..."
            ' DoEvents lets the status label repaint, because this work runs on the UI thread and
            ' would otherwise block drawing until the handler returns.
            Application.DoEvents()
            ' The key is opened writable (True) because DeleteValue needs write access. Passing
            ' False to DeleteValue means a missing DisableSR value raises no error. If the key
            ' itself is absent, OpenSubKey returns Nothing and the call fails, and the empty Catch
            ' absorbs it.
            Using regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\SystemRestore", True)
                regkey.DeleteValue("DisableSR", False)
            End Using
        Catch ex As Exception

        End Try

        Try
            ObjfrmMain.LabelItem1.Text = "Detecting required free space for creating a restore point..."
            Application.DoEvents()
            Dim drives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
            For Each d As IO.DriveInfo In drives
                ' Only a fixed drive whose root contains the system drive passes. For example,
                ' "C:\" lowercased contains "c:" from %SYSTEMDRIVE%. AndAlso means TotalFreeSpace
                ' is read only for that drive. The limit is 800 * 1024 * 1024 = 838,860,800 bytes,
                ' so a drive with 700 MB free stops the repair.
                If d.DriveType = IO.DriveType.Fixed AndAlso d.Name.ToLower.Contains(System.Environment.ExpandEnvironmentVariables("%SYSTEMDRIVE%").ToLower) AndAlso d.TotalFreeSpace <= 800 * 1024 * 1024 Then
                    MessageBox.Show("Not enough free space to create a restore point.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Exit Sub leaves the whole handler, so no service is started and RebuildWmi
                    ' is not reached.
                    Exit Sub
                End If
            Next
        Catch ex As Exception

        End Try

        ObjfrmMain.LabelItem1.Text = "Enable and start required services..."
        Application.DoEvents()
        Try
            ' StartupType is set in the initializer before Start. WaitForStatus throws once the
            ' 10-second timeout passes, and the Catch swallows that, so each service adds at most
            ' about ten seconds before the next one is tried.
            Dim svcVSS As New ServiceControllerEx("VSS") With {.StartupType = "automatic"}
            svcVSS.Start()
            svcVSS.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim svcSystemEve As New ServiceControllerEx("SENS") With {.StartupType = "automatic"}
            svcSystemEve.Start()
            svcSystemEve.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim svcLog As New ServiceControllerEx("EventLog") With {.StartupType = "automatic"}
            svcLog.Start()
            svcLog.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try

        ObjfrmMain.LabelItem1.Text = EmbeddedStrings.ReadString(16818)
        Application.DoEvents()
        ' Nothing is passed for both sender and event arguments because RebuildWmi is called
        ' directly rather than from an event.
        RebuildWmi(Nothing, Nothing)
    End Sub

    Private Sub RepairWindowsUpdate(sender As System.Object, e As System.EventArgs) Handles btnFixWindowsUpdate.Click
        Me.Cursor = Cursors.WaitCursor
        ' Maximum is 4 to match the four increments below, one per phase: stop, folders,
        ' permissions and restart. The bar goes 0, 1, 2, 3, 4.
        ObjfrmMain.ProgressBarItem1.Maximum = 4
        ObjfrmMain.ProgressBarItem1.Value = 0
        ObjfrmMain.ProgressBarItem1.Visible = True
        ' The button is disabled because DoEvents could otherwise process a second click and
        ' re-enter this handler mid-repair. It is re-enabled at the end.
        Me.btnFixWindowsUpdate.Enabled = False
        ObjfrmMain.LabelItem1.Text = "Stopping services..."
        Application.DoEvents()
        ObjfrmMain.ProgressBarItem1.Value += 1
        Application.DoEvents()
        Try
            ' These services are stopped before the folder deletions so their files are less
            ' likely to be in use. Each Stop waits up to ten seconds, and a failure, such as a
            ' service that is already stopped, is ignored.
            Dim service As ServiceController = New ServiceControllerEx("wuauserv")
            service.Stop()
            service.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim service As ServiceController = New ServiceControllerEx("cryptsvc")
            service.Stop()
            service.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim service As ServiceController = New ServiceControllerEx("BITS")
            service.Stop()
            service.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        ObjfrmMain.LabelItem1.Text = "Repairing default folders and files..."
        Application.DoEvents()
        ObjfrmMain.ProgressBarItem1.Value += 1
        Application.DoEvents()
        Try
            ' The delete is recursive (True). A missing folder throws, and the empty Catch absorbs
            ' it.
            Directory.Delete(Environment.SystemDirectory & "\catroot2", True)
        Catch ex As Exception


        End Try
        Try
            ' GetParent steps up one level from the system directory. For example,
            ' C:\Windows\System32 becomes C:\Windows, giving C:\Windows\SoftwareDistribution.
            Directory.Delete(Directory.GetParent(Environment.SystemDirectory).ToString & "\SoftwareDistribution", True)
        Catch ex As Exception


        End Try
        Try
            ' On a typical install this resolves to C:\ProgramData\Microsoft\Network\Downloader.
            ' If the folder is missing it is created empty; otherwise its files are removed.
            Dim TempPath As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Microsoft\Network\Downloader"
            If IO.Directory.Exists(TempPath) = False Then
                IO.Directory.CreateDirectory(TempPath)
            Else
                ' GetFiles lists only top-level files, so subfolders are left alone. The inner Try
                ' lets one locked file fail without skipping the rest.
                For Each s As String In Directory.GetFiles(TempPath)
                    Try
                        File.Delete(s)
                    Catch ex As Exception

                    End Try
                Next
            End If
        Catch ex As Exception

        End Try
        Try
            ' This is the older All Users layout reached through %ALLUSERSPROFILE%. Unlike the
            ' block above, it deletes only the queue files.
            Dim TempPath As String = System.Environment.ExpandEnvironmentVariables("%ALLUSERSPROFILE%\Application Data\Microsoft\Network\Downloader")
            If IO.Directory.Exists(TempPath) = False Then
                IO.Directory.CreateDirectory(TempPath)
            Else
                ' In the pattern, ? matches exactly one character, so qmgr0.dat and qmgr1.dat are
                ' deleted but qmgr.dat and qmgr10.dat are not.
                For Each s As String In Directory.GetFiles(TempPath, "qmgr?.dat")
                    Try
                        File.Delete(s)
                    Catch ex As Exception

                    End Try
                Next
            End If
        Catch ex As Exception

        End Try

        ObjfrmMain.LabelItem1.Text = "Resetting permissions..."
        Application.DoEvents()
        ObjfrmMain.ProgressBarItem1.Value += 1
        Application.DoEvents()
        Try
            ' sc sdset replaces a service's security descriptor with the given SDDL string. The
            ' ACEs here grant rights to authenticated users (AU), built-in administrators (BA) and
            ' SYSTEM (SY). Shell returns without waiting, so sc may still be running when later
            ' steps begin.
            Shell("sc sdset bits D:(A;CI;CCLCSWLOCRRC;;;AU)(A;CI;CCDCLCSWRPWPDTLOCRSDRCWDWO;;;BA)(A;CI;CCDCLCSWRPWPDTLOCRSDRCWDWO;;;SY)", vbMinimizedFocus)
        Catch ex As Exception

        End Try
        Try
            Shell("sc sdset wuauserv D:(A;;CCLCSWRPWPDTLOCRRC;;;SY)(A;;CCDCLCSWRPWPDTLOCRSDRCWDWO;;;BA)(A;;CCLCSWLOCRRC;;;AU)", vbMinimizedFocus)
        Catch ex As Exception

        End Try

        ' These 36 calls each join the system directory with an embedded string. They are not
        ' wrapped in a Try here, so any exception RegisterFile lets out would leave the handler
        ' before the restart phase and before the UI is restored.
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(14989))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15006))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15029))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15052))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15077))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15104))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15129))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15156))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15179))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15200))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15223))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15246))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15273))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15298))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15325))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15348))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15371))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15394))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15419))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15442))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15469))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15496))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15517))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15542))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15567))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15588))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15613))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15640))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15665))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15684))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15705))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15726))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15745))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15772))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15797))
        RegisterFile(Environment.SystemDirectory & EmbeddedStrings.ReadString(15818))
        Try
            ' This command also runs through Shell without waiting for it to finish. Any launch
            ' failure is ignored.
            Shell(EmbeddedStrings.ReadString(15841), vbMinimizedFocus)
        Catch ex As Exception

        End Try

        ObjfrmMain.LabelItem1.Text = "Enable and start required services..."
        Application.DoEvents()
        ObjfrmMain.ProgressBarItem1.Value += 1
        Application.DoEvents()
        Try
            ' Restart uses the same pattern as the restore handler: set StartupType, Start, then
            ' wait up to ten seconds for Running. The services are started one after another in
            ' the order listed.
            Dim svcCrypt As New ServiceControllerEx("cryptsvc") With {.StartupType = "automatic"}
            svcCrypt.Start()
            svcCrypt.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim svcWuauserv As New ServiceControllerEx("wuauserv") With {.StartupType = "automatic"}
            svcWuauserv.Start()
            svcWuauserv.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim svcPlugplay As New ServiceControllerEx("Plug and Play") With {.StartupType = "automatic"}
            svcPlugplay.Start()
            svcPlugplay.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            Dim svcBits As New ServiceControllerEx("BITS") With {.StartupType = "automatic"}
            svcBits.Start()
            svcBits.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(10))
        Catch ex As Exception

        End Try
        Try
            ' Both control commands are launched asynchronously and minimized. A failure to start
            ' either one is ignored.
            Shell("control update.exe", vbMinimizedFocus)
        Catch ex As Exception

        End Try
        Try
            Shell("control wuaucpl.cpl", vbMinimizedFocus)
        Catch ex As Exception

        End Try
        ' The bar is hidden, the button re-enabled and the cursor reset whether or not the steps
        ' above succeeded, since their failures were all caught.
        ObjfrmMain.ProgressBarItem1.Visible = False
        Me.btnFixWindowsUpdate.Enabled = True
        ObjfrmMain.LabelItem1.Text = "Stop past updating load"
        Me.Cursor = Cursors.Default
    End Sub
    #End Region
    End Class
End Namespace
