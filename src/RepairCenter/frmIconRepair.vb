Imports EmbeddedAssemblies
Imports W7MPCL

Namespace RepairCenter
Public Class frmIconRepair

    Private Sub frmIconRepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If reading the setting fails, or the value lies outside the control's Minimum and
            ' Maximum (which makes the control throw), the catch leaves the designer's value.
            nudMaxCachedIcons.Value = IconCacheUtility.MaxCachedIcons
        Catch : End Try
    End Sub

    Private Sub btnRebuildIconCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRebuildIconCache.Click
        Me.Cursor = Cursors.WaitCursor
        ' Explorer holds the cache file open; Windows starts Explorer again by itself.
        ExplorerProcessKiller.KillExplorerProcesses()
        ' The one-second pause gives the killed processes time to exit before the delete. Without
        ' it, the file may still be locked and the delete may fail.
        Threading.Thread.Sleep(1000)
        IconCacheUtility.DeleteIconCacheFile()
        Me.Cursor = Cursors.Default
        MessageBox.Show("The icon cache will be built anew.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnMaxCachedIcons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaxCachedIcons.Click
        Try
            ' CInt rounds the decimal, for example 1500.6 gives 1501. If the write fails, it is
            ' ignored and the message below is still shown.
            IconCacheUtility.MaxCachedIcons = CInt(nudMaxCachedIcons.Value)
        Catch : End Try
        MessageBox.Show(VarMsgBoxRebootComputer, AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub btnRepairIcoFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepairIcoFile.Click
        Try
            ' Unlike the other buttons, this one shows a failure to the user and then skips the
            ' success message.
            IconCacheUtility.RegisterIcoFileType()
        Catch ex As Exception
            MessageBox.Show(ex.Message, AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        MessageBox.Show("Icon files have been repaired.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
End Namespace
