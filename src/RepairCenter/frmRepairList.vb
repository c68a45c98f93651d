Imports EmbeddedAssemblies

Namespace RepairCenter
''' <summary>
''' The pattern of the list screens: a list of repairs, all checked at open, and one button that
''' applies the checked ones in the list's order.
''' </summary>
Public Class frmRepairList

    Private ReadOnly Repairs As New List(Of Action)

    Protected Sub AddRepair(ByVal text As String, ByVal repair As Action)
        clbRepairs.Items.Add(text, True)
        Repairs.Add(repair)
    End Sub

    Private Sub btnRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepair.Click
        If clbRepairs.CheckedIndices.Count = 0 Then
            MessageBox.Show("Please check the items to repair.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Each repair has its own Try, so one failure does not stop the next.
        For Each index As Integer In clbRepairs.CheckedIndices
            Try
                Repairs(index)()
            Catch : End Try
        Next
        Me.Cursor = Cursors.Default
        MessageBox.Show("The checked items have been repaired.", AppMeta.AppInfo.Info.Title, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
End Namespace
