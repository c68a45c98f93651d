' Main MDI window of the repair tool. On construction it runs three startup checks and ends the
' process if any fails; otherwise it styles the window and opens the system repair page. Each
' side-panel button creates its child form on the first click, shows it inside this window and
' keeps it in a field, so later clicks reactivate that same instance. Two buttons start external
' programs instead, and a panel-wide click handler keeps the check mark on the clicked button.
Imports W7MPCL

Namespace RepairCenter
Public Class frmMain

#Region "子窗体"
    ''' <summary>
    ''' One field per child form; Nothing means that page has not been opened yet, and the click
    ''' handlers below test this to decide between creating and activating.
    ''' </summary>
    Dim objfrmSystemRepair As Form
    Dim objfrmMiscRepair As Form
    Dim objfrmUnlockSystem As Form
    Dim objfrmFileAssociation As Form
    Dim objfrmContextMenu As Form
    Dim objfrmIconRepair As Form
    Dim objfrmIERepair As Form

#End Region
    Public Sub New()
        InitializeComponent()
        InitializeMainForm()
    End Sub

    Private Sub InitializeMainForm()
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        ' OrElse short-circuits, so the registration and password prompt, which gets this form as
        ' owner, runs only when the Windows version passes and no other instance is running. End
        ' stops the process at once, so nothing below runs.
        If DetectWindowsVersion.WindowsVersionOK = False OrElse InstanceRunning.InstanceRunning = True OrElse RegisterPWDOK.RegisteredAndPasswordOK(Me) = False Then
            End
        Else
            DotNetBarColorSchemeType.SetDotNetBarColorSchemeStyle(New DevComponents.DotNetBar.StyleManager)
            FormSetting.SetMDIClientFlat(Me)
            SetItemPanelDPI()

            ' Both repair form types get a reference to this window before the first child is
            ' created a few lines down.
            frmSystemRepair.ObjfrmMain = Me
            frmMiscRepair.ObjfrmMain = Me

            ' Calling the handler directly opens the default page but raises no ItemClick event,
            ' so the button's check mark must be set by hand on the next line.
            BISystemRepair_Click(BISystemRepair, Nothing)
            BISystemRepair.Checked = True
        End If
    End Sub
    Private Sub SetItemPanelDPI()
        DPI.SetItemPanelImageFixedSize(Me.ItemPanel1)
    End Sub
    Private Sub BISystemRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BISystemRepair.Click
        LabelItem1.Text = "系统修复"
        ' The first click creates and shows the child; any later click only brings the existing
        ' instance to the front.
        If objfrmSystemRepair Is Nothing Then
            objfrmSystemRepair = New frmSystemRepair
            FormSetting.ShowMDIForm(objfrmSystemRepair, Me)
        Else
            objfrmSystemRepair.Activate()
        End If
    End Sub

    Private Sub BIMiscRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIMiscRepair.Click
        LabelItem1.Text = "杂项修复"
        If objfrmMiscRepair Is Nothing Then
            objfrmMiscRepair = New frmMiscRepair
            FormSetting.ShowMDIForm(objfrmMiscRepair, Me)
        Else
            objfrmMiscRepair.Activate()
        End If
    End Sub

    Private Sub BIUnlockSystem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIUnlockSystem.Click
        LabelItem1.Text = "系统解锁"
        If objfrmUnlockSystem Is Nothing Then
            objfrmUnlockSystem = New frmUnlock
            FormSetting.ShowMDIForm(objfrmUnlockSystem, Me)
        Else
            objfrmUnlockSystem.Activate()
        End If
    End Sub

    Private Sub BIFileAssociation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIFileAssociation.Click
        LabelItem1.Text = "文件关联"
        If objfrmFileAssociation Is Nothing Then
            objfrmFileAssociation = New frmFileAssociation
            FormSetting.ShowMDIForm(objfrmFileAssociation, Me)
        Else
            objfrmFileAssociation.Activate()
        End If
    End Sub

    Private Sub BIContextMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIContextMenu.Click
        LabelItem1.Text = "右键菜单"
        If objfrmContextMenu Is Nothing Then
            objfrmContextMenu = New frmContextMenu
            FormSetting.ShowMDIForm(objfrmContextMenu, Me)
        Else
            objfrmContextMenu.Activate()
        End If
    End Sub

    Private Sub BIIconRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIIconRepair.Click
        LabelItem1.Text = "图标修复"
        If objfrmIconRepair Is Nothing Then
            objfrmIconRepair = New frmIconRepair
            FormSetting.ShowMDIForm(objfrmIconRepair, Me)
        Else
            objfrmIconRepair.Activate()
        End If
    End Sub

    Private Sub BIIERepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIIERepair.Click
        LabelItem1.Text = "浏览器修复"
        If objfrmIERepair Is Nothing Then
            objfrmIERepair = New frmIERepair
            FormSetting.ShowMDIForm(objfrmIERepair, Me)
        Else
            objfrmIERepair.Activate()
        End If
    End Sub

    Private Sub BITroubleshooting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BITroubleshooting.Click
        Try
            ' The services console is located through the System32 path from
            ' Environment.SystemDirectory; a launch failure is shown in a message box instead of
            ' escaping the handler.
            Process.Start(Environment.SystemDirectory & "\services.msc", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btiHiddenDevices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btiHiddenDevices.Click
        Try
            ' The helper program is expected in the bat folder beside the running executable.
            Process.Start(Application.StartupPath & "\bat\ShowDeviceManagerHiddenDevices.exe")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub ItemPanel_ItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItemPanel1.ItemClick
        ' Clicks whose sender is not a button item leave every check mark unchanged.
        If TypeOf sender Is DevComponents.DotNetBar.ButtonItem Then
            ' Items are compared to the sender by reference, so after the loop the clicked button
            ' is the only checked item in the panel.
            For Each baseItem As DevComponents.DotNetBar.ButtonItem In Me.ItemPanel1.Items
                If baseItem Is sender Then
                    baseItem.Checked = True
                Else
                    baseItem.Checked = False
                End If
            Next
        End If

    End Sub
End Class
End Namespace
