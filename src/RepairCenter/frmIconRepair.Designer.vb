Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIconRepair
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
        Me.grpIconCache = New System.Windows.Forms.GroupBox
        Me.lblIconCache = New System.Windows.Forms.Label
        Me.btnRebuildIconCache = New System.Windows.Forms.Button
        Me.grpMaxCachedIcons = New System.Windows.Forms.GroupBox
        Me.lblMaxCachedIcons = New System.Windows.Forms.Label
        Me.nudMaxCachedIcons = New System.Windows.Forms.NumericUpDown
        Me.btnMaxCachedIcons = New System.Windows.Forms.Button
        Me.grpIcoFile = New System.Windows.Forms.GroupBox
        Me.lblIcoFile = New System.Windows.Forms.Label
        Me.btnRepairIcoFile = New System.Windows.Forms.Button
        Me.grpIconCache.SuspendLayout()
        Me.grpMaxCachedIcons.SuspendLayout()
        Me.grpIcoFile.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpIconCache
        '
        Me.grpIconCache.BackColor = System.Drawing.Color.Transparent
        Me.grpIconCache.Controls.Add(Me.lblIconCache)
        Me.grpIconCache.Controls.Add(Me.btnRebuildIconCache)
        Me.grpIconCache.Location = New System.Drawing.Point(8, 5)
        Me.grpIconCache.Name = "grpIconCache"
        Me.grpIconCache.Size = New System.Drawing.Size(571, 91)
        Me.grpIconCache.TabIndex = 0
        Me.grpIconCache.TabStop = False
        Me.grpIconCache.Text = "Icon Cache"
        '
        'lblIconCache
        '
        Me.lblIconCache.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIconCache.Location = New System.Drawing.Point(9, 22)
        Me.lblIconCache.Name = "lblIconCache"
        Me.lblIconCache.Size = New System.Drawing.Size(478, 54)
        Me.lblIconCache.TabIndex = 0
        Me.lblIconCache.Text = "Ends Windows Explorer and deletes the icon cache, so that Windows builds it anew with the right icons when Explorer starts again."
        '
        'btnRebuildIconCache
        '
        Me.btnRebuildIconCache.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRebuildIconCache.Location = New System.Drawing.Point(495, 52)
        Me.btnRebuildIconCache.Size = New System.Drawing.Size(70, 29)
        Me.btnRebuildIconCache.Text = "Repair"
        Me.btnRebuildIconCache.UseVisualStyleBackColor = True
        Me.btnRebuildIconCache.Name = "btnRebuildIconCache"
        Me.btnRebuildIconCache.TabIndex = 1
        '
        'grpMaxCachedIcons
        '
        Me.grpMaxCachedIcons.BackColor = System.Drawing.Color.Transparent
        Me.grpMaxCachedIcons.Controls.Add(Me.lblMaxCachedIcons)
        Me.grpMaxCachedIcons.Controls.Add(Me.nudMaxCachedIcons)
        Me.grpMaxCachedIcons.Controls.Add(Me.btnMaxCachedIcons)
        Me.grpMaxCachedIcons.Location = New System.Drawing.Point(8, 102)
        Me.grpMaxCachedIcons.Name = "grpMaxCachedIcons"
        Me.grpMaxCachedIcons.Size = New System.Drawing.Size(571, 91)
        Me.grpMaxCachedIcons.TabIndex = 1
        Me.grpMaxCachedIcons.TabStop = False
        Me.grpMaxCachedIcons.Text = "Max Cached Icons"
        '
        'lblMaxCachedIcons
        '
        Me.lblMaxCachedIcons.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblMaxCachedIcons.Location = New System.Drawing.Point(9, 22)
        Me.lblMaxCachedIcons.Name = "lblMaxCachedIcons"
        Me.lblMaxCachedIcons.Size = New System.Drawing.Size(478, 34)
        Me.lblMaxCachedIcons.TabIndex = 0
        Me.lblMaxCachedIcons.Text = "The number of icons that Windows keeps in its icon cache. Too small a cache shows wrong or blank icons."
        '
        'nudMaxCachedIcons
        '
        Me.nudMaxCachedIcons.Location = New System.Drawing.Point(12, 58)
        Me.nudMaxCachedIcons.Maximum = New Decimal(New Integer() {65536, 0, 0, 0})
        Me.nudMaxCachedIcons.Size = New System.Drawing.Size(100, 24)
        Me.nudMaxCachedIcons.Name = "nudMaxCachedIcons"
        Me.nudMaxCachedIcons.TabIndex = 1
        '
        'btnMaxCachedIcons
        '
        Me.btnMaxCachedIcons.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMaxCachedIcons.Location = New System.Drawing.Point(495, 52)
        Me.btnMaxCachedIcons.Size = New System.Drawing.Size(70, 29)
        Me.btnMaxCachedIcons.Text = "Apply"
        Me.btnMaxCachedIcons.UseVisualStyleBackColor = True
        Me.btnMaxCachedIcons.Name = "btnMaxCachedIcons"
        Me.btnMaxCachedIcons.TabIndex = 2
        '
        'grpIcoFile
        '
        Me.grpIcoFile.BackColor = System.Drawing.Color.Transparent
        Me.grpIcoFile.Controls.Add(Me.lblIcoFile)
        Me.grpIcoFile.Controls.Add(Me.btnRepairIcoFile)
        Me.grpIcoFile.Location = New System.Drawing.Point(8, 199)
        Me.grpIcoFile.Name = "grpIcoFile"
        Me.grpIcoFile.Size = New System.Drawing.Size(571, 91)
        Me.grpIcoFile.TabIndex = 2
        Me.grpIcoFile.TabStop = False
        Me.grpIcoFile.Text = "Icon Files"
        '
        'lblIcoFile
        '
        Me.lblIcoFile.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIcoFile.Location = New System.Drawing.Point(9, 22)
        Me.lblIcoFile.Name = "lblIcoFile"
        Me.lblIcoFile.Size = New System.Drawing.Size(478, 54)
        Me.lblIcoFile.TabIndex = 0
        Me.lblIcoFile.Text = "Restores the file type of .ico files, so that icon files show their own pictures again."
        '
        'btnRepairIcoFile
        '
        Me.btnRepairIcoFile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepairIcoFile.Location = New System.Drawing.Point(495, 52)
        Me.btnRepairIcoFile.Size = New System.Drawing.Size(70, 29)
        Me.btnRepairIcoFile.Text = "Repair"
        Me.btnRepairIcoFile.UseVisualStyleBackColor = True
        Me.btnRepairIcoFile.Name = "btnRepairIcoFile"
        Me.btnRepairIcoFile.TabIndex = 1
        '
        'frmIconRepair
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(589, 462)
        Me.Controls.Add(Me.grpIconCache)
        Me.Controls.Add(Me.grpMaxCachedIcons)
        Me.Controls.Add(Me.grpIcoFile)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmIconRepair"
        Me.grpIconCache.ResumeLayout(False)
        Me.grpMaxCachedIcons.ResumeLayout(False)
        Me.grpIcoFile.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpIconCache As System.Windows.Forms.GroupBox
    Friend WithEvents lblIconCache As System.Windows.Forms.Label
    Friend WithEvents btnRebuildIconCache As System.Windows.Forms.Button
    Friend WithEvents grpMaxCachedIcons As System.Windows.Forms.GroupBox
    Friend WithEvents lblMaxCachedIcons As System.Windows.Forms.Label
    Friend WithEvents nudMaxCachedIcons As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnMaxCachedIcons As System.Windows.Forms.Button
    Friend WithEvents grpIcoFile As System.Windows.Forms.GroupBox
    Friend WithEvents lblIcoFile As System.Windows.Forms.Label
    Friend WithEvents btnRepairIcoFile As System.Windows.Forms.Button
End Class
End Namespace
