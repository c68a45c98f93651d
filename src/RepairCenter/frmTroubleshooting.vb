' Shows a panel of link labels, each opening one Windows troubleshooter by running msdt.exe from
' the system directory. Every handler builds the same argument pattern: the TSControlPanel entry
' point, the full path to one diagnostic manifest under the Windows directory's Diagnostics\Index
' folder, and a context GUID passed through unchanged. All launches go through RunComponent, which
' starts the process without waiting and reports any launch failure in a message box. Both
' directory fields are computed once per form instance and read by every handler.
Imports System.Diagnostics
Imports System.IO
Namespace RepairCenter
Public Class frmTroubleshooting
    Public Shared ObjfrmMain As frmMain
    ''' <summary>
    ''' Serves both as the folder holding msdt.exe and as the base from which WinDir is derived.
    ''' </summary>
    Dim SystemDir As String = Environment.SystemDirectory
    ''' <summary>
    ''' Parent of the system directory, so C:\Windows\System32 yields C:\Windows; every manifest
    ''' path below is built on this value.
    ''' </summary>
    Dim WinDir As String = Directory.GetParent(SystemDir).ToString()
    ''' <summary>
    ''' Returns as soon as the process has started, so the form stays responsive while the
    ''' troubleshooter runs.
    ''' </summary>
    Private Sub RunComponent(ByVal ExecuteFile As String, ByVal Arg As String)
        Try
            ' Disposing the Process object only releases this program's handle to it; the launched
            ' troubleshooter keeps running after the Using block ends.
            Using objProcess As New Process()
                objProcess.StartInfo.FileName = ExecuteFile
                objProcess.StartInfo.Arguments = Arg
                objProcess.Start()
            End Using
        Catch ex As Exception
            ' Any launch error, such as msdt.exe not being found, is shown here instead of
            ' escaping the click handler.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub llSystemPerformance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSystemPerformance.LinkClicked
        ' With WinDir C:\Windows the path argument becomes
        ' C:\Windows\Diagnostics\Index\PerformanceDiagnostic.xml; each handler pairs one manifest
        ' with its own context GUID.
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\PerformanceDiagnostic.xml -context {7AEACF5A-D880-4FAB-B012-88CF4C11C785}")
    End Sub

    Private Sub llAero_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAero.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\AeroDiagnostic.xml -context {1E1B69F7-A255-4D15-9B77-330367F59750}")
    End Sub

    Private Sub llHardwareConnection_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llHardwareConnection.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\DeviceDiagnostic.xml -context {40A8EE35-80A1-4E28-9FD2-45AB0E691B51}")
    End Sub

    Private Sub llPower_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llPower.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\PowerDiagnostic.xml -context {F02458BF-0800-4C2D-8F91-43724DF1BAE9}")
    End Sub

    Private Sub llPrinter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llPrinter.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\PrinterDiagnostic.xml -context {7E14378F-C2E5-438C-9F08-3703E7B590FB}")
    End Sub

    Private Sub llSound_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llSound.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\AudioPlaybackDiagnostic.xml -context {B7AAF374-74BF-41E7-A30F-DB5261AC1AFB}")
    End Sub

    Private Sub llMIC_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llMIC.LinkClicked
        ' Differs from the sound handler only in the manifest and context, selecting the recording
        ' troubleshooter instead of playback.
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\AudioRecordingDiagnostic.xml -context {041693F5-C57A-41A2-BF94-37A57CC4A9C8}")
    End Sub


    Private Sub llResetMediaPlayer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llResetMediaPlayer.LinkClicked
        ' Both media player links use separate manifests, one for configuration reset and one for
        ' DVD playback.
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\WindowsMediaPlayerConfiguration.xml -context {FD34BC69-F4D4-4370-AFE9-B067BA9D6D29}")
    End Sub


    Private Sub llWMPDVD_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWMPDVD.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\WindowsMediaPlayerPlayDVD.xml -context {F562B8FE-D442-447E-A825-023E75687F7A}")
    End Sub


    Private Sub llConnectInternet_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llConnectInternet.LinkClicked
        ' The network links share the NetworkDiagnostics manifest family, told apart by the
        ' numbered suffix in the file name.
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\NetworkDiagnostics_1_Web.xml -context {9BD254BC-DF51-4CF9-83F9-5C4049FF6419}")
    End Sub

    Private Sub llAdapter_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llAdapter.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\NetworkDiagnostics_4_NetworkAdapter.xml -context {7830BB69-1774-467C-B8AE-753E229E5EE1}")
    End Sub

    Private Sub llWindowsUpdate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llWindowsUpdate.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\WindowsUpdateDiagnostic.xml -context {835AC618-E31F-4E49-B87D-AB6FEBA9AAF6}")
    End Sub
    Private Sub llIEAddOne_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llIEAddOne.LinkClicked
        ' Same launch pattern as the others, pointing at the browsing manifest; the security link
        ' below uses a separate manifest and context.
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\IEBrowseWebDiagnostic.xml -context {74BA5381-9852-480B-AD5F-7ECD18490187}")
    End Sub

    Private Sub llHelpIE_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llHelpIE.LinkClicked
        RunComponent(SystemDir & "\msdt.exe", "-ep TSControlPanel -path " & WinDir & "\Diagnostics\Index\IESecurityDiagnostic.xml -context {F1075174-4A99-48FE-986E-F2383D2D04C5}")
    End Sub
End Class
End Namespace
