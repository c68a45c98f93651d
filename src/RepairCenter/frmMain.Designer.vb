Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.BIScheduledTask = New DevComponents.DotNetBar.ButtonItem()
        Me.BICPUUsage = New DevComponents.DotNetBar.ButtonItem()
        Me.BIProcessUsage = New DevComponents.DotNetBar.ButtonItem()
        Me.BIMonitorInput = New DevComponents.DotNetBar.ButtonItem()
        Me.BINetworkTraffic = New DevComponents.DotNetBar.ButtonItem()
        Me.BITakeRest = New DevComponents.DotNetBar.ButtonItem()
        Me.PanelEx1 = New DevComponents.DotNetBar.PanelEx()
        Me.ItemPanel1 = New DevComponents.DotNetBar.ItemPanel()
        Me.BISystemRepair = New DevComponents.DotNetBar.ButtonItem()
        Me.BIMiscRepair = New DevComponents.DotNetBar.ButtonItem()
        Me.BIUnlockSystem = New DevComponents.DotNetBar.ButtonItem()
        Me.BIFileAssociation = New DevComponents.DotNetBar.ButtonItem()
        Me.BIContextMenu = New DevComponents.DotNetBar.ButtonItem()
        Me.BIIconRepair = New DevComponents.DotNetBar.ButtonItem()
        Me.BIIERepair = New DevComponents.DotNetBar.ButtonItem()
        Me.BITroubleshooting = New DevComponents.DotNetBar.ButtonItem()
        Me.btiHiddenDevices = New DevComponents.DotNetBar.ButtonItem()
        Me.Bar1 = New DevComponents.DotNetBar.Bar()
        Me.LabelItem1 = New DevComponents.DotNetBar.LabelItem()
        Me.ProgressBarItem1 = New DevComponents.DotNetBar.ProgressBarItem()
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BIScheduledTask
        '
        Me.BIScheduledTask.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIScheduledTask.Image = CType(resources.GetObject("BIScheduledTask.Image"), System.Drawing.Image)
        Me.BIScheduledTask.Name = "BIScheduledTask"
        Me.BIScheduledTask.Text = "任务安排"
        '
        'BICPUUsage
        '
        Me.BICPUUsage.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BICPUUsage.Image = CType(resources.GetObject("BICPUUsage.Image"), System.Drawing.Image)
        Me.BICPUUsage.Name = "BICPUUsage"
        Me.BICPUUsage.Text = "CPU预警"
        '
        'BIProcessUsage
        '
        Me.BIProcessUsage.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIProcessUsage.Image = CType(resources.GetObject("BIProcessUsage.Image"), System.Drawing.Image)
        Me.BIProcessUsage.Name = "BIProcessUsage"
        Me.BIProcessUsage.Text = "进程监控"
        '
        'BIMonitorInput
        '
        Me.BIMonitorInput.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIMonitorInput.Image = CType(resources.GetObject("BIMonitorInput.Image"), System.Drawing.Image)
        Me.BIMonitorInput.Name = "BIMonitorInput"
        Me.BIMonitorInput.Text = "记录输入"
        '
        'BINetworkTraffic
        '
        Me.BINetworkTraffic.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BINetworkTraffic.Image = CType(resources.GetObject("BINetworkTraffic.Image"), System.Drawing.Image)
        Me.BINetworkTraffic.Name = "BINetworkTraffic"
        Me.BINetworkTraffic.Text = "流量显示"
        '
        'BITakeRest
        '
        Me.BITakeRest.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BITakeRest.Image = CType(resources.GetObject("BITakeRest.Image"), System.Drawing.Image)
        Me.BITakeRest.Name = "BITakeRest"
        Me.BITakeRest.Text = "休息提醒"
        '
        'PanelEx1
        '
        Me.PanelEx1.CanvasColor = System.Drawing.SystemColors.Control
        Me.PanelEx1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.PanelEx1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelEx1.Font = New System.Drawing.Font("宋体", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.PanelEx1.Location = New System.Drawing.Point(0, 0)
        Me.PanelEx1.Name = "PanelEx1"
        Me.PanelEx1.Size = New System.Drawing.Size(744, 39)
        Me.PanelEx1.Style.Alignment = System.Drawing.StringAlignment.Center
        Me.PanelEx1.Style.BackColor1.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground
        Me.PanelEx1.Style.BackColor2.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBackground2
        Me.PanelEx1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.PanelEx1.Style.BorderColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelBorder
        Me.PanelEx1.Style.BorderSide = DevComponents.DotNetBar.eBorderSide.Bottom
        Me.PanelEx1.Style.ForeColor.ColorSchemePart = DevComponents.DotNetBar.eColorSchemePart.PanelText
        Me.PanelEx1.Style.GradientAngle = 90
        Me.PanelEx1.TabIndex = 41
        Me.PanelEx1.Text = "常用系统维护工具"
        '
        'ItemPanel1
        '
        Me.ItemPanel1.BackColor = System.Drawing.SystemColors.Window
        '
        '
        '
        Me.ItemPanel1.BackgroundStyle.Class = "DotNetBarExplorer"
        Me.ItemPanel1.BackgroundStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ItemPanel1.ContainerControlProcessDialogKey = True
        Me.ItemPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ItemPanel1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.BISystemRepair, Me.BIMiscRepair, Me.BIUnlockSystem, Me.BIFileAssociation, Me.BIContextMenu, Me.BIIconRepair, Me.BIIERepair, Me.BITroubleshooting, Me.btiHiddenDevices})
        Me.ItemPanel1.ItemSpacing = 10
        Me.ItemPanel1.LayoutOrientation = DevComponents.DotNetBar.eOrientation.Vertical
        Me.ItemPanel1.Location = New System.Drawing.Point(0, 39)
        Me.ItemPanel1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ItemPanel1.Name = "ItemPanel1"
        Me.ItemPanel1.Size = New System.Drawing.Size(151, 483)
        Me.ItemPanel1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.ItemPanel1.TabIndex = 42
        '
        'BISystemRepair
        '
        Me.BISystemRepair.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BISystemRepair.Image = CType(resources.GetObject("BISystemRepair.Image"), System.Drawing.Image)
        Me.BISystemRepair.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BISystemRepair.Name = "BISystemRepair"
        Me.BISystemRepair.Text = "系统修复"
        '
        'BIMiscRepair
        '
        Me.BIMiscRepair.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIMiscRepair.Image = CType(resources.GetObject("BIMiscRepair.Image"), System.Drawing.Image)
        Me.BIMiscRepair.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIMiscRepair.Name = "BIMiscRepair"
        Me.BIMiscRepair.Text = "杂项修复"
        '
        'BIUnlockSystem
        '
        Me.BIUnlockSystem.BeginGroup = True
        Me.BIUnlockSystem.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIUnlockSystem.Image = CType(resources.GetObject("BIUnlockSystem.Image"), System.Drawing.Image)
        Me.BIUnlockSystem.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIUnlockSystem.Name = "BIUnlockSystem"
        Me.BIUnlockSystem.Text = "系统解锁"
        '
        'BIFileAssociation
        '
        Me.BIFileAssociation.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIFileAssociation.Image = CType(resources.GetObject("BIFileAssociation.Image"), System.Drawing.Image)
        Me.BIFileAssociation.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIFileAssociation.Name = "BIFileAssociation"
        Me.BIFileAssociation.Text = "文件关联"
        '
        'BIContextMenu
        '
        Me.BIContextMenu.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIContextMenu.Image = CType(resources.GetObject("BIContextMenu.Image"), System.Drawing.Image)
        Me.BIContextMenu.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIContextMenu.Name = "BIContextMenu"
        Me.BIContextMenu.Text = "右键菜单"
        '
        'BIIconRepair
        '
        Me.BIIconRepair.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIIconRepair.Image = CType(resources.GetObject("BIIconRepair.Image"), System.Drawing.Image)
        Me.BIIconRepair.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIIconRepair.Name = "BIIconRepair"
        Me.BIIconRepair.Text = "图标修复"
        '
        'BIIERepair
        '
        Me.BIIERepair.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BIIERepair.Image = CType(resources.GetObject("BIIERepair.Image"), System.Drawing.Image)
        Me.BIIERepair.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BIIERepair.Name = "BIIERepair"
        Me.BIIERepair.Text = "浏览器修复"
        '
        'BITroubleshooting
        '
        Me.BITroubleshooting.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.BITroubleshooting.Image = CType(resources.GetObject("BITroubleshooting.Image"), System.Drawing.Image)
        Me.BITroubleshooting.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.BITroubleshooting.Name = "BITroubleshooting"
        Me.BITroubleshooting.Text = "启动故障修复"
        '
        'btiHiddenDevices
        '
        Me.btiHiddenDevices.BeginGroup = True
        Me.btiHiddenDevices.ButtonStyle = DevComponents.DotNetBar.eButtonStyle.ImageAndText
        Me.btiHiddenDevices.Image = CType(resources.GetObject("btiHiddenDevices.Image"), System.Drawing.Image)
        Me.btiHiddenDevices.ImageFixedSize = New System.Drawing.Size(24, 24)
        Me.btiHiddenDevices.Name = "btiHiddenDevices"
        Me.btiHiddenDevices.Text = "隐藏设备修复"
        '
        'Bar1
        '
        Me.Bar1.BarType = DevComponents.DotNetBar.eBarType.StatusBar
        Me.Bar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Bar1.Font = New System.Drawing.Font("宋体", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Bar1.Items.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.LabelItem1, Me.ProgressBarItem1})
        Me.Bar1.Location = New System.Drawing.Point(151, 502)
        Me.Bar1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Bar1.Name = "Bar1"
        Me.Bar1.Size = New System.Drawing.Size(593, 20)
        Me.Bar1.Stretch = True
        Me.Bar1.Style = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.Bar1.TabIndex = 43
        Me.Bar1.TabStop = False
        Me.Bar1.Text = "Bar1"
        '
        'LabelItem1
        '
        Me.LabelItem1.Name = "LabelItem1"
        Me.LabelItem1.SingleLineColor = System.Drawing.Color.Empty
        Me.LabelItem1.Width = 400
        '
        'ProgressBarItem1
        '
        Me.ProgressBarItem1.BackStyle.Class = ""
        Me.ProgressBarItem1.BackStyle.CornerType = DevComponents.DotNetBar.eCornerType.Square
        Me.ProgressBarItem1.ChunkColor = System.Drawing.Color.FromArgb(CType(CType(163, Byte), Integer), CType(CType(209, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarItem1.ChunkColor2 = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(244, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBarItem1.ChunkGradientAngle = 90.0!
        Me.ProgressBarItem1.MenuVisibility = DevComponents.DotNetBar.eMenuVisibility.VisibleAlways
        Me.ProgressBarItem1.Name = "ProgressBarItem1"
        Me.ProgressBarItem1.RecentlyUsed = False
        Me.ProgressBarItem1.Stretch = True
        Me.ProgressBarItem1.Text = "ProgressBarItem1"
        Me.ProgressBarItem1.Visible = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(744, 522)
        Me.Controls.Add(Me.Bar1)
        Me.Controls.Add(Me.ItemPanel1)
        Me.Controls.Add(Me.PanelEx1)
        Me.Font = New System.Drawing.Font("宋体", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.Bar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BIScheduledTask As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BICPUUsage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIProcessUsage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIMonitorInput As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BINetworkTraffic As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BITakeRest As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents ItemPanel1 As DevComponents.DotNetBar.ItemPanel
    Friend WithEvents BISystemRepair As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIMiscRepair As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIUnlockSystem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIFileAssociation As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIContextMenu As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIIconRepair As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BIIERepair As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents BITroubleshooting As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btiHiddenDevices As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents Bar1 As DevComponents.DotNetBar.Bar
    Friend WithEvents LabelItem1 As DevComponents.DotNetBar.LabelItem
    Friend WithEvents ProgressBarItem1 As DevComponents.DotNetBar.ProgressBarItem
End Class
End Namespace
