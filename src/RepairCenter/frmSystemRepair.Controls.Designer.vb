Namespace RepairCenter
Partial Class frmSystemRepair
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpTrouble As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixSystemRestore As System.Windows.Forms.Button
    Friend WithEvents grpWU As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixWindowsUpdate As System.Windows.Forms.Button
    Friend WithEvents grpMSI As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixMSIInstall As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpRebuildWMI As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixWMI As System.Windows.Forms.Button
    Friend WithEvents grpWFP As System.Windows.Forms.GroupBox
    Friend WithEvents btnScanSysFiles As System.Windows.Forms.Button
    Friend WithEvents grpRepairComponents As System.Windows.Forms.GroupBox
    Friend WithEvents chkFixMicrosoftSign As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipHiddenFile As System.Windows.Forms.CheckBox
    Friend WithEvents btnRepairSysCom As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grpFolderIcon As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixSpecialFolderIcon As System.Windows.Forms.Button
    Friend WithEvents grpDVD As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixDVD As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents FixBagMRUSize As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixRenameLabel As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixFavoriteLink As System.Windows.Forms.Button
    Friend WithEvents grpFixSidebar As System.Windows.Forms.GroupBox
    Friend WithEvents btnFixPrintSpooler As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
End Class
End Namespace
