Imports Microsoft.Win32

Namespace RepairCenter
''' <summary>
''' Each entry removes one lock by deleting a single policy value. Only the current user's hive is
''' touched, so policies set for the whole machine stay.
''' </summary>
Public Class frmUnlock
    Inherits frmRepairList

    Private Const SystemPolicies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\System"
    ''' <summary>
    ''' The Command Prompt policy lives under Software\Policies, apart from the
    ''' CurrentVersion\Policies keys used for the other locks.
    ''' </summary>
    Private Const CommandPromptPolicies As String = "Software\Policies\Microsoft\Windows\System"
    Private Const ExplorerPolicies As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"

    Public Sub New()
        grpRepair.Text = "Unlock System"
        lblRepair.Text = "Removes the policies that lock parts of the system, which viruses set so that they can't be stopped."
        AddPolicy("Registry Editor", SystemPolicies, "DisableRegistryTools")
        AddPolicy("Task Manager", SystemPolicies, "DisableTaskMgr")
        AddPolicy("Command Prompt", CommandPromptPolicies, "DisableCMD")
        AddPolicy("Run in the Start menu", ExplorerPolicies, "NoRun")
        AddPolicy("Control Panel", ExplorerPolicies, "NoControlPanel")
        AddPolicy("Folder Options", ExplorerPolicies, "NoFolderOptions")
        AddPolicy("Context menu of Windows Explorer", ExplorerPolicies, "NoViewContextMenu")
    End Sub

    ''' <summary>
    ''' A lock is removed by deleting its policy value.
    ''' </summary>
    Private Sub AddPolicy(ByVal text As String, ByVal policyKey As String, ByVal valueName As String)
        ' The ?. operator skips a missing key, and passing False skips a missing value, so an item
        ' that is already unlocked does nothing. Any other throw is caught by frmRepairList.
        AddRepair(text, Sub() Registry.CurrentUser.OpenSubKey(policyKey, True)?.DeleteValue(valueName, False))
    End Sub
End Class
End Namespace
