Imports DevComponents.DotNetBar

Public Class MainWindowTests
    Inherits MainWindowTest

    <Fact>
    Public Sub OpensSystemRepairAtStart()
        ' OpenMainWindow runs the system repair click, so this screen, its checked item and this
        ' label text are in place before any step.
        Assert.True(Child(Of frmSystemRepair)(main).Visible)
        Assert.True(main.BISystemRepair.Checked)
        Assert.Equal("系统修复", main.LabelItem1.Text)
    End Sub

    <Fact>
    Public Sub EachMenuItemOpensItsScreenOnceAndLaterBringsItForward()
        Dim screens = {(main.BISystemRepair, GetType(frmSystemRepair)), (main.BIMiscRepair, GetType(frmMiscRepair)),
                       (main.BIUnlockSystem, GetType(frmUnlock)), (main.BIFileAssociation, GetType(frmFileAssociation)),
                       (main.BIContextMenu, GetType(frmContextMenu)), (main.BIIconRepair, GetType(frmIconRepair)),
                       (main.BIIERepair, GetType(frmIERepair))}
        For Each round In {1, 2}
            For Each screen In screens
                ' Raises the item's Click, then the menu panel's ItemClick, as a mouse click on
                ' its view does.
                screen.Item1.RaiseClick()
                Assert.IsType(screen.Item2, main.ActiveMdiChild)
                Assert.Equal(screen.Item1.Text, main.LabelItem1.Text)
            Next
            ' Still seven after round two: a repeated click brings the open screen forward rather
            ' than opening another.
            Assert.Equal(screens.Length, main.MdiChildren.Length)
        Next
    End Sub

    <Fact>
    Public Sub TheCheckMarkFollowsTheClickedItem()
        main.BIIERepair.RaiseClick()
        ' Only the clicked item stays checked; BISystemRepair, checked at start, must be cleared.
        Assert.Equal({main.BIIERepair}, main.ItemPanel1.Items.OfType(Of ButtonItem)().Where(Function(item) item.Checked))
    End Sub

    <Fact>
    Public Sub TroubleshootingShowsTheErrorWhenServicesCantStart()
        Assert.Single(Answer(Sub() main.BITroubleshooting.RaiseClick()))
    End Sub

    <Fact>
    Public Sub HiddenDevicesShowsTheErrorWhenItsProgramIsMissing()
        Assert.Single(Answer(Sub() main.btiHiddenDevices.RaiseClick()))
    End Sub

    <Fact>
    Public Sub AScreensTabsSwitch()
        Dim systemRepair = Child(Of frmSystemRepair)(main)
        systemRepair.TISysRepair3.RaiseClick()
        ' Tab three is index 2; the stub sets SelectedTabIndex to the tab's position, showing its
        ' panel and hiding the rest.
        Assert.Equal(2, systemRepair.TabControl1.SelectedTabIndex)
        Assert.True(systemRepair.TabControlPanel3.Visible)
        Assert.False(systemRepair.TabControlPanel1.Visible)
    End Sub
End Class
