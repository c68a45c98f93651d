Namespace RepairCenter
Public Class frmFileAssociation
    Inherits frmRepairList

    Public Sub New()
        grpRepair.Text = "File Association"
        lblRepair.Text = "Restores the default programs of the core file types, which viruses change so that they start with them."
        ' This adds one entry per FileAssociations tuple, in array order, so the list shows seven
        ' entries from .exe to .txt.
        For Each association In FileAssociations
            ' Each loop pass has its own association variable, so each lambda restores its own
            ' file type. The label reads, for example, ".exe (exefile)".
            AddRepair(association.Extension & " (" & association.FileType & ")", Sub() RestoreFileAssociation(association))
        Next
    End Sub
End Class
End Namespace
