Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTroubleshooting
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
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

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.llPrinter = New System.Windows.Forms.LinkLabel
        Me.llPower = New System.Windows.Forms.LinkLabel
        Me.llHardwareConnection = New System.Windows.Forms.LinkLabel
        Me.llAero = New System.Windows.Forms.LinkLabel
        Me.llSystemPerformance = New System.Windows.Forms.LinkLabel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.llWMPDVD = New System.Windows.Forms.LinkLabel
        Me.llResetMediaPlayer = New System.Windows.Forms.LinkLabel
        Me.llMIC = New System.Windows.Forms.LinkLabel
        Me.llSound = New System.Windows.Forms.LinkLabel
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.llHelpIE = New System.Windows.Forms.LinkLabel
        Me.llIEAddOne = New System.Windows.Forms.LinkLabel
        Me.llWindowsUpdate = New System.Windows.Forms.LinkLabel
        Me.llAdapter = New System.Windows.Forms.LinkLabel
        Me.llConnectInternet = New System.Windows.Forms.LinkLabel
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.llPrinter)
        Me.GroupBox1.Controls.Add(Me.llPower)
        Me.GroupBox1.Controls.Add(Me.llHardwareConnection)
        Me.GroupBox1.Controls.Add(Me.llAero)
        Me.GroupBox1.Controls.Add(Me.llSystemPerformance)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 140)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System"
        '
        'llPrinter
        '
        Me.llPrinter.AutoSize = True
        Me.llPrinter.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llPrinter.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llPrinter.Location = New System.Drawing.Point(49, 112)
        Me.llPrinter.Name = "llPrinter"
        Me.llPrinter.Size = New System.Drawing.Size(329, 15)
        Me.llPrinter.TabIndex = 4
        Me.llPrinter.TabStop = True
        Me.llPrinter.Text = "Troubleshoot problems preventing printing from completing"
        '
        'llPower
        '
        Me.llPower.AutoSize = True
        Me.llPower.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llPower.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llPower.Location = New System.Drawing.Point(49, 90)
        Me.llPower.Name = "llPower"
        Me.llPower.Size = New System.Drawing.Size(399, 15)
        Me.llPower.TabIndex = 3
        Me.llPower.TabStop = True
        Me.llPower.Text = "Adjust power settings to help improve battery life and reduce power usage"
        '
        'llHardwareConnection
        '
        Me.llHardwareConnection.AutoSize = True
        Me.llHardwareConnection.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llHardwareConnection.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llHardwareConnection.Location = New System.Drawing.Point(49, 68)
        Me.llHardwareConnection.Name = "llHardwareConnection"
        Me.llHardwareConnection.Size = New System.Drawing.Size(471, 15)
        Me.llHardwareConnection.TabIndex = 2
        Me.llHardwareConnection.TabStop = True
        Me.llHardwareConnection.Text = "Troubleshoot and help to use hardware and access devices connected to your comput" & _
            "er"
        '
        'llAero
        '
        Me.llAero.AutoSize = True
        Me.llAero.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAero.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llAero.Location = New System.Drawing.Point(49, 46)
        Me.llAero.Name = "llAero"
        Me.llAero.Size = New System.Drawing.Size(265, 15)
        Me.llAero.TabIndex = 1
        Me.llAero.TabStop = True
        Me.llAero.Text = "Help to display Aero effects such as transparency"
        '
        'llSystemPerformance
        '
        Me.llSystemPerformance.AutoSize = True
        Me.llSystemPerformance.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llSystemPerformance.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llSystemPerformance.Location = New System.Drawing.Point(49, 24)
        Me.llSystemPerformance.Name = "llSystemPerformance"
        Me.llSystemPerformance.Size = New System.Drawing.Size(338, 15)
        Me.llSystemPerformance.TabIndex = 0
        Me.llSystemPerformance.TabStop = True
        Me.llSystemPerformance.Text = "Adjust settings to help improve overall speed and performance"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.llWMPDVD)
        Me.GroupBox2.Controls.Add(Me.llResetMediaPlayer)
        Me.GroupBox2.Controls.Add(Me.llMIC)
        Me.GroupBox2.Controls.Add(Me.llSound)
        Me.GroupBox2.Location = New System.Drawing.Point(11, 147)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(551, 117)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Media"
        '
        'llWMPDVD
        '
        Me.llWMPDVD.AutoSize = True
        Me.llWMPDVD.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llWMPDVD.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llWMPDVD.Location = New System.Drawing.Point(48, 88)
        Me.llWMPDVD.Name = "llWMPDVD"
        Me.llWMPDVD.Size = New System.Drawing.Size(261, 15)
        Me.llWMPDVD.TabIndex = 7
        Me.llWMPDVD.TabStop = True
        Me.llWMPDVD.Text = "Help to play a DVD using Windows Media Player"
        '
        'llResetMediaPlayer
        '
        Me.llResetMediaPlayer.AutoSize = True
        Me.llResetMediaPlayer.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llResetMediaPlayer.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llResetMediaPlayer.Location = New System.Drawing.Point(48, 66)
        Me.llResetMediaPlayer.Name = "llResetMediaPlayer"
        Me.llResetMediaPlayer.Size = New System.Drawing.Size(256, 15)
        Me.llResetMediaPlayer.TabIndex = 6
        Me.llResetMediaPlayer.TabStop = True
        Me.llResetMediaPlayer.Text = "Reset Windows Media Player to default settings"
        '
        'llMIC
        '
        Me.llMIC.AutoSize = True
        Me.llMIC.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llMIC.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llMIC.Location = New System.Drawing.Point(48, 44)
        Me.llMIC.Name = "llMIC"
        Me.llMIC.Size = New System.Drawing.Size(336, 15)
        Me.llMIC.TabIndex = 5
        Me.llMIC.TabStop = True
        Me.llMIC.Text = "Help to record audio input from a microphone or other source"
        '
        'llSound
        '
        Me.llSound.AutoSize = True
        Me.llSound.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llSound.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llSound.Location = New System.Drawing.Point(48, 22)
        Me.llSound.Name = "llSound"
        Me.llSound.Size = New System.Drawing.Size(300, 15)
        Me.llSound.TabIndex = 4
        Me.llSound.TabStop = True
        Me.llSound.Text = "Help to play sounds and other audio such as music files"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.llHelpIE)
        Me.GroupBox3.Controls.Add(Me.llIEAddOne)
        Me.GroupBox3.Controls.Add(Me.llWindowsUpdate)
        Me.GroupBox3.Controls.Add(Me.llAdapter)
        Me.GroupBox3.Controls.Add(Me.llConnectInternet)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 268)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(551, 142)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Network"
        '
        'llHelpIE
        '
        Me.llHelpIE.AutoSize = True
        Me.llHelpIE.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llHelpIE.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llHelpIE.Location = New System.Drawing.Point(48, 112)
        Me.llHelpIE.Name = "llHelpIE"
        Me.llHelpIE.Size = New System.Drawing.Size(276, 15)
        Me.llHelpIE.TabIndex = 9
        Me.llHelpIE.TabStop = True
        Me.llHelpIE.Text = "Help prevent malware, pop-ups, and online attacks"
        '
        'llIEAddOne
        '
        Me.llIEAddOne.AutoSize = True
        Me.llIEAddOne.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llIEAddOne.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llIEAddOne.Location = New System.Drawing.Point(48, 90)
        Me.llIEAddOne.Name = "llIEAddOne"
        Me.llIEAddOne.Size = New System.Drawing.Size(421, 15)
        Me.llIEAddOne.TabIndex = 8
        Me.llIEAddOne.TabStop = True
        Me.llIEAddOne.Text = "Help prevent add-on problems, and optimize temporary files and connections."
        '
        'llWindowsUpdate
        '
        Me.llWindowsUpdate.AutoSize = True
        Me.llWindowsUpdate.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llWindowsUpdate.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llWindowsUpdate.Location = New System.Drawing.Point(48, 68)
        Me.llWindowsUpdate.Name = "llWindowsUpdate"
        Me.llWindowsUpdate.Size = New System.Drawing.Size(408, 15)
        Me.llWindowsUpdate.TabIndex = 7
        Me.llWindowsUpdate.TabStop = True
        Me.llWindowsUpdate.Text = "Troubleshoot problems preventing Windows Update from working correctly"
        '
        'llAdapter
        '
        Me.llAdapter.AutoSize = True
        Me.llAdapter.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llAdapter.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llAdapter.Location = New System.Drawing.Point(48, 46)
        Me.llAdapter.Name = "llAdapter"
        Me.llAdapter.Size = New System.Drawing.Size(314, 15)
        Me.llAdapter.TabIndex = 6
        Me.llAdapter.TabStop = True
        Me.llAdapter.Text = "Troubleshoot Etherent, wireless, or other network adapters"
        '
        'llConnectInternet
        '
        Me.llConnectInternet.AutoSize = True
        Me.llConnectInternet.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.llConnectInternet.LinkColor = System.Drawing.SystemColors.ControlText
        Me.llConnectInternet.Location = New System.Drawing.Point(48, 24)
        Me.llConnectInternet.Name = "llConnectInternet"
        Me.llConnectInternet.Size = New System.Drawing.Size(303, 15)
        Me.llConnectInternet.TabIndex = 5
        Me.llConnectInternet.TabStop = True
        Me.llConnectInternet.Text = "Help to connect to the Internet or to a particular website"
        '
        'frmTroubleshooting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(575, 421)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MaximizeBox = False
        Me.Name = "frmTroubleshooting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "硬盘及U盘Autorun型病毒免疫器 v1.0"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents llSystemPerformance As System.Windows.Forms.LinkLabel
    Friend WithEvents llAero As System.Windows.Forms.LinkLabel
    Friend WithEvents llHardwareConnection As System.Windows.Forms.LinkLabel
    Friend WithEvents llPower As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents llSound As System.Windows.Forms.LinkLabel
    Friend WithEvents llPrinter As System.Windows.Forms.LinkLabel
    Friend WithEvents llMIC As System.Windows.Forms.LinkLabel
    Friend WithEvents llResetMediaPlayer As System.Windows.Forms.LinkLabel
    Friend WithEvents llWMPDVD As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents llConnectInternet As System.Windows.Forms.LinkLabel
    Friend WithEvents llAdapter As System.Windows.Forms.LinkLabel
    Friend WithEvents llWindowsUpdate As System.Windows.Forms.LinkLabel
    Friend WithEvents llIEAddOne As System.Windows.Forms.LinkLabel
    Friend WithEvents llHelpIE As System.Windows.Forms.LinkLabel
End Class
End Namespace
