Namespace RepairCenter
''' <summary>
''' Each AddRepair call adds one checked entry, and the repair button runs the checked entries in
''' the order they are added here. A failing entry is caught by frmRepairList, so the later entries
''' still run.
''' </summary>
Public Class frmContextMenu
    Inherits frmRepairList

    Public Sub New()
        grpRepair.Text = "Context Menu"
        lblRepair.Text = "Restores the default entries of the context menus of Windows Explorer."
        AddRepair("All files", AddressOf ExplorerShellConfigurator.SetAllFilesRegistryDefaults)
        AddRepair("File folders", AddressOf ExplorerShellConfigurator.SetDirectoryRegistryDefaults)
        AddRepair("All folders", AddressOf ExplorerShellConfigurator.SetFolderRegistryDefaults)
        AddRepair("Drives", AddressOf ExplorerShellConfigurator.SetDriveRegistryDefaults)
        AddRepair("Send To", AddressOf ExplorerShellConfigurator.RegisterSendToHandler)
        AddRepair("New", AddressOf ExplorerShellConfigurator.ResetNewItemTemplates)
    End Sub
End Class
End Namespace
