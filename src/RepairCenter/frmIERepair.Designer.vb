Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIERepair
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
        Me.grpIE = New System.Windows.Forms.GroupBox
        Me.lblIE = New System.Windows.Forms.Label
        Me.txtIEVersion = New System.Windows.Forms.TextBox
        Me.chkIEInstalled = New System.Windows.Forms.CheckBox
        Me.btnRepairIE = New System.Windows.Forms.Button
        Me.grpIE.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpIE
        '
        Me.grpIE.BackColor = System.Drawing.Color.Transparent
        Me.grpIE.Controls.Add(Me.lblIE)
        Me.grpIE.Controls.Add(Me.txtIEVersion)
        Me.grpIE.Controls.Add(Me.chkIEInstalled)
        Me.grpIE.Controls.Add(Me.btnRepairIE)
        Me.grpIE.Location = New System.Drawing.Point(8, 5)
        Me.grpIE.Name = "grpIE"
        Me.grpIE.Size = New System.Drawing.Size(571, 120)
        Me.grpIE.TabIndex = 0
        Me.grpIE.TabStop = False
        Me.grpIE.Text = "Internet Explorer"
        '
        'lblIE
        '
        Me.lblIE.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblIE.Location = New System.Drawing.Point(9, 22)
        Me.lblIE.Name = "lblIE"
        Me.lblIE.Size = New System.Drawing.Size(478, 54)
        Me.lblIE.TabIndex = 0
        Me.lblIE.Text = "Marks Internet Explorer as installed again and restores its version number, which programs read before they use it."
        '
        'txtIEVersion
        '
        Me.txtIEVersion.Location = New System.Drawing.Point(12, 80)
        Me.txtIEVersion.Size = New System.Drawing.Size(160, 24)
        Me.txtIEVersion.Name = "txtIEVersion"
        Me.txtIEVersion.TabIndex = 1
        '
        'chkIEInstalled
        '
        Me.chkIEInstalled.AutoSize = True
        Me.chkIEInstalled.Enabled = False
        Me.chkIEInstalled.Location = New System.Drawing.Point(190, 82)
        Me.chkIEInstalled.Text = "Marked installed"
        Me.chkIEInstalled.Name = "chkIEInstalled"
        Me.chkIEInstalled.TabIndex = 2
        '
        'btnRepairIE
        '
        Me.btnRepairIE.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepairIE.Location = New System.Drawing.Point(495, 80)
        Me.btnRepairIE.Size = New System.Drawing.Size(70, 29)
        Me.btnRepairIE.Text = "Repair"
        Me.btnRepairIE.UseVisualStyleBackColor = True
        Me.btnRepairIE.Name = "btnRepairIE"
        Me.btnRepairIE.TabIndex = 3
        '
        'frmIERepair
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(589, 462)
        Me.Controls.Add(Me.grpIE)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmIERepair"
        Me.grpIE.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpIE As System.Windows.Forms.GroupBox
    Friend WithEvents lblIE As System.Windows.Forms.Label
    Friend WithEvents txtIEVersion As System.Windows.Forms.TextBox
    Friend WithEvents chkIEInstalled As System.Windows.Forms.CheckBox
    Friend WithEvents btnRepairIE As System.Windows.Forms.Button
End Class
End Namespace
