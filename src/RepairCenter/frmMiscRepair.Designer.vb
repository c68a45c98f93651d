Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMiscRepair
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMiscRepair))
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.TabControl1 = New DevComponents.DotNetBar.TabControl
        Me.TabControlPanel4 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.btnFixWord = New System.Windows.Forms.Button
        Me.grpRebuildWMP = New System.Windows.Forms.GroupBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.btnFixWMPLibrary = New System.Windows.Forms.Button
        Me.grpFlash = New System.Windows.Forms.GroupBox
        Me.PictureBox14 = New System.Windows.Forms.PictureBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnFixWaveMapper = New System.Windows.Forms.Button
        Me.TIMiscRepair1 = New DevComponents.DotNetBar.TabItem(Me.components)
        Me.TabControlPanel5 = New DevComponents.DotNetBar.TabControlPanel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.grpAttribute = New System.Windows.Forms.GroupBox
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.PBOpenFolder = New System.Windows.Forms.PictureBox
        Me.TBFixFolderFileAttribute = New System.Windows.Forms.TextBox
        Me.btnFixFileAttribute = New System.Windows.Forms.Button
        Me.TIMiscRepair2 = New DevComponents.DotNetBar.TabItem(Me.components)
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabControlPanel4.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpRebuildWMP.SuspendLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFlash.SuspendLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlPanel5.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.grpAttribute.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PBOpenFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.CanReorderTabs = True
        Me.TabControl1.Controls.Add(Me.TabControlPanel5)
        Me.TabControl1.Controls.Add(Me.TabControlPanel4)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedTabFont = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Bold)
        Me.TabControl1.SelectedTabIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(589, 462)
        Me.TabControl1.Style = DevComponents.DotNetBar.eTabStripStyle.Office2007Dock
        Me.TabControl1.TabIndex = 3
        Me.TabControl1.TabLayoutType = DevComponents.DotNetBar.eTabLayoutType.FixedWithNavigationBox
        Me.TabControl1.Tabs.Add(Me.TIMiscRepair1)
        Me.TabControl1.Tabs.Add(Me.TIMiscRepair2)
        '
        'TabControlPanel4
        '
        Me.TabControlPanel4.Controls.Add(Me.Panel4)
        Me.TabControlPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel4.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel4.Name = "TabControlPanel4"
        Me.TabControlPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel4.Size = New System.Drawing.Size(589, 434)
        '
        '
        '
        Me.TabControlPanel4.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel4.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel4.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel4.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel4.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel4.Style.GradientAngle = 90
        Me.TabControlPanel4.TabIndex = 4
        Me.TabControlPanel4.TabItem = Me.TIMiscRepair1
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.Window
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Controls.Add(Me.grpRebuildWMP)
        Me.Panel4.Controls.Add(Me.grpFlash)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(587, 432)
        Me.Panel4.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.PictureBox17)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.btnFixWord)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 232)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(572, 118)
        Me.GroupBox1.TabIndex = 86
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "ซ่อมแซมเอกสาร Word Document → Failed to save (.doc)"
        '
        'PictureBox17
        '
        Me.PictureBox17.Image = CType(resources.GetObject("PictureBox17.Image"), System.Drawing.Image)
        Me.PictureBox17.Location = New System.Drawing.Point(8, 26)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox17.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox17.TabIndex = 62
        Me.PictureBox17.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label17.Location = New System.Drawing.Point(49, 20)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(440, 89)
        Me.Label17.TabIndex = 57
        Me.Label17.Text = resources.GetString("Label17.Text")
        '
        'btnFixWord
        '
        Me.btnFixWord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixWord.Location = New System.Drawing.Point(497, 78)
        Me.btnFixWord.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixWord.Name = "btnFixWord"
        Me.btnFixWord.Size = New System.Drawing.Size(70, 29)
        Me.btnFixWord.TabIndex = 5
        Me.btnFixWord.Text = "แก้ไข"
        Me.btnFixWord.UseVisualStyleBackColor = True
        '
        'grpRebuildWMP
        '
        Me.grpRebuildWMP.BackColor = System.Drawing.Color.Transparent
        Me.grpRebuildWMP.Controls.Add(Me.PictureBox16)
        Me.grpRebuildWMP.Controls.Add(Me.Label16)
        Me.grpRebuildWMP.Controls.Add(Me.btnFixWMPLibrary)
        Me.grpRebuildWMP.Location = New System.Drawing.Point(8, 111)
        Me.grpRebuildWMP.Name = "grpRebuildWMP"
        Me.grpRebuildWMP.Size = New System.Drawing.Size(572, 114)
        Me.grpRebuildWMP.TabIndex = 85
        Me.grpRebuildWMP.TabStop = False
        Me.grpRebuildWMP.Text = "สร้าง Windows Media Player Library ใหม่(wmpdblib.dll)"
        '
        'PictureBox16
        '
        Me.PictureBox16.Image = CType(resources.GetObject("PictureBox16.Image"), System.Drawing.Image)
        Me.PictureBox16.Location = New System.Drawing.Point(8, 25)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox16.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox16.TabIndex = 61
        Me.PictureBox16.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label16.Location = New System.Drawing.Point(49, 20)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(440, 87)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = resources.GetString("Label16.Text")
        '
        'btnFixWMPLibrary
        '
        Me.btnFixWMPLibrary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixWMPLibrary.Location = New System.Drawing.Point(497, 75)
        Me.btnFixWMPLibrary.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixWMPLibrary.Name = "btnFixWMPLibrary"
        Me.btnFixWMPLibrary.Size = New System.Drawing.Size(70, 29)
        Me.btnFixWMPLibrary.TabIndex = 5
        Me.btnFixWMPLibrary.Text = "แก้ไข"
        Me.btnFixWMPLibrary.UseVisualStyleBackColor = True
        '
        'grpFlash
        '
        Me.grpFlash.BackColor = System.Drawing.Color.Transparent
        Me.grpFlash.Controls.Add(Me.PictureBox14)
        Me.grpFlash.Controls.Add(Me.Label14)
        Me.grpFlash.Controls.Add(Me.btnFixWaveMapper)
        Me.grpFlash.Location = New System.Drawing.Point(8, 5)
        Me.grpFlash.Name = "grpFlash"
        Me.grpFlash.Size = New System.Drawing.Size(572, 99)
        Me.grpFlash.TabIndex = 84
        Me.grpFlash.TabStop = False
        Me.grpFlash.Text = "ซ่อมแซม Windows MCI WaveMapper/Visual Basic 6.0 (msacm32.drv)"
        '
        'PictureBox14
        '
        Me.PictureBox14.Image = CType(resources.GetObject("PictureBox14.Image"), System.Drawing.Image)
        Me.PictureBox14.Location = New System.Drawing.Point(8, 24)
        Me.PictureBox14.Name = "PictureBox14"
        Me.PictureBox14.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox14.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox14.TabIndex = 59
        Me.PictureBox14.TabStop = False
        '
        'Label14
        '
        Me.Label14.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label14.Location = New System.Drawing.Point(49, 20)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(440, 71)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = resources.GetString("Label14.Text")
        '
        'btnFixWaveMapper
        '
        Me.btnFixWaveMapper.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixWaveMapper.Location = New System.Drawing.Point(497, 60)
        Me.btnFixWaveMapper.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixWaveMapper.Name = "btnFixWaveMapper"
        Me.btnFixWaveMapper.Size = New System.Drawing.Size(70, 29)
        Me.btnFixWaveMapper.TabIndex = 5
        Me.btnFixWaveMapper.Text = "แก้ไข"
        Me.btnFixWaveMapper.UseVisualStyleBackColor = True
        '
        'TIMiscRepair1
        '
        Me.TIMiscRepair1.AttachedControl = Me.TabControlPanel4
        Me.TIMiscRepair1.Name = "TIMiscRepair1"
        Me.TIMiscRepair1.Text = "กู้ไฟล์ระบบระบบ"
        '
        'TabControlPanel5
        '
        Me.TabControlPanel5.Controls.Add(Me.Panel5)
        Me.TabControlPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlPanel5.Location = New System.Drawing.Point(0, 28)
        Me.TabControlPanel5.Name = "TabControlPanel5"
        Me.TabControlPanel5.Padding = New System.Windows.Forms.Padding(1)
        Me.TabControlPanel5.Size = New System.Drawing.Size(589, 434)
        '
        '
        '
        Me.TabControlPanel5.Style.BackColor1.Color = System.Drawing.Color.FromArgb(CType(CType(253, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.TabControlPanel5.Style.BackColor2.Color = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.TabControlPanel5.Style.Border = DevComponents.DotNetBar.eBorderType.SingleLine
        Me.TabControlPanel5.Style.BorderColor.Color = System.Drawing.Color.FromArgb(CType(CType(146, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(199, Byte), Integer))
        Me.TabControlPanel5.Style.BorderSide = CType(((DevComponents.DotNetBar.eBorderSide.Left Or DevComponents.DotNetBar.eBorderSide.Right) _
                    Or DevComponents.DotNetBar.eBorderSide.Bottom), DevComponents.DotNetBar.eBorderSide)
        Me.TabControlPanel5.Style.GradientAngle = 90
        Me.TabControlPanel5.TabIndex = 5
        Me.TabControlPanel5.TabItem = Me.TIMiscRepair2
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.Window
        Me.Panel5.Controls.Add(Me.grpAttribute)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(1, 1)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(587, 432)
        Me.Panel5.TabIndex = 0
        '
        'grpAttribute
        '
        Me.grpAttribute.BackColor = System.Drawing.Color.Transparent
        Me.grpAttribute.Controls.Add(Me.PictureBox18)
        Me.grpAttribute.Controls.Add(Me.Label18)
        Me.grpAttribute.Controls.Add(Me.PBOpenFolder)
        Me.grpAttribute.Controls.Add(Me.TBFixFolderFileAttribute)
        Me.grpAttribute.Controls.Add(Me.btnFixFileAttribute)
        Me.grpAttribute.Location = New System.Drawing.Point(9, 9)
        Me.grpAttribute.Name = "grpAttribute"
        Me.grpAttribute.Size = New System.Drawing.Size(568, 178)
        Me.grpAttribute.TabIndex = 76
        Me.grpAttribute.TabStop = False
        Me.grpAttribute.Text = "เคลียร์ Attribute Flag ของ Folder ทั้งหมด ((U)System/(H)Hidden/(S)ReadOnly)"
        '
        'PictureBox18
        '
        Me.PictureBox18.Image = CType(resources.GetObject("PictureBox18.Image"), System.Drawing.Image)
        Me.PictureBox18.Location = New System.Drawing.Point(8, 23)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox18.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox18.TabIndex = 61
        Me.PictureBox18.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Label18.Location = New System.Drawing.Point(46, 20)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(510, 115)
        Me.Label18.TabIndex = 60
        Me.Label18.Text = resources.GetString("Label18.Text")
        '
        'PBOpenFolder
        '
        Me.PBOpenFolder.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PBOpenFolder.Image = CType(resources.GetObject("PBOpenFolder.Image"), System.Drawing.Image)
        Me.PBOpenFolder.Location = New System.Drawing.Point(430, 143)
        Me.PBOpenFolder.Name = "PBOpenFolder"
        Me.PBOpenFolder.Size = New System.Drawing.Size(24, 24)
        Me.PBOpenFolder.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PBOpenFolder.TabIndex = 57
        Me.PBOpenFolder.TabStop = False
        '
        'TBFixFolderFileAttribute
        '
        Me.TBFixFolderFileAttribute.BackColor = System.Drawing.SystemColors.Window
        Me.TBFixFolderFileAttribute.Location = New System.Drawing.Point(23, 144)
        Me.TBFixFolderFileAttribute.Name = "TBFixFolderFileAttribute"
        Me.TBFixFolderFileAttribute.ReadOnly = True
        Me.TBFixFolderFileAttribute.Size = New System.Drawing.Size(402, 24)
        Me.TBFixFolderFileAttribute.TabIndex = 56
        '
        'btnFixFileAttribute
        '
        Me.btnFixFileAttribute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnFixFileAttribute.Enabled = False
        Me.btnFixFileAttribute.Location = New System.Drawing.Point(486, 141)
        Me.btnFixFileAttribute.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btnFixFileAttribute.Name = "btnFixFileAttribute"
        Me.btnFixFileAttribute.Size = New System.Drawing.Size(70, 29)
        Me.btnFixFileAttribute.TabIndex = 5
        Me.btnFixFileAttribute.Text = "แก้ไข"
        Me.btnFixFileAttribute.UseVisualStyleBackColor = True
        '
        'TIMiscRepair2
        '
        Me.TIMiscRepair2.AttachedControl = Me.TabControlPanel5
        Me.TIMiscRepair2.Name = "TIMiscRepair2"
        Me.TIMiscRepair2.Text = "กู้ไฟล์ระบบระบบ"
        '
        'frmMiscRepair
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(589, 462)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.Name = "frmMiscRepair"
        CType(Me.TabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabControlPanel4.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpRebuildWMP.ResumeLayout(False)
        Me.grpRebuildWMP.PerformLayout()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFlash.ResumeLayout(False)
        Me.grpFlash.PerformLayout()
        CType(Me.PictureBox14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlPanel5.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.grpAttribute.ResumeLayout(False)
        Me.grpAttribute.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PBOpenFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents grpAttribute As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PBOpenFolder As System.Windows.Forms.PictureBox
    Friend WithEvents TBFixFolderFileAttribute As System.Windows.Forms.TextBox
    Friend WithEvents btnFixFileAttribute As System.Windows.Forms.Button
    Friend WithEvents TIMiscRepair2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnFixWord As System.Windows.Forms.Button
    Friend WithEvents grpRebuildWMP As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnFixWMPLibrary As System.Windows.Forms.Button
    Friend WithEvents grpFlash As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnFixWaveMapper As System.Windows.Forms.Button
    Friend WithEvents TIMiscRepair1 As DevComponents.DotNetBar.TabItem
End Class
End Namespace
