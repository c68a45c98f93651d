Imports EmbeddedAssemblies

Namespace RepairCenter
Public Class frmIERepair

    Private Sub frmIERepair_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowIEState()
    End Sub

    ''' <summary>
    ''' The box and checkbox show the shared IEVersion and IENotInstalled values, so they stay in
    ''' step with those values after each change.
    ''' </summary>
    Private Sub ShowIEState()
        txtIEVersion.Text = IEVersion
        chkIEInstalled.Checked = Not IENotInstalled
    End Sub

    Private Sub btnRepairIE_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepairIE.Click
        ' The repair marks Internet Explorer as installed and keeps whatever version text is in
        ' the box. ShowIEState then refreshes the view from the stored values.
        IENotInstalled = False
        IEVersion = txtIEVersion.Text
        ShowIEState()
        MessageBox.Show("Internet Explorer has been repaired.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
End Namespace
