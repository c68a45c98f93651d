' Declares the designer part of a Windows Forms window built on a DotNetBar tab control, with five
' TabItem fields and five TabControlPanel fields. Inside them sit plain WinForms panels and group
' boxes. The fields come mostly in runs of a GroupBox, then a PictureBox, a Label and a Button.
' Every control is held in a WithEvents field, so handlers elsewhere in the class can attach to it
' with Handles clauses. Creating the form runs the field initializers first and then
' InitializeComponent, and Dispose later releases the components container before the base form.
Imports DevComponents.DotNetBar
Namespace RepairCenter
#Region "Method 1"
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGeneral
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' DotNetBar tab control that hosts the tab items and panels declared below it; its members are
    ''' written with full type names, so they do not depend on the Imports line.
    ''' </summary>
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair2 As DevComponents.DotNetBar.TabItem
    ''' <summary>
    ''' A single ToolTip component can supply hover text for any number of controls on the form, so
    ''' one field is enough for all the groups.
    ''' </summary>
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TabControlPanel3 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TISysRepair3 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel4 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIOtherRepair1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel5 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents TIOtherRepair2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents grpTrouble As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTroubleTip As System.Windows.Forms.Label
    Friend WithEvents btnFixSystemRestore As System.Windows.Forms.Button
    Friend WithEvents grpWU As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents lblWUTip As System.Windows.Forms.Label
    Friend WithEvents btnFixWindowsUpdate As System.Windows.Forms.Button
    Friend WithEvents grpMSI As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMSITip As System.Windows.Forms.Label
    Friend WithEvents btnFixMSIInstall As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents grpRebuildWMI As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents lblRebuildWMITip As System.Windows.Forms.Label
    Friend WithEvents btnFixWMI As System.Windows.Forms.Button
    Friend WithEvents grpWFP As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents lblWFPTip As System.Windows.Forms.Label
    Friend WithEvents btnScanSysFiles As System.Windows.Forms.Button
    ''' <summary>
    ''' This group declares two CheckBox fields next to its button, picture and label, unlike the
    ''' neighbouring groups, which declare only the last three.
    ''' </summary>
    Friend WithEvents grpRepairComponents As System.Windows.Forms.GroupBox
    Friend WithEvents chkFixMicrosoftSign As System.Windows.Forms.CheckBox
    Friend WithEvents chkSkipHiddenFile As System.Windows.Forms.CheckBox
    Friend WithEvents btnRepairSysCom As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSysComponentTip As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnFixWord As System.Windows.Forms.Button
    Friend WithEvents grpRebuildWMP As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents lblRebuildWMPTip As System.Windows.Forms.Label
    Friend WithEvents btnFixWMPLibrary As System.Windows.Forms.Button
    Friend WithEvents grpFlash As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFlashTip As System.Windows.Forms.Label
    Friend WithEvents btnFixWaveMapper As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents grpAttribute As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents lblAttribTip As System.Windows.Forms.Label
    Friend WithEvents btnFixFileAttribute As System.Windows.Forms.Button
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grpFolderIcon As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lblFolderIconTip As System.Windows.Forms.Label
    Friend WithEvents btnFixSpecialFolderIcon As System.Windows.Forms.Button
    Friend WithEvents grpDVD As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents lblDVDTip As System.Windows.Forms.Label
    Friend WithEvents btnFixDVD As System.Windows.Forms.Button
    ''' <summary>
    ''' The FolderBrowserDialog declared just after this is a component, not a Control, so it sits
    ''' in no panel and takes no layout space.
    ''' </summary>
    Friend WithEvents PBOpenFolder As System.Windows.Forms.PictureBox
    Friend WithEvents TBFixFolderFileAttribute As System.Windows.Forms.TextBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents FixBagMRUSize As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnFixDiskCheck As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnFixRenameLabel As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnFixFavoriteLink As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnFixTabs As System.Windows.Forms.Button
    Friend WithEvents grpFixSidebar As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents lblSidebarTip As System.Windows.Forms.Label
    Friend WithEvents btnFixPrintSpooler As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label

    ''' <summary>
    ''' Shared, so one reference is common to every frmGeneral instance. Nothing in this class
    ''' assigns it, so it stays Nothing until outside code sets it.
    ''' </summary>
    Public Shared ObjfrmMain As frmMain
    ''' <summary>
    ''' Expanded once per form instance, before the constructor body runs. If the WinDir variable is
    ''' not defined, ExpandEnvironmentVariables leaves the text unchanged, and the field then holds
    ''' the literal %WinDir%.
    ''' </summary>
    Dim WinDir As String = Environment.ExpandEnvironmentVariables("%WinDir%")
    ''' <summary>
    ''' Field initializers such as WinDir have already run when this body starts, so
    ''' InitializeComponent can rely on them. Any code placed before that call would see every
    ''' control field still Nothing.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base form's cleanup run even when disposing the component
        ' container throws.
        Try
            ' Managed components are released only when called through Dispose, not from a
            ' finalizer (disposing False). The null check covers a form whose container was never
            ' created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last, so the child components are released before the form's own handle and
            ' controls are torn down.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
#End Region
End Namespace
