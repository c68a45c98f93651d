Namespace RepairCenter
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRepairList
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
        Me.grpRepair = New System.Windows.Forms.GroupBox
        Me.lblRepair = New System.Windows.Forms.Label
        Me.clbRepairs = New System.Windows.Forms.CheckedListBox
        Me.btnRepair = New System.Windows.Forms.Button
        Me.grpRepair.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpRepair
        '
        Me.grpRepair.BackColor = System.Drawing.Color.Transparent
        Me.grpRepair.Controls.Add(Me.lblRepair)
        Me.grpRepair.Controls.Add(Me.clbRepairs)
        Me.grpRepair.Controls.Add(Me.btnRepair)
        Me.grpRepair.Location = New System.Drawing.Point(8, 5)
        Me.grpRepair.Name = "grpRepair"
        Me.grpRepair.Size = New System.Drawing.Size(571, 448)
        Me.grpRepair.TabIndex = 0
        Me.grpRepair.TabStop = False
        '
        'lblRepair
        '
        Me.lblRepair.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblRepair.Location = New System.Drawing.Point(9, 24)
        Me.lblRepair.Name = "lblRepair"
        Me.lblRepair.Size = New System.Drawing.Size(553, 44)
        Me.lblRepair.TabIndex = 0
        '
        'clbRepairs
        '
        Me.clbRepairs.CheckOnClick = True
        Me.clbRepairs.Location = New System.Drawing.Point(12, 74)
        Me.clbRepairs.Name = "clbRepairs"
        Me.clbRepairs.Size = New System.Drawing.Size(547, 320)
        Me.clbRepairs.TabIndex = 1
        '
        'btnRepair
        '
        Me.btnRepair.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRepair.Location = New System.Drawing.Point(489, 408)
        Me.btnRepair.Name = "btnRepair"
        Me.btnRepair.Size = New System.Drawing.Size(70, 29)
        Me.btnRepair.TabIndex = 2
        Me.btnRepair.Text = "Repair"
        Me.btnRepair.UseVisualStyleBackColor = True
        '
        'frmRepairList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(589, 462)
        Me.Controls.Add(Me.grpRepair)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmRepairList"
        Me.grpRepair.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpRepair As System.Windows.Forms.GroupBox
    Friend WithEvents lblRepair As System.Windows.Forms.Label
    Friend WithEvents clbRepairs As System.Windows.Forms.CheckedListBox
    Friend WithEvents btnRepair As System.Windows.Forms.Button
End Class
End Namespace
