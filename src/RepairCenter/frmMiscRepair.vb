' Windows Forms handlers that run standalone repair actions: rebuilding the Windows Media Player
' library folder, deleting Word's template files, writing the audio codec driver list to the
' registry and clearing file attributes under a chosen folder. Each action reports progress
' through a status label on the shared main form. ObjfrmMain must therefore be set before any
' button is clicked, or the first label update outside a Try throws. Most failures are swallowed,
' so the closing completion message appears whether or not a step succeeded.
Imports Microsoft.Win32

Namespace RepairCenter
Public Class frmMiscRepair

    ''' <summary>
    ''' Shared across all instances, so it is assigned once from outside and read by every handler
    ''' for status text.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain

    ''' <summary>
    ''' Kills the player's network process, stops its service, recreates the Media Player data
    ''' folder empty, then restarts the service.
    ''' </summary>
    Private Sub btnFixWMPLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixWMPLibrary.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            'Stop wmpnetwk Service
            ObjfrmMain.LabelItem1.Text = "กำลังหยุดการทำงาน wmpnetwk Service..."
            Application.DoEvents()

            'Kill Wmpnetwk.exe
            Dim oWmpnetwk As Process = Process.GetProcessesByName("wmpnetwk")(0)
            oWmpnetwk.Kill()
            oWmpnetwk.WaitForExit(5000)
        Catch ex As Exception
        End Try

        ObjfrmMain.LabelItem1.Text = "กำลังรีฟไฟล์ Wmplibrary..."
        Application.DoEvents()

        ' Ten seconds is the longest each WaitForStatus call blocks before throwing, and that
        ' exception is swallowed.
        Dim WaitTimeout = TimeSpan.FromMilliseconds(10000)
        Dim objServiceController As New ServiceControllerExtended.ServiceControllerEx("wmpnetworksvc")
        Try
            'attempt wmpnetwk
            Application.DoEvents()
            objServiceController.Stop()
            objServiceController.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, WaitTimeout)
        Catch ex As Exception
        End Try

        'Delete wmplib.xml File 
        ObjfrmMain.LabelItem1.Text = "กำลังลบไฟล์ WmpLibrary..."
        Application.DoEvents()
        Dim ApplicationFolder As String = Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData) & "\Microsoft\Media Player"
        Try
            ' Deletes the whole Media Player folder recursively, not a single file. If this
            ' throws, the sleep and the re-creation are skipped too, and the error is shown.
            IO.Directory.Delete(ApplicationFolder, True)
            Threading.Thread.Sleep(3000)
            ' Recreates the folder empty so the service finds its data path when it restarts.
            If Not IO.Directory.Exists(ApplicationFolder) Then IO.Directory.CreateDirectory(ApplicationFolder)
        Catch ex As Exception
            MessageBox.Show(ex.Message, EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        'Start wmpnetwk Service
        ObjfrmMain.LabelItem1.Text = "กำลังทำงาน wmpnetwk Service..."
        Application.DoEvents()
        Try
            'Attempt wmpnetwk
            Application.DoEvents()
            ' Reuses the controller that stopped the service, and runs even if the stop or the
            ' delete failed.
            objServiceController.Start()
            objServiceController.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, WaitTimeout)
        Catch ex As Exception
        End Try
        ObjfrmMain.LabelItem1.Text = "จบกระบวน"
        Application.DoEvents()
        Me.Cursor = Cursors.Default
        MessageBox.Show("การทำงานเสร็จสิ้น.", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Closes every Word and ocxlmv process, then deletes the template files so Word rebuilds them
    ''' on its next start.
    ''' </summary>
    Private Sub btnFixWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixWord.Click

        'Stop Winword.exe
        Try
            Dim ListProcess() As Process
            ListProcess = Process.GetProcessesByName("winword")
            For Each oProcess As Process In ListProcess
                oProcess.Kill()
                ' WaitForExit has no timeout here, so the UI thread waits as long as a process
                ' takes to exit.
                oProcess.WaitForExit()
            Next
        Catch ex As Exception
        End Try

        'Stop Ocxlmv.exe
        Try
            Dim ListProcess() As Process
            ListProcess = Process.GetProcessesByName("ocxlmv")
            For Each oProcess As Process In ListProcess
                oProcess.Kill()
                oProcess.WaitForExit()
            Next
        Catch ex As Exception
        End Try

        ' A one-second pause gives the closed processes time to release the template files before
        ' deletion.
        Threading.Thread.Sleep(1000)

        'Delete Template File (Normal.dot and Adddins.dot)
        Dim strPath As String = Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData) & "\Microsoft\Templates\"
        ' Each delete has its own Try, so a locked Normal.dot does not stop the second delete;
        ' File.Delete does not throw for a missing file.
        Try
            System.IO.File.Delete(strPath & "Normal.dot")
        Catch ex As Exception
        End Try
        Try
            System.IO.File.Delete(strPath & "Adddins.dot")
        Catch ex As Exception
        End Try

        MessageBox.Show("Restart เครื่อง และเปิดใหม่อีกครั้ง สังเกตุ Template ไฟล์จะถูกสร้างขึ้นมาใหม่", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                  MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Writes the msacm driver list to the registry, but only when msacm32.drv exists in the system
    ''' directory.
    ''' </summary>
    Private Sub btnFixWaveMapper_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixWaveMapper.Click

        Try
            If Not System.IO.File.Exists(Environment.SystemDirectory & "\msacm32.drv") Then
                MessageBox.Show("เนื่องจากไม่พบไฟล์ msacm32.drv ใน System32 หากท่านใช้ Window 64 Bit ท่านไม่จำเป็นต้องแก้ไขไฟล์นี้", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                             MessageBoxIcon.Information)
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        Try
            ' CreateSubKey opens the key or creates it; writing under LocalMachine needs
            ' administrator rights, and a refusal is swallowed.
            Dim oRegMsacm As RegistryKey = Registry.LocalMachine.CreateSubKey("SYSTEM\CurrentControlSet\Hardware Profiles\Current\System\CurrentControlSet\Control\MediaResources\msacm")
            oRegMsacm.SetValue("drivers", "msacm.imaadpcm,msacm.msadpcm,msacm.msg711,msacm.msgsm610")
            oRegMsacm.Close()
        Catch ex As Exception
        End Try

        MessageBox.Show("การทำงานเสร็จสิ้น.", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                      MessageBoxIcon.Information)

    End Sub

    ''' <summary>
    ''' Lets the user choose a folder and stores it with a trailing backslash, refusing the Program
    ''' Files root itself.
    ''' </summary>
    Private Sub PBOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PBOpenFolder.Click
        Dim stRootFolder As String = Environment.ExpandEnvironmentVariables("%programfiles%").ToLower

        FolderBrowserDialog1.RootFolder = Environment.SpecialFolder.MyComputer
        If (FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            Dim stFolderPath As String = FolderBrowserDialog1.SelectedPath
            If Not stFolderPath.EndsWith("\") Then
                stFolderPath += "\"
            End If

            'Block Program Files
            If stFolderPath.ToLower = (stRootFolder + "\") Then
                MessageBox.Show("ไม่สามารถเลือก Program Files ได้.", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                 MessageBoxIcon.Information)
                Exit Sub
            End If

            Me.TBFixFolderFileAttribute.Text = stFolderPath
        End If
    End Sub

    ''' <summary>
    ''' The attribute button stays disabled while the box is empty, so the attrib command never runs
    ''' without a path.
    ''' </summary>
    Private Sub TBFixFolderFileAttribute_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBFixFolderFileAttribute.TextChanged
        If Me.TBFixFolderFileAttribute.Text <> "" Then
            Me.btnFixFileAttribute.Enabled = True
        Else
            Me.btnFixFileAttribute.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs attrib.exe hidden and waits for it, so the UI stays blocked until every file under the
    ''' folder is processed.
    ''' </summary>
    Private Sub btnFixFileAttribute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFixFileAttribute.Click

        Me.Cursor = Cursors.WaitCursor

        ObjfrmMain.LabelItem1.Text = "กำลังทำการ แก้ Attribute...."
        Application.DoEvents()
        'fix
        Try
            Using poRun As New Process()
                poRun.StartInfo.UseShellExecute = False
                poRun.StartInfo.CreateNoWindow = True
                poRun.StartInfo.FileName = Environment.SystemDirectory & "\attrib.exe"
                ' -H -S -A clear hidden, system and archive; /S recurses. The folder is quoted so a
                ' path with spaces stays one argument; a closing backslash is doubled so that it does
                ' not escape the quote.
                Dim stFolder As String = Me.TBFixFolderFileAttribute.Text
                ' For "D:\Data\" the arguments become "D:\Data\\" -H -S -A /S.
                poRun.StartInfo.Arguments = """" & stFolder & If(stFolder.EndsWith("\"), "\", "") & """ -H -S -A /S"
                poRun.Start()
                poRun.WaitForExit()
            End Using
        Catch ex As Exception
        End Try

        ' A failure to start attrib is swallowed, so this status and the completion message follow
        ' either way.
        ObjfrmMain.LabelItem1.Text = "จบกระบวน"
        Application.DoEvents()


        Me.Cursor = Cursors.Default

        MessageBox.Show("การทำงานเสร็จสิ้น.", EmbeddedAssemblies.AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, _
                       MessageBoxIcon.Information)

    End Sub
End Class
End Namespace
