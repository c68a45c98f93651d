Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWinApps
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWinApps))
        Me.gbStartTroubleshooter = New System.Windows.Forms.GroupBox()
        Me.btnXStartTroubleshooter = New DevComponents.DotNetBar.ButtonX()
        Me.lblStartTroubleshooter = New System.Windows.Forms.Label()
        Me.gbRegWinApp = New System.Windows.Forms.GroupBox()
        Me.cbOnlyBuiltInApps = New System.Windows.Forms.CheckBox()
        Me.btnXRegAllWinApps = New DevComponents.DotNetBar.ButtonX()
        Me.lblRegWinApps = New System.Windows.Forms.Label()
        Me.gbRegStore = New System.Windows.Forms.GroupBox()
        Me.btnxRegWinStore = New DevComponents.DotNetBar.ButtonX()
        Me.lblRegWinStore = New System.Windows.Forms.Label()
        Me.gbFixSettings = New System.Windows.Forms.GroupBox()
        Me.btnxFixSettings = New DevComponents.DotNetBar.ButtonX()
        Me.lblFixSettings = New System.Windows.Forms.Label()
        Me.SuperTabControl1 = New DevComponents.DotNetBar.SuperTabControl()
        Me.SuperTabControlPanel4 = New DevComponents.DotNetBar.SuperTabControlPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.stiWinApps1 = New DevComponents.DotNetBar.SuperTabItem()
        Me.gbStartTroubleshooter.SuspendLayout()
        Me.gbRegWinApp.SuspendLayout()
        Me.gbRegStore.SuspendLayout()
        Me.gbFixSettings.SuspendLayout()
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuperTabControl1.SuspendLayout()
        Me.SuperTabControlPanel4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbStartTroubleshooter
        '
        Me.gbStartTroubleshooter.BackColor = System.Drawing.Color.Transparent
        Me.gbStartTroubleshooter.Controls.Add(Me.btnXStartTroubleshooter)
        Me.gbStartTroubleshooter.Controls.Add(Me.lblStartTroubleshooter)
        Me.gbStartTroubleshooter.Location = New System.Drawing.Point(10, 357)
        Me.gbStartTroubleshooter.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbStartTroubleshooter.Name = "gbStartTroubleshooter"
        Me.gbStartTroubleshooter.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbStartTroubleshooter.Size = New System.Drawing.Size(715, 89)
        Me.gbStartTroubleshooter.TabIndex = 3
        Me.gbStartTroubleshooter.TabStop = False
        Me.gbStartTroubleshooter.Text = "Start Troubleshooter"
        '
        'btnXStartTroubleshooter
        '
        Me.btnXStartTroubleshooter.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXStartTroubleshooter.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnXStartTroubleshooter.Location = New System.Drawing.Point(620, 48)
        Me.btnXStartTroubleshooter.Name = "btnXStartTroubleshooter"
        Me.btnXStartTroubleshooter.Size = New System.Drawing.Size(86, 30)
        Me.btnXStartTroubleshooter.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnXStartTroubleshooter.TabIndex = 1
        Me.btnXStartTroubleshooter.Text = "&Start"
        '
        'lblStartTroubleshooter
        '
        Me.lblStartTroubleshooter.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartTroubleshooter.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblStartTroubleshooter.Location = New System.Drawing.Point(3, 20)
        Me.lblStartTroubleshooter.Name = "lblStartTroubleshooter"
        Me.lblStartTroubleshooter.Size = New System.Drawing.Size(610, 65)
        Me.lblStartTroubleshooter.TabIndex = 0
        Me.lblStartTroubleshooter.Text = "Start the system troubleshooter to resolve problems in Windows"
        '
        'gbRegWinApp
        '
        Me.gbRegWinApp.BackColor = System.Drawing.Color.Transparent
        Me.gbRegWinApp.Controls.Add(Me.cbOnlyBuiltInApps)
        Me.gbRegWinApp.Controls.Add(Me.btnXRegAllWinApps)
        Me.gbRegWinApp.Controls.Add(Me.lblRegWinApps)
        Me.gbRegWinApp.Location = New System.Drawing.Point(10, 220)
        Me.gbRegWinApp.Name = "gbRegWinApp"
        Me.gbRegWinApp.Size = New System.Drawing.Size(715, 127)
        Me.gbRegWinApp.TabIndex = 2
        Me.gbRegWinApp.TabStop = False
        Me.gbRegWinApp.Text = "Re-register all Windows Apps"
        '
        'cbOnlyBuiltInApps
        '
        Me.cbOnlyBuiltInApps.AutoSize = True
        Me.cbOnlyBuiltInApps.Location = New System.Drawing.Point(13, 90)
        Me.cbOnlyBuiltInApps.Name = "cbOnlyBuiltInApps"
        Me.cbOnlyBuiltInApps.Size = New System.Drawing.Size(176, 19)
        Me.cbOnlyBuiltInApps.TabIndex = 76
        Me.cbOnlyBuiltInApps.Text = "Only re-register Built-in Apps"
        Me.cbOnlyBuiltInApps.UseVisualStyleBackColor = True
        '
        'btnXRegAllWinApps
        '
        Me.btnXRegAllWinApps.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnXRegAllWinApps.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnXRegAllWinApps.Location = New System.Drawing.Point(620, 87)
        Me.btnXRegAllWinApps.Name = "btnXRegAllWinApps"
        Me.btnXRegAllWinApps.Size = New System.Drawing.Size(86, 30)
        Me.btnXRegAllWinApps.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnXRegAllWinApps.TabIndex = 1
        Me.btnXRegAllWinApps.Text = "&Start"
        '
        'lblRegWinApps
        '
        Me.lblRegWinApps.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRegWinApps.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRegWinApps.Location = New System.Drawing.Point(3, 19)
        Me.lblRegWinApps.Name = "lblRegWinApps"
        Me.lblRegWinApps.Size = New System.Drawing.Size(709, 61)
        Me.lblRegWinApps.TabIndex = 0
        Me.lblRegWinApps.Text = resources.GetString("lblRegWinApps.Text")
        '
        'gbRegStore
        '
        Me.gbRegStore.BackColor = System.Drawing.Color.Transparent
        Me.gbRegStore.Controls.Add(Me.btnxRegWinStore)
        Me.gbRegStore.Controls.Add(Me.lblRegWinStore)
        Me.gbRegStore.Location = New System.Drawing.Point(10, 110)
        Me.gbRegStore.Name = "gbRegStore"
        Me.gbRegStore.Size = New System.Drawing.Size(715, 100)
        Me.gbRegStore.TabIndex = 1
        Me.gbRegStore.TabStop = False
        Me.gbRegStore.Text = "Re-register Windows Store"
        '
        'btnxRegWinStore
        '
        Me.btnxRegWinStore.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnxRegWinStore.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnxRegWinStore.Location = New System.Drawing.Point(620, 59)
        Me.btnxRegWinStore.Name = "btnxRegWinStore"
        Me.btnxRegWinStore.Size = New System.Drawing.Size(86, 30)
        Me.btnxRegWinStore.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnxRegWinStore.TabIndex = 1
        Me.btnxRegWinStore.Text = "&Start"
        '
        'lblRegWinStore
        '
        Me.lblRegWinStore.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRegWinStore.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRegWinStore.Location = New System.Drawing.Point(3, 19)
        Me.lblRegWinStore.Name = "lblRegWinStore"
        Me.lblRegWinStore.Size = New System.Drawing.Size(610, 78)
        Me.lblRegWinStore.TabIndex = 0
        Me.lblRegWinStore.Text = resources.GetString("lblRegWinStore.Text")
        '
        'gbFixSettings
        '
        Me.gbFixSettings.BackColor = System.Drawing.Color.Transparent
        Me.gbFixSettings.Controls.Add(Me.btnxFixSettings)
        Me.gbFixSettings.Controls.Add(Me.lblFixSettings)
        Me.gbFixSettings.Location = New System.Drawing.Point(10, 11)
        Me.gbFixSettings.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbFixSettings.Name = "gbFixSettings"
        Me.gbFixSettings.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.gbFixSettings.Size = New System.Drawing.Size(715, 89)
        Me.gbFixSettings.TabIndex = 0
        Me.gbFixSettings.TabStop = False
        Me.gbFixSettings.Text = "Fix settings in Windows"
        '
        'btnxFixSettings
        '
        Me.btnxFixSettings.AccessibleRole = System.Windows.Forms.AccessibleRole.PushButton
        Me.btnxFixSettings.ColorTable = DevComponents.DotNetBar.eButtonColor.Blue
        Me.btnxFixSettings.Location = New System.Drawing.Point(620, 48)
        Me.btnxFixSettings.Name = "btnxFixSettings"
        Me.btnxFixSettings.Size = New System.Drawing.Size(86, 30)
        Me.btnxFixSettings.Style = DevComponents.DotNetBar.eDotNetBarStyle.Metro
        Me.btnxFixSettings.TabIndex = 1
        Me.btnxFixSettings.Text = "&Start"
        '
        'lblFixSettings
        '
        Me.lblFixSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFixSettings.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblFixSettings.Location = New System.Drawing.Point(3, 20)
        Me.lblFixSettings.Name = "lblFixSettings"
        Me.lblFixSettings.Size = New System.Drawing.Size(610, 65)
        Me.lblFixSettings.TabIndex = 0
        Me.lblFixSettings.Text = "Fix some connection, printer or database issues in Windows 8, 8.1, or Windows 10."
        '
        'SuperTabControl1
        '
        '
        '
        '
        Me.SuperTabControl1.ControlBox.CloseBox.Name = ""
        '
        '
        '
        Me.SuperTabControl1.ControlBox.MenuBox.Name = ""
        Me.SuperTabControl1.ControlBox.Name = ""
        Me.SuperTabControl1.ControlBox.SubItems.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.SuperTabControl1.ControlBox.MenuBox, Me.SuperTabControl1.ControlBox.CloseBox})
        Me.SuperTabControl1.ControlBox.Visible = False
        Me.SuperTabControl1.Controls.Add(Me.SuperTabControlPanel4)
        Me.SuperTabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControl1.Location = New System.Drawing.Point(0, 0)
        Me.SuperTabControl1.Name = "SuperTabControl1"
        Me.SuperTabControl1.ReorderTabsEnabled = True
        Me.SuperTabControl1.SelectedTabIndex = 0
        Me.SuperTabControl1.Size = New System.Drawing.Size(735, 535)
        Me.SuperTabControl1.TabIndex = 8
        Me.SuperTabControl1.TabLayoutType = DevComponents.DotNetBar.eSuperTabLayoutType.MultiLine
        Me.SuperTabControl1.Tabs.AddRange(New DevComponents.DotNetBar.BaseItem() {Me.stiWinApps1})
        Me.SuperTabControl1.TabVerticalSpacing = 2
        '
        'SuperTabControlPanel4
        '
        Me.SuperTabControlPanel4.Controls.Add(Me.Panel1)
        Me.SuperTabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SuperTabControlPanel4.Location = New System.Drawing.Point(0, 34)
        Me.SuperTabControlPanel4.Name = "SuperTabControlPanel4"
        Me.SuperTabControlPanel4.Size = New System.Drawing.Size(735, 501)
        Me.SuperTabControlPanel4.TabIndex = 1
        Me.SuperTabControlPanel4.TabItem = Me.stiWinApps1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.gbStartTroubleshooter)
        Me.Panel1.Controls.Add(Me.gbFixSettings)
        Me.Panel1.Controls.Add(Me.gbRegWinApp)
        Me.Panel1.Controls.Add(Me.gbRegStore)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(735, 501)
        Me.Panel1.TabIndex = 0
        '
        'stiWinApps1
        '
        '
        'stiWinApps1.GlobalItem
        '
        Me.stiWinApps1.AttachedControl = Me.SuperTabControlPanel4
        Me.stiWinApps1.GlobalItem = False
        Me.stiWinApps1.Name = "stiWinApps1"
        Me.stiWinApps1.Symbol = "61573"
        Me.stiWinApps1.SymbolSet = DevComponents.DotNetBar.eSymbolSet.Material
        Me.stiWinApps1.Text = "Windows Apps"
        '
        'frmWinApps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(735, 535)
        Me.Controls.Add(Me.SuperTabControl1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.ForeColor = System.Drawing.SystemColors.WindowText
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "frmWinApps"
        Me.gbStartTroubleshooter.ResumeLayout(False)
        Me.gbRegWinApp.ResumeLayout(False)
        Me.gbRegWinApp.PerformLayout()
        Me.gbRegStore.ResumeLayout(False)
        Me.gbFixSettings.ResumeLayout(False)
        CType(Me.SuperTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SuperTabControl1.ResumeLayout(False)
        Me.SuperTabControlPanel4.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents gbFixSettings As GroupBox
    Friend WithEvents lblFixSettings As Label
    Friend WithEvents btnxFixSettings As DevComponents.DotNetBar.ButtonX
    Friend WithEvents gbRegStore As GroupBox
    Friend WithEvents btnxRegWinStore As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblRegWinStore As Label
    Friend WithEvents gbRegWinApp As GroupBox
    Friend WithEvents btnXRegAllWinApps As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblRegWinApps As Label
    Friend WithEvents gbStartTroubleshooter As GroupBox
    Friend WithEvents btnXStartTroubleshooter As DevComponents.DotNetBar.ButtonX
    Friend WithEvents lblStartTroubleshooter As Label
    Friend WithEvents cbOnlyBuiltInApps As CheckBox
    Friend WithEvents SuperTabControl1 As DevComponents.DotNetBar.SuperTabControl
    Friend WithEvents SuperTabControlPanel4 As DevComponents.DotNetBar.SuperTabControlPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents stiWinApps1 As DevComponents.DotNetBar.SuperTabItem
End Class
End Namespace
