Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSystemRepair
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSystemRepair))
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel2 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.grpFixSidebar = New System.Windows.Forms.GroupBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnFixPrintSpooler = New System.Windows.Forms.Button
        Me.grpTrouble = New System.Windows.Forms.GroupBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnFixSystemRestore = New System.Windows.Forms.Button
        Me.grpWU = New System.Windows.Forms.GroupBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnFixWindowsUpdate = New System.Windows.Forms.Button
        Me.grpMSI = New System.Windows.Forms.GroupBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnFixMSIInstall = New System.Windows.Forms.Button
        Me.TISysRepair2 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel3 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.btnFixFavoriteLink = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnFixRenameLabel = New System.Windows.Forms.Button
        Me.grpFolderIcon = New System.Windows.Forms.GroupBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnFixSpecialFolderIcon = New System.Windows.Forms.Button
        Me.grpDVD = New System.Windows.Forms.GroupBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnFixDVD = New System.Windows.Forms.Button
        Me.TISysRepair3 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.btnFixTabs = New System.Windows.Forms.Button
        Me.TISysRepair4 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel1 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.FixBagMRUSize = New System.Windows.Forms.Button
        Me.grpRebuildWMI = New System.Windows.Forms.GroupBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnFixWMI = New System.Windows.Forms.Button
        Me.grpWFP = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnScanSysFiles = New System.Windows.Forms.Button
        Me.grpRepairComponents = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnRepairSysCom = New System.Windows.Forms.Button
        Me.chkFixMicrosoftSign = New System.Windows.Forms.CheckBox
        Me.chkSkipHiddenFile = New System.Windows.Forms.CheckBox
        Me.TISysRepair1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btiFixProgramAssociated = New System.Windows.Forms.Button
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpFixSidebar.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTrouble.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWU.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMSI.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFolderIcon.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDVD.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRebuildWMI.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpWFP.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRepairComponents.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel3)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Controls.Add(Me.TabControlPanel2)
        Me.TabControl1.Controls.Add(Me.TabControlPanel1)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(589, 462)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Dock
        Me.TabControl1.TabIndex = 2
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TISysRepair1)
        Me.TabControl1.Tabs.Add(Me.TISysRepair2)
        Me.TabControl1.Tabs.Add(Me.TISysRepair3)
        Me.TabControl1.Tabs.Add(Me.TISysRepair4)
        '
        'TabControlPanel2
        '
        Me.TabControlPanel2.Controls.Add(Me.Panel2)
        Me.TabControlPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel2.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel2.Name = "TabControlPanel2"
        Me.TabControlPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel2.Size = New System.Drawing.Size(589, 434)
        Me.TabControlPanel2.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel2.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel2.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel2.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel2.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel2.Style.GradientAngle = 90
        Me.TabControlPanel2.TabIndex = 2
        Me.TabControlPanel2.TabItem = Me.TISysRepair2
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.Window
        Me.Panel2.Controls.Add(Me.grpFixSidebar)
        Me.Panel2.Controls.Add(Me.grpTrouble)
        Me.Panel2.Controls.Add(Me.grpWU)
        Me.Panel2.Controls.Add(Me.grpMSI)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(587, 432)
        Me.Panel2.TabIndex = 0
        '
        'grpFixSidebar
        '
        Me.grpFixSidebar.BackColor = System.Drawing.Color.Transparent
        Me.grpFixSidebar.Controls.Add(Me.PictureBox8)
        Me.grpFixSidebar.Controls.Add(Me.Label8)
        Me.grpFixSidebar.Controls.Add(Me.btnFixPrintSpooler)
        Me.grpFixSidebar.Location = New System.Drawing.Point(8, 297)
        Me.grpFixSidebar.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpFixSidebar.Name = "grpFixSidebar"
        Me.grpFixSidebar.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpFixSidebar.Size = New System.Drawing.Size(571, 122)
        Me.grpFixSidebar.TabIndex = 86
        Me.grpFixSidebar.TabStop = False
        Me.grpFixSidebar.Text = "Windows Explorer"
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(9, 29)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox8.TabIndex = 65
        Me.PictureBox8.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label8.Location = New System.Drawing.Point(49, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(440, 89)
        Me.Label8.TabIndex = 58
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'btnFixPrintSpooler
        '
        Me.btnFixPrintSpooler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixPrintSpooler.Location = New System.Drawing.Point(496, 83)
        Me.btnFixPrintSpooler.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixPrintSpooler.Name = "btnFixPrintSpooler"
        Me.btnFixPrintSpooler.Size = New System.Drawing.Size(70, 29)
        Me.btnFixPrintSpooler.TabIndex = 4
        Me.btnFixPrintSpooler.Text = "Repair"
        Me.btnFixPrintSpooler.UseVisualStyleBackColor = True
        '
        'grpTrouble
        '
        Me.grpTrouble.BackColor = System.Drawing.Color.Transparent
        Me.grpTrouble.Controls.Add(Me.PictureBox6)
        Me.grpTrouble.Controls.Add(Me.Label6)
        Me.grpTrouble.Controls.Add(Me.btnFixSystemRestore)
        Me.grpTrouble.Location = New System.Drawing.Point(8, 99)
        Me.grpTrouble.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpTrouble.Name = "grpTrouble"
        Me.grpTrouble.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpTrouble.Size = New System.Drawing.Size(571, 87)
        Me.grpTrouble.TabIndex = 85
        Me.grpTrouble.TabStop = False
        Me.grpTrouble.Text = "Troubleshooting"
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(9, 27)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox6.TabIndex = 63
        Me.PictureBox6.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label6.Location = New System.Drawing.Point(49, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(440, 54)
        Me.Label6.TabIndex = 56
        Me.Label6.Text = "Enabling, configuring and checking System Restore. You can also prepare System Res" & _
            "tore to back-up your PC and then restore it (System Restore Creator Wizard)"
        '
        'btnFixSystemRestore
        '
        Me.btnFixSystemRestore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixSystemRestore.Location = New System.Drawing.Point(496, 48)
        Me.btnFixSystemRestore.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixSystemRestore.Name = "btnFixSystemRestore"
        Me.btnFixSystemRestore.Size = New System.Drawing.Size(70, 29)
        Me.btnFixSystemRestore.TabIndex = 4
        Me.btnFixSystemRestore.Text = "Repair"
        Me.btnFixSystemRestore.UseVisualStyleBackColor = True
        '
        'grpWU
        '
        Me.grpWU.BackColor = System.Drawing.Color.Transparent
        Me.grpWU.Controls.Add(Me.PictureBox5)
        Me.grpWU.Controls.Add(Me.Label5)
        Me.grpWU.Controls.Add(Me.btnFixWindowsUpdate)
        Me.grpWU.Location = New System.Drawing.Point(8, 3)
        Me.grpWU.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpWU.Name = "grpWU"
        Me.grpWU.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpWU.Size = New System.Drawing.Size(571, 84)
        Me.grpWU.TabIndex = 83
        Me.grpWU.TabStop = False
        Me.grpWU.Text = "Windows Update"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(9, 24)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox5.TabIndex = 62
        Me.PictureBox5.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label5.Location = New System.Drawing.Point(49, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(440, 54)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Enabling and configuring recommended settings for Windows Update. This allows you" & _
            " to secure your computer with the latest software from Microsoft..."
        '
        'btnFixWindowsUpdate
        '
        Me.btnFixWindowsUpdate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixWindowsUpdate.Location = New System.Drawing.Point(496, 46)
        Me.btnFixWindowsUpdate.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixWindowsUpdate.Name = "btnFixWindowsUpdate"
        Me.btnFixWindowsUpdate.Size = New System.Drawing.Size(70, 29)
        Me.btnFixWindowsUpdate.TabIndex = 4
        Me.btnFixWindowsUpdate.Text = "Repair"
        Me.btnFixWindowsUpdate.UseVisualStyleBackColor = True
        '
        'grpMSI
        '
        Me.grpMSI.BackColor = System.Drawing.Color.Transparent
        Me.grpMSI.Controls.Add(Me.PictureBox7)
        Me.grpMSI.Controls.Add(Me.Label7)
        Me.grpMSI.Controls.Add(Me.btnFixMSIInstall)
        Me.grpMSI.Location = New System.Drawing.Point(8, 198)
        Me.grpMSI.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpMSI.Name = "grpMSI"
        Me.grpMSI.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpMSI.Size = New System.Drawing.Size(571, 87)
        Me.grpMSI.TabIndex = 82
        Me.grpMSI.TabStop = False
        Me.grpMSI.Text = "Windows installer"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(9, 26)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox7.TabIndex = 64
        Me.PictureBox7.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label7.Location = New System.Drawing.Point(49, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(440, 54)
        Me.Label7.TabIndex = 57
        Me.Label7.Text = "MSI Installation service lets you install products, patches and updates on Windows" & _
            " XP/2003/Vista/7..."
        '
        'btnFixMSIInstall
        '
        Me.btnFixMSIInstall.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixMSIInstall.Location = New System.Drawing.Point(496, 48)
        Me.btnFixMSIInstall.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixMSIInstall.Name = "btnFixMSIInstall"
        Me.btnFixMSIInstall.Size = New System.Drawing.Size(70, 29)
        Me.btnFixMSIInstall.TabIndex = 4
        Me.btnFixMSIInstall.Text = "Repair"
        Me.btnFixMSIInstall.UseVisualStyleBackColor = True
        '
        'TISysRepair2
        '
        Me.TISysRepair2.AttachedControl = Me.TabControlPanel2
        Me.TISysRepair2.Name = "TISysRepair2"
        Me.TISysRepair2.Text = "System Repair"
        '
        'TabControlPanel3
        '
        Me.TabControlPanel3.Controls.Add(Me.Panel3)
        Me.TabControlPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel3.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel3.Name = "TabControlPanel3"
        Me.TabControlPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel3.Size = New System.Drawing.Size(589, 434)
        Me.TabControlPanel3.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel3.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel3.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel3.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel3.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel3.Style.GradientAngle = 90
        Me.TabControlPanel3.TabIndex = 3
        Me.TabControlPanel3.TabItem = Me.TISysRepair3
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Window
        Me.Panel3.Controls.Add(Me.GroupBox1)
        Me.Panel3.Controls.Add(Me.GroupBox5)
        Me.Panel3.Controls.Add(Me.GroupBox4)
        Me.Panel3.Controls.Add(Me.grpFolderIcon)
        Me.Panel3.Controls.Add(Me.grpDVD)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(1, 1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(587, 432)
        Me.Panel3.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.PictureBox13)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.btnFixFavoriteLink)
        Me.GroupBox5.Location = New System.Drawing.Point(7, 240)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(572, 66)
        Me.GroupBox5.TabIndex = 87
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Favorite Links"
        '
        'PictureBox13
        '
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(9, 23)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox13.TabIndex = 59
        Me.PictureBox13.TabStop = False
        '
        'Label13
        '
        Me.Label13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label13.Location = New System.Drawing.Point(49, 20)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(440, 38)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "Fix the Favorite Links section in Windows Explorer Navigation Pane"
        '
        'btnFixFavoriteLink
        '
        Me.btnFixFavoriteLink.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixFavoriteLink.Location = New System.Drawing.Point(495, 29)
        Me.btnFixFavoriteLink.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixFavoriteLink.Name = "btnFixFavoriteLink"
        Me.btnFixFavoriteLink.Size = New System.Drawing.Size(70, 29)
        Me.btnFixFavoriteLink.TabIndex = 5
        Me.btnFixFavoriteLink.Text = "Repair"
        Me.btnFixFavoriteLink.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.PictureBox11)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.btnFixRenameLabel)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 162)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(572, 66)
        Me.GroupBox4.TabIndex = 86
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Mounted Drives"
        '
        'PictureBox11
        '
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(9, 24)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox11.TabIndex = 57
        Me.PictureBox11.TabStop = False
        '
        'Label11
        '
        Me.Label11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label11.Location = New System.Drawing.Point(49, 20)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(440, 38)
        Me.Label11.TabIndex = 56
        Me.Label11.Text = "Mount the installed drives again"
        '
        'btnFixRenameLabel
        '
        Me.btnFixRenameLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixRenameLabel.Location = New System.Drawing.Point(496, 29)
        Me.btnFixRenameLabel.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixRenameLabel.Name = "btnFixRenameLabel"
        Me.btnFixRenameLabel.Size = New System.Drawing.Size(70, 29)
        Me.btnFixRenameLabel.TabIndex = 5
        Me.btnFixRenameLabel.Text = "Repair"
        Me.btnFixRenameLabel.UseVisualStyleBackColor = True
        '
        'grpFolderIcon
        '
        Me.grpFolderIcon.BackColor = System.Drawing.Color.Transparent
        Me.grpFolderIcon.Controls.Add(Me.PictureBox9)
        Me.grpFolderIcon.Controls.Add(Me.Label9)
        Me.grpFolderIcon.Controls.Add(Me.btnFixSpecialFolderIcon)
        Me.grpFolderIcon.Location = New System.Drawing.Point(7, 6)
        Me.grpFolderIcon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpFolderIcon.Name = "grpFolderIcon"
        Me.grpFolderIcon.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.grpFolderIcon.Size = New System.Drawing.Size(572, 66)
        Me.grpFolderIcon.TabIndex = 83
        Me.grpFolderIcon.TabStop = False
        Me.grpFolderIcon.Text = "System Restore"
        '
        'PictureBox9
        '
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(9, 22)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox9.TabIndex = 55
        Me.PictureBox9.TabStop = False
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label9.Location = New System.Drawing.Point(49, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(440, 38)
        Me.Label9.TabIndex = 54
        Me.Label9.Text = "Fix icons of Special Folders in order to work well after Virus infection"
        '
        'btnFixSpecialFolderIcon
        '
        Me.btnFixSpecialFolderIcon.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixSpecialFolderIcon.Location = New System.Drawing.Point(496, 29)
        Me.btnFixSpecialFolderIcon.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixSpecialFolderIcon.Name = "btnFixSpecialFolderIcon"
        Me.btnFixSpecialFolderIcon.Size = New System.Drawing.Size(70, 29)
        Me.btnFixSpecialFolderIcon.TabIndex = 4
        Me.btnFixSpecialFolderIcon.Text = "Repair"
        Me.btnFixSpecialFolderIcon.UseVisualStyleBackColor = True
        '
        'grpDVD
        '
        Me.grpDVD.BackColor = System.Drawing.Color.Transparent
        Me.grpDVD.Controls.Add(Me.PictureBox10)
        Me.grpDVD.Controls.Add(Me.Label10)
        Me.grpDVD.Controls.Add(Me.btnFixDVD)
        Me.grpDVD.Location = New System.Drawing.Point(7, 84)
        Me.grpDVD.Name = "grpDVD"
        Me.grpDVD.Size = New System.Drawing.Size(572, 66)
        Me.grpDVD.TabIndex = 82
        Me.grpDVD.TabStop = False
        Me.grpDVD.Text = "DVD"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(9, 23)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 56
        Me.PictureBox10.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label10.Location = New System.Drawing.Point(49, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(440, 38)
        Me.Label10.TabIndex = 55
        Me.Label10.Text = "Enables CD/DVD writing in Windows Explorer."
        '
        'btnFixDVD
        '
        Me.btnFixDVD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixDVD.Location = New System.Drawing.Point(496, 29)
        Me.btnFixDVD.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixDVD.Name = "btnFixDVD"
        Me.btnFixDVD.Size = New System.Drawing.Size(70, 29)
        Me.btnFixDVD.TabIndex = 5
        Me.btnFixDVD.Text = "Repair"
        Me.btnFixDVD.UseVisualStyleBackColor = True
        '
        'TISysRepair3
        '
        Me.TISysRepair3.AttachedControl = Me.TabControlPanel3
        Me.TISysRepair3.Name = "TISysRepair3"
        Me.TISysRepair3.Text = "File Repair"
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.Panel4)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 434)
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TISysRepair4
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.Controls.Add(Me.GroupBox6)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(587, 432)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox6.Controls.Add(Me.PictureBox15)
        Me.GroupBox6.Controls.Add(Me.Label15)
        Me.GroupBox6.Controls.Add(Me.btnFixTabs)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(571, 68)
        Me.GroupBox6.TabIndex = 93
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "IE Tabs Handle"
        '
        'PictureBox15
        '
        Me.PictureBox15.Image = CType(resources.GetObject("PictureBox15.Image"), System.Drawing.Image)
        Me.PictureBox15.Location = New System.Drawing.Point(8, 22)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox15.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox15.TabIndex = 60
        Me.PictureBox15.TabStop = False
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label15.Location = New System.Drawing.Point(48, 21)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(436, 38)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "Enables new tab on top in Internet Explorer again"
        '
        'btnFixTabs
        '
        Me.btnFixTabs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixTabs.Location = New System.Drawing.Point(493, 29)
        Me.btnFixTabs.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixTabs.Name = "btnFixTabs"
        Me.btnFixTabs.Size = New System.Drawing.Size(70, 29)
        Me.btnFixTabs.TabIndex = 5
        Me.btnFixTabs.Text = "Repair"
        Me.btnFixTabs.UseVisualStyleBackColor = True
        '
        'TISysRepair4
        '
        Me.TISysRepair4.AttachedControl = Me.TabControlPanel4
        Me.TISysRepair4.Name = "TISysRepair4"
        Me.TISysRepair4.Text = "Browser Repair"
        '
        'TabControlPanel1
        '
        Me.TabControlPanel1.AutoScroll = True
        Me.TabControlPanel1.ColorSchemeStyle = DevComponents.DotNetBar.eDotNetBarStyle.StyleManagerControlled
        Me.TabControlPanel1.Controls.Add(Me.Panel1)
        Me.TabControlPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel1.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel1.Name = "TabControlPanel1"
        Me.TabControlPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel1.Size = New System.Drawing.Size(589, 434)
        Me.TabControlPanel1.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel1.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel1.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel1.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel1.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel1.Style.GradientAngle = 90
        Me.TabControlPanel1.TabIndex = 1
        Me.TabControlPanel1.TabItem = Me.TISysRepair1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Window
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.grpRebuildWMI)
        Me.Panel1.Controls.Add(Me.grpWFP)
        Me.Panel1.Controls.Add(Me.grpRepairComponents)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(587, 432)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.PictureBox4)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.FixBagMRUSize)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 332)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(571, 91)
        Me.GroupBox2.TabIndex = 71
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Fix Bag MRU Size"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(9, 30)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox4.TabIndex = 62
        Me.PictureBox4.TabStop = False
        '
        'Label4
        '
        Me.Label4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label4.Location = New System.Drawing.Point(48, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(440, 54)
        Me.Label4.TabIndex = 55
        Me.Label4.Text = "Fix Bag MRU Size value has changed to 22000 by some applications."
        '
        'FixBagMRUSize
        '
        Me.FixBagMRUSize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.FixBagMRUSize.Location = New System.Drawing.Point(495, 52)
        Me.FixBagMRUSize.Name = "FixBagMRUSize"
        Me.FixBagMRUSize.Size = New System.Drawing.Size(70, 29)
        Me.FixBagMRUSize.TabIndex = 51
        Me.FixBagMRUSize.Text = "Repair"
        '
        'grpRebuildWMI
        '
        Me.grpRebuildWMI.BackColor = System.Drawing.Color.Transparent
        Me.grpRebuildWMI.Controls.Add(Me.PictureBox3)
        Me.grpRebuildWMI.Controls.Add(Me.Label3)
        Me.grpRebuildWMI.Controls.Add(Me.btnFixWMI)
        Me.grpRebuildWMI.Location = New System.Drawing.Point(8, 234)
        Me.grpRebuildWMI.Name = "grpRebuildWMI"
        Me.grpRebuildWMI.Size = New System.Drawing.Size(571, 91)
        Me.grpRebuildWMI.TabIndex = 70
        Me.grpRebuildWMI.TabStop = False
        Me.grpRebuildWMI.Text = "Rebuild Windows Management Instrumentation"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(9, 26)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox3.TabIndex = 61
        Me.PictureBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label3.Location = New System.Drawing.Point(48, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(440, 54)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Rebuild Windows Management Instrumentation owner - a default administrator for WM" & _
            "I tasks."
        '
        'btnFixWMI
        '
        Me.btnFixWMI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixWMI.Location = New System.Drawing.Point(495, 51)
        Me.btnFixWMI.Name = "btnFixWMI"
        Me.btnFixWMI.Size = New System.Drawing.Size(70, 29)
        Me.btnFixWMI.TabIndex = 51
        Me.btnFixWMI.Text = "Repair"
        '
        'grpWFP
        '
        Me.grpWFP.BackColor = System.Drawing.Color.Transparent
        Me.grpWFP.Controls.Add(Me.PictureBox1)
        Me.grpWFP.Controls.Add(Me.Label1)
        Me.grpWFP.Controls.Add(Me.btnScanSysFiles)
        Me.grpWFP.Location = New System.Drawing.Point(8, 5)
        Me.grpWFP.Name = "grpWFP"
        Me.grpWFP.Size = New System.Drawing.Size(571, 68)
        Me.grpWFP.TabIndex = 69
        Me.grpWFP.TabStop = False
        Me.grpWFP.Text = "System Files Repair"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 24)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 54
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label1.Location = New System.Drawing.Point(48, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(440, 38)
        Me.Label1.TabIndex = 53
        Me.Label1.Text = "Windows File Protection service protects system files against replacing."
        '
        'btnScanSysFiles
        '
        Me.btnScanSysFiles.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnScanSysFiles.Location = New System.Drawing.Point(495, 30)
        Me.btnScanSysFiles.Name = "btnScanSysFiles"
        Me.btnScanSysFiles.Size = New System.Drawing.Size(70, 29)
        Me.btnScanSysFiles.TabIndex = 51
        Me.btnScanSysFiles.Text = "Repair"
        '
        'grpRepairComponents
        '
        Me.grpRepairComponents.BackColor = System.Drawing.Color.Transparent
        Me.grpRepairComponents.Controls.Add(Me.PictureBox2)
        Me.grpRepairComponents.Controls.Add(Me.Label2)
        Me.grpRepairComponents.Controls.Add(Me.btnRepairSysCom)
        Me.grpRepairComponents.Controls.Add(Me.chkFixMicrosoftSign)
        Me.grpRepairComponents.Controls.Add(Me.chkSkipHiddenFile)
        Me.grpRepairComponents.Location = New System.Drawing.Point(8, 78)
        Me.grpRepairComponents.Name = "grpRepairComponents"
        Me.grpRepairComponents.Size = New System.Drawing.Size(571, 148)
        Me.grpRepairComponents.TabIndex = 68
        Me.grpRepairComponents.TabStop = False
        Me.grpRepairComponents.Text = "System Component Store"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(9, 28)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 60
        Me.PictureBox2.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label2.Location = New System.Drawing.Point(48, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(440, 86)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'btnRepairSysCom
        '
        Me.btnRepairSysCom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepairSysCom.Location = New System.Drawing.Point(495, 108)
        Me.btnRepairSysCom.Name = "btnRepairSysCom"
        Me.btnRepairSysCom.Size = New System.Drawing.Size(70, 29)
        Me.btnRepairSysCom.TabIndex = 55
        Me.btnRepairSysCom.Text = "Repair"
        '
        'chkFixMicrosoftSign
        '
        Me.chkFixMicrosoftSign.AutoSize = True
        Me.chkFixMicrosoftSign.Checked = True
        Me.chkFixMicrosoftSign.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkFixMicrosoftSign.Location = New System.Drawing.Point(217, 120)
        Me.chkFixMicrosoftSign.Name = "chkFixMicrosoftSign"
        Me.chkFixMicrosoftSign.Size = New System.Drawing.Size(240, 21)
        Me.chkFixMicrosoftSign.TabIndex = 57
        Me.chkFixMicrosoftSign.Text = "Fix Files without Microsoft Signature"
        Me.chkFixMicrosoftSign.UseVisualStyleBackColor = False
        '
        'chkSkipHiddenFile
        '
        Me.chkSkipHiddenFile.AutoSize = True
        Me.chkSkipHiddenFile.Checked = True
        Me.chkSkipHiddenFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSkipHiddenFile.Location = New System.Drawing.Point(53, 120)
        Me.chkSkipHiddenFile.Name = "chkSkipHiddenFile"
        Me.chkSkipHiddenFile.Size = New System.Drawing.Size(144, 21)
        Me.chkSkipHiddenFile.TabIndex = 56
        Me.chkSkipHiddenFile.Text = "Skip Hidden Files"
        Me.chkSkipHiddenFile.UseVisualStyleBackColor = False
        '
        'TISysRepair1
        '
        Me.TISysRepair1.AttachedControl = Me.TabControlPanel1
        Me.TISysRepair1.Name = "TISysRepair1"
        Me.TISysRepair1.Text = "Windows Repair"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox14)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.btiFixProgramAssociated)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 318)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(571, 85)
        Me.GroupBox1.TabIndex = 93
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Program Associations"
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 66
        Me.PictureBox14.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(48, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(436, 54)
        Me.Label14.TabIndex = 65
        Me.Label14.Text = "Fix default program associations with file types."
        '
        'btiFixProgramAssociated
        '
        Me.btiFixProgramAssociated.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btiFixProgramAssociated.Location = New System.Drawing.Point(493, 46)
        Me.btiFixProgramAssociated.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btiFixProgramAssociated.Name = "btiFixProgramAssociated"
        Me.btiFixProgramAssociated.Size = New System.Drawing.Size(70, 29)
        Me.btiFixProgramAssociated.TabIndex = 4
        Me.btiFixProgramAssociated.Text = "Repair"
        Me.btiFixProgramAssociated.UseVisualStyleBackColor = True
        '
        'frmSystemRepair
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(589, 462)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "frmSystemRepair"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.grpFixSidebar.ResumeLayout(False)
        Me.grpFixSidebar.PerformLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTrouble.ResumeLayout(False)
        Me.grpTrouble.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWU.ResumeLayout(False)
        Me.grpWU.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMSI.ResumeLayout(False)
        Me.grpMSI.PerformLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFolderIcon.ResumeLayout(False)
        Me.grpFolderIcon.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDVD.ResumeLayout(False)
        Me.grpDVD.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRebuildWMI.ResumeLayout(False)
        Me.grpRebuildWMI.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpWFP.ResumeLayout(False)
        Me.grpWFP.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRepairComponents.ResumeLayout(False)
        Me.grpRepairComponents.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
