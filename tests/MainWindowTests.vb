Imports DevComponents.DotNetBar

Public Class MainWindowTests
    Public Sub New()
        ResetWindows()
    End Sub

    <Fact>
    Public Sub OpensSystemRepairAtStart()
        Using main = OpenMainWindow()
            Assert.True(Child(Of frmSystemRepair)(main).Visible)
            Assert.True(main.BISystemRepair.Checked)
            Assert.Equal("系统修复", main.LabelItem1.Text)
        End Using
    End Sub
End Class
